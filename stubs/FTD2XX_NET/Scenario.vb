' Stand-in written for this project: reads the scenario file that describes the stand-in USB
' interface and the vehicle behind it (the file named by the EVDAREL_DEVICE variable).
'
' Scenario format, one item per line:
'   # or ;  starts a comment (outside "quotes"); blank lines are ignored;
'           a line ending in \ continues on the next line.
'   serial = EVD00042              the interface's USB serial number
'   REQUEST -> REPLY | REPLY ...   the reply to a command; with several replies, each
'                                  matching command gets the next one and the last repeats.
'                                  An empty REPLY means "answered, no bytes". The first
'                                  matching line wins. Commands matching no line get no reply.
'   mpem N = BYTES                 puts BYTES into the 256-byte DESS/DI MPEM image from index N
'                                  (1-based, as MPEM(N) in the program); the rest stays 00.
'                                  Without any mpem line there is no DESS/DI module.
' BYTES, REQUEST and REPLY are written as:
'   hex bytes, spaced or not        F1 99   F199   07 10 01 06 61 0B
'   "text"                          the ASCII bytes of text (no " | # ; -> inside)
'   XX*N                            byte XX repeated N (decimal) times, e.g. FF*63
'   ??                              any byte (REQUEST only), e.g. F4 17 ?? ?? 01 02 21 1E 00*4
' Commands are cut out of the host's byte stream by the length table of InterfaceStandIn, so a
' REQUEST must have that length to match. Lines for F5 (licence memory) are not used, and
' F2 01/02/11/12/4B are served from the image when the scenario has one (F2 34, the DI MPEM's
' answer, comes from a line).
Namespace FTD2XX_NET
    Friend Class ScenarioEntry
        Public Request As List(Of Integer)
        Public Replies As New List(Of Byte())
        Public Served As Integer
    End Class

    Friend Class Scenario
        Public Serial As String = "EVDSTANDIN"
        Public Entries As New List(Of ScenarioEntry)
        Public Image As Byte()

        Public Shared Function Load(ByVal path As String) As Scenario
            Dim s As New Scenario, lines = File.ReadAllLines(path), text = ""
            For n = 0 To lines.Length - 1
                text &= StripComment(lines(n)).Trim()
                If text.EndsWith("\") Then text = text.TrimEnd("\"c) & " " : Continue For
                Try
                    s.ReadLine(text)
                Catch ex As Exception
                    Throw New FormatException(path & ":" & (n + 1) & ": " & ex.Message)
                End Try
                text = ""
            Next
            Return s
        End Function

        Private Sub ReadLine(ByVal text As String)
            If text = "" Then Return
            Dim arrow = text.IndexOf("->"), eq = text.IndexOf("=")
            If arrow >= 0 Then
                Dim e As New ScenarioEntry With {.Request = Bytes(text.Substring(0, arrow), True)}
                If e.Request.Count = 0 Then Throw New FormatException("no request before ->")
                For Each r In text.Substring(arrow + 2).Split("|"c)
                    e.Replies.Add(Bytes(r, False).Select(Function(b) CByte(b)).ToArray())
                Next
                Entries.Add(e)
            ElseIf eq > 0 AndAlso text.Substring(0, eq).Trim().ToLowerInvariant() = "serial" Then
                Serial = text.Substring(eq + 1).Trim()
            ElseIf eq > 0 AndAlso text.ToLowerInvariant().StartsWith("mpem ") Then
                Dim index = CInt(text.Substring(5, eq - 5).Trim()), data = Bytes(text.Substring(eq + 1), False)
                If index < 1 OrElse index + data.Count - 1 > 256 Then Throw New FormatException("mpem bytes outside 1..256")
                If Image Is Nothing Then Image = New Byte(255) {}
                For i = 0 To data.Count - 1
                    Image(index - 1 + i) = CByte(data(i))
                Next
            Else
                Throw New FormatException("expected 'REQUEST -> REPLY', 'serial = ...' or 'mpem N = ...'")
            End If
        End Sub

        ' Byte values, -1 for a ?? wildcard.
        Private Shared Function Bytes(ByVal text As String, ByVal wild As Boolean) As List(Of Integer)
            Dim r As New List(Of Integer), i = 0
            Do While i < text.Length
                If Char.IsWhiteSpace(text(i)) Then i += 1 : Continue Do
                If text(i) = """"c Then
                    Dim q = text.IndexOf(""""c, i + 1)
                    If q < 0 Then Throw New FormatException("unclosed quote")
                    r.AddRange(Encoding.ASCII.GetBytes(text.Substring(i + 1, q - i - 1)).Select(Function(b) CInt(b)))
                    i = q + 1 : Continue Do
                End If
                Dim j = i
                Do While j < text.Length AndAlso Not Char.IsWhiteSpace(text(j)) AndAlso text(j) <> """"c
                    j += 1
                Loop
                Dim tok = text.Substring(i, j - i), star = tok.IndexOf("*"c)
                i = j
                If star >= 0 Then
                    r.AddRange(Enumerable.Repeat(HexByte(tok.Substring(0, star), False), CInt(tok.Substring(star + 1))))
                ElseIf tok.Length Mod 2 = 0 Then
                    For k = 0 To tok.Length - 2 Step 2
                        r.Add(HexByte(tok.Substring(k, 2), wild))
                    Next
                Else
                    Throw New FormatException("odd number of hex digits in '" & tok & "'")
                End If
            Loop
            Return r
        End Function

        Private Shared Function HexByte(ByVal s As String, ByVal wild As Boolean) As Integer
            If wild AndAlso s = "??" Then Return -1
            If s.Length <> 2 OrElse Not Uri.IsHexDigit(s(0)) OrElse Not Uri.IsHexDigit(s(1)) Then Throw New FormatException("'" & s & "' is not a hex byte")
            Return Convert.ToInt32(s, 16)
        End Function

        Private Shared Function StripComment(ByVal line As String) As String
            Dim quoted = False
            For i = 0 To line.Length - 1
                If line(i) = """"c Then quoted = Not quoted
                If Not quoted AndAlso (line(i) = "#"c OrElse line(i) = ";"c) Then Return line.Substring(0, i)
            Next
            Return line
        End Function
    End Class
End Namespace
