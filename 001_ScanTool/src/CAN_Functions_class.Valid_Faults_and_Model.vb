Imports System.Data.SqlClient
Imports System.IO.IsolatedStorage
Partial Public Class CAN_Functions_class

    ''' <summary>
    ''' Returns True only when fault exactly matches one of the listed codes, and False for anything
    ''' else, including Nothing or an empty string. The function has no As clause, so the Boolean
    ''' comes back typed as Object.
    ''' </summary>
    Function test_valid_fault(ByVal fault As String)

        ' Each Case compares the whole string. A code with surrounding spaces or extra characters
        ' never matches, so callers must pass the bare five-character code.
        Select Case fault
            'chk codes
                 
            Case "P0079"
                ' Return ends the function at the first equal Case, so no later Case is tested for
                ' that call. Because the function has no As clause, the True goes back boxed in an
                ' Object, and a caller that tests the result in an If converts it back to Boolean.
                Return True

            ' Each Case holds one literal, so the whole Select works as a membership test. Adding
            ' a supported code means a new Case with its own Return True, and removing one means
            ' deleting both lines.
            Case "P0080"
                Return True

            Case "P0106"
                Return True

            Case "P0107"
                Return True

            Case "P0108"
                Return True

            Case "P0111"
                Return True

            Case "P0112"
                Return True

            Case "P0113"
                Return True

            ' Matching goes through the Cases top to bottom until one equals fault. A code that
            ' equals none of them is compared against every Case before control reaches the Return
            ' False after End Select.
            Case "P0116"
                Return True

            Case "P0117"
                Return True

            Case "P0118"
                Return True

            Case "P0122"
                Return True

            Case "P0123"
                Return True

            Case "P0127"
                Return True

            Case "P0201"
                Return True

            Case "P0202"
                Return True

            Case "P0203"
                Return True

            Case "P0217"
                Return True

            Case "P0222"
                Return True

            Case "P0223"
                Return True

            Case "P0231"
                Return True

            Case "P0232"
                Return True

            Case "P0261"
                Return True

            Case "P0262"
                Return True

            Case "P0264"
                Return True

            Case "P0265"
                Return True

            Case "P0267"
                Return True

            Case "P0268"
                Return True

            ' The Cases need not be sorted. Select Case tests them in order and returns on the
            ' first equal string, so a code placed after larger neighbours, as this one is, still
            ' matches.
            Case "P0236"
                Return True

            ' Worked example: for fault = "P0300" every earlier Case compares unequal, this one
            ' compares equal, and the function returns True here. For "P0304", which is not
            ' listed, every Case fails and the result is False.
            Case "P0300"
                Return True

            Case "P0301"
                Return True

            Case "P0302"
                Return True

            Case "P0303"
                Return True

            Case "P0325"
                Return True

            Case "P0335"
                Return True

            Case "P0336"
                Return True

            Case "P0337"
                Return True

            Case "P0339"
                Return True

            Case "P0340"
                Return True

            Case "P0344"
                Return True

            Case "P0351"
                Return True

            Case "P0352"
                Return True

            Case "P0353"
                Return True

            Case "P0354"
                Return True

            Case "P0355"
                Return True

            Case "P0356"
                Return True

            Case "P0357"
                Return True

            Case "P0358"
                Return True

            Case "P0359"
                Return True

            Case "P0461"
                Return True

            Case "P0462"
                Return True

            Case "P0463"
                Return True

            Case "P0501"
                Return True

            Case "P0505"
                Return True

            Case "P0512"
                Return True

            Case "P0513"
                Return True

            Case "P0520"
                Return True

            Case "P0523"
                Return True


            Case "P0524"
                Return True

            Case "P0544"
                Return True

            Case "P0545"
                Return True

            Case "P0546"
                Return True

            Case "P0560"
                Return True

            Case "P0562"
                Return True

            Case "P0563"
                Return True

            Case "P0564"
                Return True

            Case "P0600"
                Return True

            Case "P0601"
                Return True

            Case "P0602"
                Return True

            Case "P0604"
                Return True

            Case "P0605"
                Return True

            Case "P0606"
                Return True

            Case "P0608"
                Return True


            Case "P0608"
                Return True

            ' Some codes carry letters in their last positions, as in P060D or U16AA. Treat codes
            ' as text; parsing the digits as a number would fail or miss these.
            Case "P060D"
                Return True

            Case "P060E"
                Return True

            Case "P0610"
                Return True

            Case "P0616"
                Return True

            Case "P0617"
                Return True

            Case "P0629"
                Return True

            Case "P062C"
                Return True

            Case "P062F"
                Return True

            Case "P0650"
                Return True

            Case "P06B6"
                Return True

            Case "P1102"
                Return True

            ' There is no range matching. P1102 and P1104 are both listed, but a code lying
            ' between them, such as "P1103", equals neither literal and falls through to Return
            ' False.
            Case "P1104"
                Return True

            Case "P1120"
                Return True

            Case "P1148"
                Return True

            Case "P1200"
                Return True


            Case "P1201"
                Return True

            Case "P1202"
                Return True


            Case "P1264"
                Return True

            Case "P1502"
                Return True

            Case "P1503"
                Return True

            Case "P1504"
                Return True

            Case "P1505"
                Return True

            Case "P1506"
                Return True

            Case "P1509"
                Return True

            Case "P1510"
                Return True

            Case "P1511"
                Return True

            Case "P1513"
                Return True

            Case "P1514"
                Return True

            Case "P1517"
                Return True

            Case "P1550"
                Return True

            Case "P1590"
                Return True

            Case "P1591"
                Return True

            Case "P1592"
                Return True

            Case "P1593"
                Return True

            Case "P1606"
                Return True

            Case "P1607"
                Return True

            Case "P160E"
                ' A letter can sit in the fourth position among numeric neighbours. "P160E" is
                ' accepted here, while "P160F" is not listed and returns False, because only the
                ' exact literal matches.
                Return True

            Case "P1610"
                Return True

            Case "P1611"
                Return True

            Case "P1612"
                Return True

            Case "P1613"
                Return True

            Case "P1614"
                Return True

            Case "P1615"
                Return True

            Case "P1616"
                Return True

            Case "P1619"
                Return True

            Case "P1620"
                Return True

            Case "P1621"
                Return True

            Case "P1622"
                Return True

            Case "P1654"
                Return True

            Case "P1655"
                Return True

            Case "P1656"
                Return True

            Case "P1657"
                Return True

            Case "P1658"
                Return True

            Case "P1660"
                Return True

            Case "P1661"
                Return True

            Case "P1662"
                Return True

            Case "P1670"
                Return True


            ' Codes that look like a run, such as P1670 and P1671, are each listed individually. A
            ' code one step further along is not implied by its neighbours and must be added as
            ' its own Case.
            Case "P1671"
                Return True

            Case "P1675"
                Return True

            Case "P1676"
                Return True

            Case "P1678"
                Return True

            Case "P1679"
                Return True


            Case "P1680"
                Return True

            Case "P1681"
                Return True

            Case "P1682"
                Return True

            Case "P1683"
                Return True

            Case "P1690"
                Return True

            Case "P1691"
                Return True

            Case "P1692"
                Return True

            Case "P1693"
                Return True

            Case "P16B6"
                Return True

            Case "P16B7"
                Return True

            Case "P16B8"
                Return True

            Case "P16C0"
                Return True

            Case "P16C1"
                Return True

            Case "P16C2"
                Return True

            Case "P16C3"
                Return True

            Case "P16C4"
                Return True

            Case "P16C5"
                Return True

            Case "P16C6"
                Return True

            Case "P16C7"
                Return True

            Case "P16C8"
                Return True

            Case "P16C9"
                Return True

            ' This Case precedes a smaller code, which is harmless because position only decides
            ' which equal Case is reached first, and every listed string returns the same True.
            Case "P2119"
                Return True

            Case "P2080"
                Return True

            Case "P2081"
                Return True

            Case "P212C"
                Return True

            Case "P212D"
                Return True


            Case "P2159"
                Return True

            Case "P2428"
                Return True

            Case "P2620"
                Return True

            Case "P2621"
                Return True

            Case "P2622"
                ' Visual Basic Case blocks do not fall through to the next Case. Without this
                ' Return, a match on this code would leave the Select empty-handed and reach the
                ' Return False after End Select.
                Return True
            Case "P3999"
                ' The last P code is followed directly by the U codes. The comment between them
                ' only groups the list for readers and has no effect on matching.
                Return True


            'U codes
            Case "U0129"
                ' The prefix letter is part of each literal, so "U0129" matches here but "P0129",
                ' which holds the same digits and is not listed, returns False.
                Return True

            Case "U016A"
                Return True

            Case "U0300"
                Return True

            Case "U0401"
                Return True

            Case "U0457"
                Return True

            Case "U16A1"
                Return True

            Case "U16A2"
                Return True

            Case "U16A3"
                Return True

            Case "U16A4"
                Return True

            Case "U16A5"
                Return True

            Case "U16A6"
                Return True

            Case "U16A7"
                Return True

            Case "U16A8"
                Return True

            Case "U16A9"
                Return True

            Case "U16AA"
                ' The final two characters of this code are both letters. A caller that builds
                ' codes by formatting a number would never produce this string, so codes must
                ' reach this function as text.
                Return True

            ' B and C codes sit in the same Select as the P and U codes. Supporting a new code of
            ' any prefix only needs another Case before End Select.
            Case "B2200"
                ' B and C codes can share digits. "B2200" and "C2200" are both listed, yet each
                ' input matches only the Case with its own prefix letter.
                Return True

            Case "B2210"
                Return True

            Case "B2211"
                Return True

            Case "B2212"
                Return True

            Case "B2213"
                Return True

            Case "B2214"
                Return True

            Case "B2220"
                Return True

            Case "B2221"
                Return True

            Case "B2222"
                Return True

            Case "B2223"
                Return True

            Case "B2224"
                Return True

            Case "C0042"
                ' Leading zeros after the prefix are significant. "C0042" matches only in this
                ' five-character form, so a caller that trimmed zeros to give "C42" would get
                ' False.
                Return True

            Case "C0043"
                Return True

            Case "C0073"
                Return True

            Case "C2100"
                Return True

            Case "C2101"
                Return True

            Case "C2110"
                Return True

            Case "C2120"
                Return True

            Case "C2121"
                Return True

            Case "C2122"
                Return True

            Case "C2130"
                Return True

            Case "C2131"
                Return True

            Case "C2142"
                Return True

            Case "C2143"
                Return True

            Case "C2144"
                Return True

            Case "C2145"
                Return True

            Case "C2146"
                Return True

            Case "C2150"
                Return True

            Case "C2151"
                Return True

            Case "C2155"
                Return True

            Case "C2161"
                Return True

            Case "C2200"
                Return True


            Case "C2210"
                Return True

            Case "C2220"
                Return True

            Case "C2221"
                Return True

            Case "C2222"
                Return True

            Case "C2230"
                Return True

            Case "C2231"
                Return True

            Case "C2232"
                Return True

            Case "C2233"
                Return True


            Case "C2240"
                Return True

            Case "C2250"
                Return True

            Case "C2251"
                Return True

            Case "C2252"
                Return True

            Case "C2260"
                ' This is the last Case. A new code added after it but before End Select is tested
                ' the same way as every earlier one.
                Return True

        End Select

        ' Reached for every code not listed above.
        Return False
    End Function

    ''' <summary>
    ''' Builds the module's model code from the first four entries of Can_Model_Buffer. The buffer
    ''' must hold at least four entries, or the indexing throws before anything is shown.
    ''' </summary>
    Public Sub Load_CAN_Model()
        ' In Visual Basic .NET a single As clause applies to every name in the list, so a, b, c
        ' and d are all String.
        Dim a, b, c, d As String
        ' Chr turns each byte value into one character; for example, 65, 66, 67 and 68 give
        ' "ABCD". Values above 127 depend on the current code page, and a zero byte becomes a
        ' Chr(0) character inside the string rather than ending it.
        a = Chr(Form1.Can_Model_Buffer(0))
        ' The buffer index decides the character position. Index 0 becomes the first character of
        ' the model text and index 3 the last, and any entries beyond index 3 are ignored here.
        b = Chr(Form1.Can_Model_Buffer(1))
        c = Chr(Form1.Can_Model_Buffer(2))
        ' If the buffer holds fewer than four entries, the read at this index or an earlier one
        ' throws. In that case the model text and the description are both left as they were
        ' before the call.
        d = Chr(Form1.Can_Model_Buffer(3))

        ' The text is set before the description lookup because the lookup is passed this same
        ' text. Reordering the lines would describe the previous model.
        Form1.MPEM_Model.Text = a & b & c & d
        ' The lookup receives the text as read back from MPEM_Model. For example, a buffer
        ' starting 49, 50, 51, 52 sets the text to "1234", and that same four-character string is
        ' what load_MPEM_Model_Description is given.
        load_MPEM_Model_Description(Form1.MPEM_Model.Text)
    End Sub

End Class 'CAN_Functions_class
