Option Strict Off
Option Explicit On

Imports System
Imports Microsoft.Win32
Imports System.Timers


Partial Public Class Evdarel_Functions_Class

#Region "####################  ECU FUNCTIONS #########################"


#Region "SMS Functions"
    ''' <summary>
    ''' Maps one raw byte (0 to 255) to a temperature through a fixed table. It returns the
    ''' temperature as signed whole-number text, or "00" for anything else. The mapping cannot be
    ''' reversed, because neighbouring bytes often share a result: 0x02 and 0x03 both give "-46".
    ''' </summary>
    Public Function iS_Temp_Conv(ByVal input As Integer) As String
        ' The function reads nothing but its argument and changes no class state, so calls are
        ' independent and can come in any order. Every path ends in a Return inside the Select, so
        ' the result is never Nothing.
        Dim response, comparestr As String

        ' Hex turns the string form of input back into a number and returns unpadded uppercase
        ' digits. For example, 26 gives "1A" and 256 gives "100". Any input above 255 or below 0
        ' yields more than two digits, so it can only reach Case Else.
        response = Hex(input.ToString)
        ' Pads 0 to 15 to two digits so they match the keys "00" to "0F". Without this, 10 would
        ' give "A" and be reported as out of range.
        If Len(response) = 1 Then response = "0" & response

        ' Traced examples: input 5 gives "5", which is padded to "05" and returns "-44". Input 200
        ' gives "C8" and returns "102". Input 26 gives "1A" and returns "-28", finishing the
        ' example given for Hex above.
        comparestr = response
        ' Keys are compared as exact strings, so each must stay two uppercase hex digits to match
        ' what Hex produces. The table runs from -48 at 0x00, through 0 at 0x40 and 48 at 0x80, up
        ' to 143 at 0xFF. That is close to 0.75 per count: 128 × 0.75 − 48 = 48. A plain formula
        ' does not reproduce every entry, though. 0x91 gives 60, where 145 × 0.75 − 48 is 60.75.
        Select Case comparestr
            ' Each row of sixteen keys, grouped by the first hex digit, covers twelve consecutive
            ' results. A row starts at -48 + 12 × that digit. Row 0x5 starts at -48 + 60 = 12,
            ' which matches the entry for "50", and row 0xF starts at -48 + 180 = 132.
            Case Is = "00" : Return "-48"
            Case Is = "01" : Return "-47"
            ' In rows 0x0 to 0x8 the repeated results always sit at the low digits 2/3, 5/6, A/B
            ' and D/E. That gives four repeats per row, so sixteen codes yield twelve values.
            ' Changing one entry breaks that count and shifts the row out of step with the next
            ' row's starting value.
            Case Is = "02" : Return "-46"
            Case Is = "03" : Return "-46"
            Case Is = "04" : Return "-45"
            Case Is = "05" : Return "-44"
            Case Is = "06" : Return "-44"
            Case Is = "07" : Return "-43"
            Case Is = "08" : Return "-42"
            Case Is = "09" : Return "-41"
            Case Is = "0A" : Return "-40"
            Case Is = "0B" : Return "-40"
            Case Is = "0C" : Return "-39"
            Case Is = "0D" : Return "-38"
            Case Is = "0E" : Return "-38"
            Case Is = "0F" : Return "-37"

            ' Row 0x1 runs from -36 to -25, following straight on from -37 at "0F". Every row
            ' joins its neighbour with no gap and no overlap, so the table's results, read in key
            ' order, never go down.
            Case Is = "10" : Return "-36"
            Case Is = "11" : Return "-35"
            Case Is = "12" : Return "-34"
            Case Is = "13" : Return "-34"
            Case Is = "14" : Return "-33"
            Case Is = "15" : Return "-32"
            Case Is = "16" : Return "-32"
            Case Is = "17" : Return "-31"
            Case Is = "18" : Return "-30"
            Case Is = "19" : Return "-29"
            Case Is = "1A" : Return "-28"
            Case Is = "1B" : Return "-28"
            Case Is = "1C" : Return "-27"
            Case Is = "1D" : Return "-26"
            Case Is = "1E" : Return "-26"
            Case Is = "1F" : Return "-25"

            ' Row 0x2 starts at -24, which is -48 + 12 × 2. It keeps the same repeat positions as
            ' row 0x0: "22"/"23", "25"/"26", "2A"/"2B" and "2D"/"2E".
            Case Is = "20" : Return "-24"
            Case Is = "21" : Return "-23"
            Case Is = "22" : Return "-22"
            Case Is = "23" : Return "-22"
            Case Is = "24" : Return "-21"
            Case Is = "25" : Return "-20"
            Case Is = "26" : Return "-20"
            Case Is = "27" : Return "-19"
            Case Is = "28" : Return "-18"
            Case Is = "29" : Return "-17"
            Case Is = "2A" : Return "-16"
            Case Is = "2B" : Return "-16"
            Case Is = "2C" : Return "-15"
            Case Is = "2D" : Return "-14"
            Case Is = "2E" : Return "-14"
            Case Is = "2F" : Return "-13"

            ' Row 0x3 is the last row of negative results and ends at -1 on "3F". Every code below
            ' 0x40 (64 in all) gives a result that starts with a minus sign.
            Case Is = "30" : Return "-12"
            Case Is = "31" : Return "-11"
            Case Is = "32" : Return "-10"
            Case Is = "33" : Return "-10"
            Case Is = "34" : Return "-9"
            Case Is = "35" : Return "-8"
            Case Is = "36" : Return "-8"
            Case Is = "37" : Return "-7"
            Case Is = "38" : Return "-6"
            Case Is = "39" : Return "-5"
            Case Is = "3A" : Return "-4"
            Case Is = "3B" : Return "-4"
            Case Is = "3C" : Return "-3"
            Case Is = "3D" : Return "-2"
            Case Is = "3E" : Return "-2"
            Case Is = "3F" : Return "-1"

            ' "0" is a valid reading here and is distinct from the "00" returned for out-of-range
            ' input. A caller that parses the result to a number cannot tell the two apart, so it
            ' must compare against "00" as text first.
            Case Is = "40" : Return "0"
            ' Positive results start here and carry no plus sign. A caller that formats or aligns
            ' this text sees widths from one character ("1") up to three ("-48", "143").
            Case Is = "41" : Return "1"
            Case Is = "42" : Return "2"
            Case Is = "43" : Return "2"
            Case Is = "44" : Return "3"
            Case Is = "45" : Return "4"
            Case Is = "46" : Return "4"
            Case Is = "47" : Return "5"
            Case Is = "48" : Return "6"
            Case Is = "49" : Return "7"
            Case Is = "4A" : Return "8"
            Case Is = "4B" : Return "8"
            Case Is = "4C" : Return "9"
            Case Is = "4D" : Return "10"
            Case Is = "4E" : Return "10"
            Case Is = "4F" : Return "11"

            ' Traced example: input 85 gives "55" and returns "16". Input 86 gives "56" and also
            ' returns "16", a repeated pair that cannot be told apart from the result.
            Case Is = "50" : Return "12"
            Case Is = "51" : Return "13"
            Case Is = "52" : Return "14"
            Case Is = "53" : Return "14"
            Case Is = "54" : Return "15"
            Case Is = "55" : Return "16"
            Case Is = "56" : Return "16"
            Case Is = "57" : Return "17"
            Case Is = "58" : Return "18"
            Case Is = "59" : Return "19"
            Case Is = "5A" : Return "20"
            Case Is = "5B" : Return "20"
            Case Is = "5C" : Return "21"
            Case Is = "5D" : Return "22"
            Case Is = "5E" : Return "22"
            Case Is = "5F" : Return "23"

            ' Row 0x6 runs from 24 to 35. The existing 0.75 slope holds exactly at each row start,
            ' because 96 × 0.75 − 48 = 24, while entries inside the row follow the repeat pattern
            ' rather than the formula.
            Case Is = "60" : Return "24"
            Case Is = "61" : Return "25"
            Case Is = "62" : Return "26"
            Case Is = "63" : Return "26"
            Case Is = "64" : Return "27"
            Case Is = "65" : Return "28"
            Case Is = "66" : Return "28"
            Case Is = "67" : Return "29"
            Case Is = "68" : Return "30"
            Case Is = "69" : Return "31"
            Case Is = "6A" : Return "32"
            Case Is = "6B" : Return "32"
            Case Is = "6C" : Return "33"
            Case Is = "6D" : Return "34"
            Case Is = "6E" : Return "34"
            Case Is = "6F" : Return "35"

            Case Is = "70" : Return "36"
            Case Is = "71" : Return "37"
            Case Is = "72" : Return "38"
            Case Is = "73" : Return "38"
            Case Is = "74" : Return "39"
            Case Is = "75" : Return "40"
            Case Is = "76" : Return "40"
            Case Is = "77" : Return "41"
            Case Is = "78" : Return "42"
            Case Is = "79" : Return "43"
            Case Is = "7A" : Return "44"
            Case Is = "7B" : Return "44"
            Case Is = "7C" : Return "45"
            Case Is = "7D" : Return "46"
            Case Is = "7E" : Return "46"
            Case Is = "7F" : Return "47"

            ' Row 0x8 is the last row whose repeats fall on low digits 2/3, 5/6, A/B and D/E. It
            ' runs from 48 at "80" to 59 at "8F".
            Case Is = "80" : Return "48"
            Case Is = "81" : Return "49"
            Case Is = "82" : Return "50"
            Case Is = "83" : Return "50"
            Case Is = "84" : Return "51"
            Case Is = "85" : Return "52"
            Case Is = "86" : Return "52"
            Case Is = "87" : Return "53"
            Case Is = "88" : Return "54"
            Case Is = "89" : Return "55"
            Case Is = "8A" : Return "56"
            Case Is = "8B" : Return "56"
            Case Is = "8C" : Return "57"
            Case Is = "8D" : Return "58"
            Case Is = "8E" : Return "58"
            Case Is = "8F" : Return "59"

            ' From row 0x9 on, the repeats move to low digits 0/1, 5/6, 8/9 and D/E. Each row
            ' still covers twelve values, here 60 to 71. A reverse search for 60 therefore finds
            ' both 0x90 and 0x91.
            Case Is = "90" : Return "60"
            Case Is = "91" : Return "60"
            Case Is = "92" : Return "61"
            Case Is = "93" : Return "62"
            Case Is = "94" : Return "63"
            Case Is = "95" : Return "64"
            Case Is = "96" : Return "64"
            Case Is = "97" : Return "65"
            Case Is = "98" : Return "66"
            Case Is = "99" : Return "66"
            Case Is = "9A" : Return "67"
            Case Is = "9B" : Return "68"
            Case Is = "9C" : Return "69"
            Case Is = "9D" : Return "70"
            Case Is = "9E" : Return "70"
            Case Is = "9F" : Return "71"

            ' Rows 0xA through 0xF all keep the shifted repeat positions first seen in row 0x9.
            ' Row 0xA, for example, repeats 72, 76, 78 and 82.
            Case Is = "A0" : Return "72"
            Case Is = "A1" : Return "72"
            Case Is = "A2" : Return "73"
            Case Is = "A3" : Return "74"
            Case Is = "A4" : Return "75"
            Case Is = "A5" : Return "76"
            Case Is = "A6" : Return "76"
            Case Is = "A7" : Return "77"
            Case Is = "A8" : Return "78"
            Case Is = "A9" : Return "78"
            Case Is = "AA" : Return "79"
            Case Is = "AB" : Return "80"
            Case Is = "AC" : Return "81"
            Case Is = "AD" : Return "82"
            Case Is = "AE" : Return "82"
            Case Is = "AF" : Return "83"

            Case Is = "B0" : Return "84"
            Case Is = "B1" : Return "84"
            Case Is = "B2" : Return "85"
            Case Is = "B3" : Return "86"
            Case Is = "B4" : Return "87"
            Case Is = "B5" : Return "88"
            Case Is = "B6" : Return "88"
            Case Is = "B7" : Return "89"
            Case Is = "B8" : Return "90"
            Case Is = "B9" : Return "90"
            Case Is = "BA" : Return "91"
            Case Is = "BB" : Return "92"
            Case Is = "BC" : Return "93"
            Case Is = "BD" : Return "94"
            Case Is = "BE" : Return "94"
            Case Is = "BF" : Return "95"

            Case Is = "C0" : Return "96"
            Case Is = "C1" : Return "96"
            Case Is = "C2" : Return "97"
            Case Is = "C3" : Return "98"
            Case Is = "C4" : Return "99"
            ' Results reach three digits from "C5" (input 197) onward and stay at three digits up
            ' to "FF". A caller that compares the text as strings rather than numbers would rank
            ' "100" below "99".
            Case Is = "C5" : Return "100"
            Case Is = "C6" : Return "100"
            Case Is = "C7" : Return "101"
            Case Is = "C8" : Return "102"
            Case Is = "C9" : Return "102"
            Case Is = "CA" : Return "103"
            Case Is = "CB" : Return "104"
            Case Is = "CC" : Return "105"
            Case Is = "CD" : Return "106"
            Case Is = "CE" : Return "106"
            Case Is = "CF" : Return "107"

            Case Is = "D0" : Return "108"
            Case Is = "D1" : Return "108"
            Case Is = "D2" : Return "109"
            Case Is = "D3" : Return "110"
            Case Is = "D4" : Return "111"
            Case Is = "D5" : Return "112"
            Case Is = "D6" : Return "112"
            Case Is = "D7" : Return "113"
            Case Is = "D8" : Return "114"
            Case Is = "D9" : Return "114"
            Case Is = "DA" : Return "115"
            Case Is = "DB" : Return "116"
            Case Is = "DC" : Return "117"
            Case Is = "DD" : Return "118"
            Case Is = "DE" : Return "118"
            Case Is = "DF" : Return "119"

            Case Is = "E0" : Return "120"
            Case Is = "E1" : Return "120"
            Case Is = "E2" : Return "121"
            Case Is = "E3" : Return "122"
            Case Is = "E4" : Return "123"
            Case Is = "E5" : Return "124"
            Case Is = "E6" : Return "124"
            Case Is = "E7" : Return "125"
            Case Is = "E8" : Return "126"
            Case Is = "E9" : Return "126"
            Case Is = "EA" : Return "127"
            Case Is = "EB" : Return "128"
            Case Is = "EC" : Return "129"
            Case Is = "ED" : Return "130"
            Case Is = "EE" : Return "130"
            Case Is = "EF" : Return "131"

            Case Is = "F0" : Return "132"
            Case Is = "F1" : Return "132"
            Case Is = "F2" : Return "133"
            Case Is = "F3" : Return "134"
            Case Is = "F4" : Return "135"
            Case Is = "F5" : Return "136"
            Case Is = "F6" : Return "136"
            Case Is = "F7" : Return "137"
            Case Is = "F8" : Return "138"
            Case Is = "F9" : Return "138"
            Case Is = "FA" : Return "139"
            Case Is = "FB" : Return "140"
            Case Is = "FC" : Return "141"
            Case Is = "FD" : Return "142"
            Case Is = "FE" : Return "142"
            ' Input 255 is the highest value that has a key and gives the table maximum of 143.
            ' Inputs from 0 to 255 thus cover results from -48 to 143.
            Case Is = "FF" : Return "143"
            ' Reached only for inputs outside 0 to 255, because every two-digit hex value from
            ' "00" to "FF" has its own Case above.
            Case Else
                ' The function raises no error for bad input. This two-character text is its only
                ' signal, and it has the same width as every key, so it must be checked as text
                ' before the result is used as a reading.
                Return "00"
        End Select

    End Function

#End Region

#End Region


End Class
