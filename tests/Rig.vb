Imports System.Reflection
Imports System.Threading

''' <summary>
''' Joins the tests to the program as it runs: GALTEVIO.DAT, the map files and COM3 in the runner's
''' folder, with the controller stand-in that tests/run.sh starts logging what it receives there.
''' </summary>
Module Rig
    Public ReadOnly DatFile As String = Path.Combine(Application.StartupPath, "GALTEVIO.DAT")
    ReadOnly LogFile As String = Path.Combine(Application.StartupPath, "controller.log")
    Public ReadOnly Defaults As String() = {"COMPORT = 3", "BAUDOT ETC = 9600,N,8,1", "OFFSET = 0", "PICTURE NO = 1",
                                            "PICTURE SIZE = 3", "CONTROL POSITION = 0", "TIMOR = 1"}
    ''' <summary>Captions of the message boxes shown since the last Start; each is closed at once.</summary>
    Public ReadOnly Dialogs As New List(Of String)
    Private WithEvents DialogTimer As New System.Windows.Forms.Timer With {.Interval = 100}
    Private LogMark As Integer

    ''' <summary>Writes GALTEVIO.DAT, the defaults with the given "KEY = value" lines in place of theirs, and
    ''' shows Form1 as the program does.</summary>
    Function Start(ParamArray settings As String()) As Form1
        File.WriteAllLines(DatFile, Defaults.Select(
            Function(line) If(settings.FirstOrDefault(Function(s) Key(s) = Key(line)), line)))
        LogMark = LogLines().Length
        Dialogs.Clear()
        DialogTimer.Start()
        Dim form As New Form1
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    Private Function Key(line As String) As String
        Return line.Substring(0, line.IndexOf("=")).Trim()
    End Function

    Private Sub DialogTimer_Tick() Handles DialogTimer.Tick
        For Each dialog In Application.OpenForms.Cast(Of Form).Where(Function(f) Not TypeOf f Is Form1).ToList()
            Dialogs.Add(dialog.Text)
            dialog.Close()
        Next
    End Sub

    ''' <summary>Raises a click on a control as a user's click does.</summary>
    Sub Click(control As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {EventArgs.Empty})
    End Sub

    ''' <summary>Runs the program's message loop until the condition holds, for five seconds at most.</summary>
    Function WaitFor(condition As Func(Of Boolean), Optional milliseconds As Integer = 5000) As Boolean
        Dim watch = Diagnostics.Stopwatch.StartNew()
        Do
            Application.DoEvents()
            If condition() Then Return True
            Thread.Sleep(10)
        Loop While watch.ElapsedMilliseconds < milliseconds
        Return False
    End Function

    ''' <summary>Whether the controller receives the command after Start.</summary>
    Function Received(command As String) As Boolean
        Return WaitFor(Function() LogLines().Skip(LogMark).Contains(command))
    End Function

    Private Function LogLines() As String()
        If Not File.Exists(LogFile) Then Return {}
        Using reader As New StreamReader(New FileStream(LogFile, FileMode.Open, FileAccess.Read, FileShare.ReadWrite))
            Return reader.ReadToEnd().Split({vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries)
        End Using
    End Function

    ''' <summary>The value that GALTEVIO.DAT holds for the key.</summary>
    Function Saved(name As String) As String
        Return File.ReadAllLines(DatFile).First(Function(line) Key(line) = name).Split("="c)(1).Trim()
    End Function
End Module

''' <summary>Base of the tests that run Form1: closes the form that the test started.</summary>
Public MustInherit Class FormTest
    Implements IDisposable
    Protected Form As Form1

    Public Sub Dispose() Implements IDisposable.Dispose
        If Form Is Nothing Then Return
        Form.Close()
        Form.Dispose()
        ' Mono's SerialPort does not join the form's components, so disposing the form leaves it open.
        Form.SerialPort1.Close()
    End Sub
End Class
