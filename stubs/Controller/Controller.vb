''' <summary>
''' Stand-in for the rotator controller at the far end of the serial link. Run it on the far end of
''' a pty pair whose near end is the program's COM port: Controller.exe PORT LOGFILE.
''' It keeps an azimuth and answers each line the program sends: "Mnnn" turns toward nnn, "L" and
''' "R" turn left and right until "A" stops them, "Ynm" sets switch n on (m=1) or off (m=0).
''' While it turns it reports "AZ=nnn" a step at a time; every line received is written to LOGFILE.
''' </summary>
Module Controller
    Const StepDegrees As Integer = 10
    Const StepMilliseconds As Integer = 100

    Dim Azimuth As Integer
    Dim Target As Integer
    Dim Direction As Integer       ' -1 turning left, 1 turning right, 0 toward Target
    Dim Switches(8) As Boolean
    Dim Port As FileStream         ' written by Report; Main reads through a stream of its own
    Dim Log As StreamWriter
    Dim Gate As New Object

    Sub Main(args As String())
        Dim input As New FileStream(args(0), FileMode.Open, FileAccess.Read, FileShare.ReadWrite, 1)
        Port = New FileStream(args(0), FileMode.Open, FileAccess.Write, FileShare.ReadWrite, 1)
        Log = New StreamWriter(args(1), True) With {.AutoFlush = True}
        Dim turning As New Thread(AddressOf Turn) With {.IsBackground = True}
        turning.Start()

        Dim line As New StringBuilder
        Dim one(0) As Byte
        Do While input.Read(one, 0, 1) = 1
            Dim c As Char = ChrW(one(0))
            If c = vbCr OrElse c = vbLf Then
                If line.Length > 0 Then Receive(line.ToString())
                line.Clear()
            Else
                line.Append(c)
            End If
        Loop
    End Sub

    Sub Receive(command As String)
        SyncLock Gate
            Log.WriteLine(command)
            If command Like "M###" Then
                Direction = 0
                Target = CInt(command.Substring(1))
                If Target = Azimuth Then Report()
            ElseIf command = "L" Then
                Direction = -1
            ElseIf command = "R" Then
                Direction = 1
            ElseIf command = "A" Then
                Direction = 0
                Target = Azimuth
            ElseIf command Like "Y[1-8][01]" Then
                Switches(CInt(command.Substring(1, 1))) = (command(2) = "1"c)
            End If
        End SyncLock
    End Sub

    Sub Turn()
        Do
            Thread.Sleep(StepMilliseconds)
            SyncLock Gate
                If Direction <> 0 Then
                    Azimuth = (Azimuth + Direction * StepDegrees + 360) Mod 360
                    Report()
                ElseIf Target <> Azimuth Then
                    Azimuth += Math.Sign(Target - Azimuth) * Math.Min(StepDegrees, Math.Abs(Target - Azimuth))
                    Report()
                End If
            End SyncLock
        Loop
    End Sub

    Sub Report()
        Dim text As Byte() = Encoding.ASCII.GetBytes("AZ=" & Azimuth.ToString("000") & vbCrLf)
        Port.Write(text, 0, text.Length)
        Port.Flush()
    End Sub
End Module
