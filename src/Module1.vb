' Declares user32 calls that read a window's screen rectangle and the cursor's screen position,
' plus math and string helpers. Atn2 turns an X,Y offset into an angle from 0 up to 2π.
Imports System.Runtime.InteropServices

Module Module1
    ''' <summary>
    ''' Fills lpRect with the window's edges in screen coordinates, so width is Right minus Left and
    ''' height is Bottom minus Top.
    ''' </summary>
    <DllImport("user32", EntryPoint:="GetWindowRect", CharSet:=CharSet.Ansi, SetLastError:=True, ExactSpelling:=True)> _
        Public Function GetWindowRect(ByVal hwnd As Integer, ByRef lpRect As RECT) As Integer
    End Function
    'used to get window absolute positions and size
    Public Structure RECT
        Dim Left As Integer
        Dim Top As Integer
        Dim Right As Integer
        Dim Bottom As Integer
    End Structure

    'used to get cursor absolute position
    Public Structure POINTAPI
        Dim Dx As Integer
        Dim Dy As Integer
    End Structure

    'used to get cursor absolute postion
    <DllImport("user32", EntryPoint:="GetCursorPos", CharSet:=CharSet.Ansi, SetLastError:=True, ExactSpelling:=True)> _
        Public Function GetCursorPos(ByRef lpPoint As POINTAPI) As Integer
    End Function
    'calculate trigonometry arctan2
    Public Function Atn2(ByRef X As Double, ByRef Y As Double) As Double
        ' The origin has no direction, so it yields 0.
        If X = 0 And Y = 0 Then
            Atn2 = 0
        ElseIf X > 0 And Y = 0 Then
            Atn2 = PI() / 2 * 0
        ElseIf X = 0 And Y > 0 Then
            Atn2 = PI() / 2 * 1
        ElseIf X < 0 And Y = 0 Then
            Atn2 = PI() / 2 * 2
        ElseIf X = 0 And Y < 0 Then
            Atn2 = PI() / 2 * 3
        ElseIf X > 0 And Y > 0 Then
            Atn2 = Math.Atan(Math.Abs(Y) / Math.Abs(X)) + PI() / 2 * 0
        ElseIf X < 0 And Y > 0 Then
            ' Second quadrant gives π minus the reference angle; for example, X=-1, Y=1 gives π/2
            ' - π/4 + π/2 = 3π/4.
            Atn2 = PI() / 2 - Math.Atan(Math.Abs(Y) / Math.Abs(X)) + PI() / 2 * 1
        ElseIf X < 0 And Y < 0 Then
            Atn2 = Math.Atan(Math.Abs(Y) / Math.Abs(X)) + PI() / 2 * 2
        ElseIf X > 0 And Y < 0 Then
            ' Fourth quadrant gives 2π minus the reference angle, which keeps results
            ' non-negative.
            Atn2 = PI() / 2 - Math.Atan(Math.Abs(Y) / Math.Abs(X)) + PI() / 2 * 3
        End If
    End Function
    'use this function to get values of PI
    Public Function PI() As Double
        ' Four times arctan(1), since arctan(1) is π/4.
        PI = Math.Atan(1) * 4
    End Function
    Public Function IsAllDigit(ByRef ss As String) As Boolean
        Dim i As Short
        For i = 1 To CShort(Len(ss))
            If InStr("1234567890", Mid(ss, i, 1)) = 0 Then IsAllDigit = False : Exit Function
        Next
        ' An empty string never enters the loop, so it returns True.
        IsAllDigit = True
    End Function
End Module
