''' <summary>
''' Stand-in for .NET Framework's raising of SerialPort.DataReceived, which Mono's SerialPort never
''' raises. Built into the program only off Windows: a Windows Forms timer hands waiting input to
''' Form1's own SerialPort1_DataReceived while SerialPort1 is open.
''' </summary>
Partial Class Form1
    Private WithEvents SerialDataTimer As New Timer With {.Interval = 20, .Enabled = True}

    Private Sub SerialDataTimer_Tick() Handles SerialDataTimer.Tick
        If SerialPort1.IsOpen AndAlso SerialPort1.BytesToRead > 0 Then SerialPort1_DataReceived(SerialPort1, Nothing)
    End Sub
End Class
