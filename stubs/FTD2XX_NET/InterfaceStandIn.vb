' Stand-in written for this project: the USB interface and the vehicle behind it
' as the program's transport sees it. It cuts the host's bytes into commands, answers each one at once
' (the reply is queued before FTDI.Write returns) and writes every command to a journal
' beside the scenario file (<scenario>.journal, new at each open):
'   <seq> <command hex> -> <reply hex> | (none) | UNANSWERED
' The licence registers (F5) are interface memory: blank (FF, no used VINs) in each process
' and changed only by the program's own F5 writes or by a test's call to the Public members.
Namespace FTD2XX_NET
    Public NotInheritable Class InterfaceStandIn
        Private Shared ReadOnly Licence As Byte() = Enumerable.Repeat(CByte(&HFF), 256).ToArray()
        Private Shared ReadOnly UsedVins As New List(Of Byte)
        Private Shared ReadOnly Pending As New List(Of Byte)
        Private Shared Scen As Scenario, ImageIn As Byte(), Journal As StreamWriter, Seq As Integer
        Private Shared JournalFile As String
        Friend Shared ReadOnly Rx As New Queue(Of Byte)

        Private Sub New()
        End Sub

        ' ---- for tests only ----
        ' Registers as read by F5 26 (privilege), 08 (credits), 03 (used-VIN count), 10 (brand approval).
        Public Shared Sub SetLicenceRegister(ByVal register As Byte, ByVal value As Byte)
            Licence(register) = value
        End Sub

        ' Blanks the licence memory again, as on a new interface.
        Public Shared Sub ResetLicence()
            For i = 0 To 255
                Licence(i) = &HFF
            Next
            UsedVins.Clear()
        End Sub

        ' Appends a VIN (up to 20 ASCII characters, 00-padded) to the used list read by F5 02.
        Public Shared Sub AddUsedVin(ByVal vin As String)
            Dim b(19) As Byte
            Encoding.ASCII.GetBytes(vin, 0, Math.Min(vin.Length, 20), b, 0)
            UsedVins.AddRange(b)
            Licence(3) = CByte(UsedVins.Count \ 20)
        End Sub

        ' A copy of the current MPEM image, MpemImage()(k - 1) = MPEM(k); Nothing without one.
        Public Shared Function MpemImage() As Byte()
            If Scen Is Nothing OrElse Scen.Image Is Nothing Then Return Nothing
            Return CType(Scen.Image.Clone(), Byte())
        End Function

        ' Another vehicle behind the open interface: the scenario EVDAREL_DEVICE names now is read
        ' again; the journal and the licence memory stay.
        Public Shared Sub ReloadScenario()
            Scen = Scenario.Load(ScenarioPath())
        End Sub

        ' The journal of the last opened device (Nothing before the first open).
        Public Shared ReadOnly Property JournalPath As String
            Get
                Return JournalFile
            End Get
        End Property

        ' ---- for FTDI ----
        Friend Shared Function ScenarioPath() As String
            Dim p = Environment.GetEnvironmentVariable("EVDAREL_DEVICE")
            If String.IsNullOrEmpty(p) OrElse Not File.Exists(p) Then Return Nothing
            Return p
        End Function

        Friend Shared ReadOnly Property Serial As String
            Get
                Return Scen.Serial
            End Get
        End Property

        Friend Shared Sub Open()
            Dim p = ScenarioPath()
            Scen = Scenario.Load(p)
            Close()
            Pending.Clear() : Rx.Clear() : ImageIn = Nothing : Seq = 0
            JournalFile = Path.GetFullPath(p) & ".journal"
            Journal = New StreamWriter(JournalFile, False) With {.AutoFlush = True}
        End Sub

        Friend Shared Sub Close()
            If Journal IsNot Nothing Then Journal.Dispose()
            Journal = Nothing
        End Sub

        Friend Shared Sub Receive(ByVal data As Byte(), ByVal count As Integer)
            For i = 0 To count - 1
                Pending.Add(data(i))
            Next
            Do While Pending.Count >= 2
                Dim n = CommandLength(Pending(0) * 256 + Pending(1))
                If Pending.Count < n Then Exit Do
                Dim cmd = Pending.GetRange(0, n).ToArray()
                Pending.RemoveRange(0, n)
                Dim reply = Answer(cmd)
                If reply IsNot Nothing Then Array.ForEach(reply, AddressOf Rx.Enqueue)
                Seq += 1
                Journal.WriteLine(Seq.ToString("0000") & " " & Spaced(cmd) & " -> " &
                    If(reply Is Nothing, "UNANSWERED", If(reply.Length = 0, "(none)", Spaced(reply))))
            Loop
        End Sub

        ' The length of each command the program sends (default 2 bytes), those its added code
        ' chose included (README, "Requests the code holds no bytes for")
        Private Shared Function CommandLength(ByVal op As Integer) As Integer
            Select Case op
                Case &HF211 : Return 258
                Case &HF417 : Return 12
                Case &HF509, &HF512, &HF528, &HF661, &HFE20, &HFE21 : Return 3
                Case &HF4C8, &HE06B, &HFA19, &HFB25, &HFB26, &HFB30, &HFB32, &HF224 : Return 3
                Case &HFD72, &HFE22 : Return 4
                Case &HF805, &HF809, &HF810, &HFEEF, &HE0FF, &HE122, &HE124, &HE127 : Return 5
                Case &HF807, &HF855, &HFEE9, &HFEEA, &HE103, &HE104, &HE126 : Return 6
                Case &HF808, &HF80A : Return 7
                Case &HF806, &HFB60 : Return 11
                Case &HE102 : Return 22
                Case &HF803 : Return 23
                Case &HF804, &HE101 : Return 37
                Case &HF80B, &HE128 : Return 58
                Case &HF101 : Return 66
                Case Else : Return 2
            End Select
        End Function

        ' The reply bytes, or Nothing when the command is not answered.
        Private Shared Function Answer(ByVal cmd As Byte()) As Byte()
            If cmd(0) = &HF5 Then Return LicenceAnswer(cmd)
            If cmd(0) = &HF2 AndAlso Scen.Image IsNot Nothing Then
                Select Case cmd(1)
                    Case &H1 : Return {}
                    Case &H2 : Return CType(Scen.Image.Clone(), Byte())
                    Case &H11 : ImageIn = cmd.Skip(2).ToArray() : Return {}
                    Case &H12, &H4B
                        If ImageIn IsNot Nothing Then Scen.Image = ImageIn
                        ImageIn = Nothing
                        Return If(cmd(1) = &H12, New Byte() {}, New Byte() {0})
                End Select
            End If
            For Each e In Scen.Entries
                If e.Request.Count <> cmd.Length Then Continue For
                Dim i = 0
                Do While i < cmd.Length AndAlso (e.Request(i) < 0 OrElse e.Request(i) = cmd(i))
                    i += 1
                Loop
                If i < cmd.Length Then Continue For
                Dim r = e.Replies(e.Served)
                If e.Served < e.Replies.Count - 1 Then e.Served += 1
                Return r
            Next
            Return Nothing
        End Function

        Private Shared Function LicenceAnswer(ByVal cmd As Byte()) As Byte()
            Select Case cmd(1)
                Case &H26, &H8, &H3, &H10 : Return {Licence(cmd(1))}
                Case &H2
                    Dim r(Licence(3) * 20 - 1) As Byte
                    UsedVins.CopyTo(0, r, 0, Math.Min(UsedVins.Count, r.Length))
                    Return r
                Case &H12
                    Licence(8) = cmd(2)
                    If Licence(&H10) = &HFF Then Licence(&H10) = cmd(2)
                    Return {}
                Case &H4 : Licence(3) = 0 : UsedVins.Clear() : Return {}
                Case &H9, &H28 : Licence(cmd(1)) = cmd(2) : Return {}
            End Select
            Return Nothing
        End Function

        Private Shared Function Spaced(ByVal b As Byte()) As String
            Return String.Join(" ", b.Select(Function(x) x.ToString("X2")))
        End Function
    End Class
End Namespace
