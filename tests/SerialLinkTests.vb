Imports System.Reflection
Imports System.Threading

''' <summary>Jobs 2 to 8, with the controller stand-in on COM3.</summary>
Public Class SerialLinkTests
    Inherits FormTest

    <Fact>
    Sub SavedSettingsAreAppliedAndThePortOpens()
        ' The four settings that differ from the defaults are expected at start with no message
        ' box: offset 15, clocks hidden, a 530-pixel picture and the switch row shown.
        Form = Start("OFFSET = 15", "TIMOR = 0", "PICTURE SIZE = 5", "CONTROL POSITION = 1")
        Assert.Empty(Dialogs)
        Assert.Equal("15", Form.TextBox3.Text)
        Assert.False(Form.JST.Visible Or Form.GMT.Visible Or Form.USA.Visible)
        Assert.Equal(530, Form.PictureBox1.Width)
        Assert.True(Form.GroupBox4.Visible)
        Assert.Equal("ﾎﾟｰﾄ = True", Form.Label3.Text)
        Assert.Equal("接続中", Form.Button4.Text)
    End Sub

    <Fact>
    Sub APortThatCannotOpenShowsTheErrorAndStaysDisconnected()
        Form = Start("COMPORT = 9")
        Assert.Equal({"コムポートオープンエラー"}, Dialogs)
        Assert.Equal("切断中", Form.Button4.Text)
        Assert.Equal("ﾎﾟｰﾄ = False", Form.Label3.Text)
    End Sub

    <Fact>
    Sub TheControllersBearingIsShownAndARepeatedReadingSkipped()
        Form = Start()
        Form.SerialPort1.WriteLine("M090" & vbCrLf)
        Assert.True(WaitFor(Function() Form.Label1.Text = "90"))

        Form.Label1.Text = "shown"
        Form.SerialPort1.WriteLine("M090" & vbCrLf)
        WaitFor(Function() False, 1000)
        Assert.Equal("shown", Form.Label1.Text)
    End Sub

    <Fact>
    Sub ReadingsThatArriveTogetherAreAllTaken()
        Form = Start()
        Form.SerialPort1.WriteLine("M000" & vbCrLf)
        Assert.True(WaitFor(Function() Form.Label1.Text = "0"))
        Form.SerialPort1.WriteLine("M030" & vbCrLf)
        ' With the message loop held, readings 10, 20 and 30 wait on the port and are read as one chunk.
        Thread.Sleep(500)
        Assert.True(WaitFor(Function() Form.Label1.Text = "30"))
    End Sub

    <Fact>
    Sub AReadingOnThePortsEventThreadIsShownOnTheWindowsThread()
        Form = Start()
        Form.SerialPort1.WriteLine("M000" & vbCrLf)
        Assert.True(WaitFor(Function() Form.Label1.Text = "0"))
        Dim changedOffThread As New List(Of Boolean)
        AddHandler Form.Label1.TextChanged, Sub() changedOffThread.Add(Form.Label1.InvokeRequired)
        Form.SerialPort1.WriteLine("M010" & vbCrLf)
        ' Bytes are awaited without pumping messages, so no timer tick can read them before the
        ' handler on the new thread does.
        Assert.True(SpinWait.SpinUntil(Function() Form.SerialPort1.BytesToRead > 0, 5000))
        ' .NET raises DataReceived on a thread of its own, as this does; the message loop is held until
        ' that thread has read the reading.
        Dim handler = GetType(Form1).GetMethod("SerialPort1_DataReceived", BindingFlags.NonPublic Or BindingFlags.Instance)
        Dim eventThread As New Thread(Sub() handler.Invoke(Form, {Form.SerialPort1, Nothing}))
        eventThread.Start()
        SpinWait.SpinUntil(Function() Form.SerialPort1.BytesToRead = 0, 5000)
        Assert.True(WaitFor(Function() Not eventThread.IsAlive))
        Assert.Equal("10", Form.Label1.Text)
        ' Exactly two changes to Label1 are expected, each made where InvokeRequired is False, on
        ' the thread that owns the label.
        Assert.Equal({False, False}, changedOffThread)
    End Sub

    <Fact>
    Sub TurnAndStopButtonsSendTheirCommands()
        Form = Start()
        Click(Form.Button1)
        Assert.Equal("184", Form.Label5.Text)
        Assert.True(Received("L"))
        Click(Form.Button3)
        Assert.Equal("179", Form.Label5.Text)
        Assert.True(Received("R"))
        Assert.True(WaitFor(Function() Form.Label1.Text <> "000"))
        ' Once a reading has come in, stop is expected to copy the current bearing into Label5 as
        ' well as send A.
        Click(Form.Button2)
        Assert.Equal(Form.Label1.Text, Form.Label5.Text)
        Assert.True(Received("A"))
    End Sub

    <Fact>
    Sub ConnectButtonClosesAndReopensThePort()
        Form = Start()
        Click(Form.Button4)
        Assert.Equal("切断中", Form.Button4.Text)
        Assert.Equal("ﾎﾟｰﾄ = False", Form.Label3.Text)
        Click(Form.Button4)
        Assert.Equal("接続中", Form.Button4.Text)
        Assert.Equal("ﾎﾟｰﾄ = True", Form.Label3.Text)
    End Sub

    <Fact>
    Sub ATypedCommandReachesTheController()
        Form = Start()
        Form.TextBox4.Text = "Y52"
        Click(Form.Button8)
        Assert.True(Received("Y52"))
    End Sub

    <Fact>
    Sub SwitchesSendTheirStateAndKeepBothRowsInStep()
        Form = Start("CONTROL POSITION = 1")
        Click(Form.SWA3)
        Assert.True(Received("Y31"))
        Assert.Equal({Color.Pink, Color.Pink}, {Form.SWA3.BackColor, Form.SWB3.BackColor})
        Assert.Equal({"ON", "ON"}, {Form.SWA3.Text, Form.SWB3.Text})

        Click(Form.SWB3)
        Assert.True(Received("Y30"))
        Assert.DoesNotContain(Color.Pink, {Form.SWA3.BackColor, Form.SWB3.BackColor})
        Assert.Equal({"SW3", "SW3"}, {Form.SWA3.Text, Form.SWB3.Text})
    End Sub

    <Theory>
    <InlineData(100, 0, "0", "090")>
    <InlineData(0, -100, "20", "020")>
    <InlineData(-100, 0, "0", "270")>
    <InlineData(0, 100, "200", "020")>
    Sub AClickOnTheMapAimsTheRotator(dx As Integer, dy As Integer, offset As String, target As String)
        ' Up is north plus the offset: dy of -100 with offset 20 gives 020, and dy of 100 gives
        ' 180 + 200 = 380, wrapped to 020; Label5 drops the leading zero that the M command keeps.
        Form = Start("OFFSET = " & offset)
        Dim centre = Form.PictureBox1.PointToScreen(New Point(Form.PictureBox1.Width \ 2, Form.PictureBox1.Height \ 2))
        ' The raised click carries no coordinates, so the cursor is moved to the point first.
        Cursor.Position = New Point(centre.X + dx, centre.Y + dy)
        Click(Form.PictureBox1)
        Assert.Equal(CInt(target).ToString(), Form.Label5.Text)
        Assert.True(Received("M" & target))
    End Sub
End Class
