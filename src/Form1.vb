''' <summary>
''' Main window. It drives the rotator controller over SerialPort1, draws the target and bearing
''' lines over the chosen map, and keeps its settings in GALTEVIO.DAT in the startup folder.
''' </summary>
Public Class Form1
    'ﾌｧｲﾙI/O関連
    Private file As System.IO.FileStream
    ''' <summary>
    ''' The settings path is built from the startup folder when the form is created, so the settings
    ''' file is read and written there whatever the current directory is.
    ''' </summary>
    Dim FolderName As String = Application.StartupPath
    Dim F_name As String = "GALTEVIO.DAT"
    Dim Ful_name As String = FolderName & "\" & F_name
    ''' <summary>
    ''' Holds "1" from creation until the last step of Form1_Load, where it becomes an empty string;
    ''' KanTouroku_Click returns at once while it is "1".
    ''' </summary>
    Dim ST_Load As String = "1"
    '環境データ
    Dim PortNo As String    'ｺﾑﾎﾟｰﾄNo
    Dim PortDt As String    'ｺﾑﾎﾟｰﾄDT
    Dim Offset As String    '各ｵﾌｾｯﾄ
    Dim PicNo As String     '画像番号
    Dim PicSize As String     '画像の大きさ
    Dim SwitchOption As String     'ｽｲｯﾁﾌﾟｼｮﾝの状態
    Dim TimorSW As String     'Timor表示している事
    'ｿﾌﾄ内部処理ﾃﾞｰﾀ
    Dim No As String
    ''' <summary>
    ''' Latest bearing from the controller after conversion, kept as text; it stays empty until the
    ''' first reading, and ComboBox1_SelectedIndexChanged checks that before redrawing it.
    ''' </summary>
    Dim P_Henkan As String
    Dim angle As Short
    Dim P_Data As Integer
    ''' <summary>
    ''' Reused for each line read from the settings file in Form1_Load.
    ''' </summary>
    Dim InData As String
    ''' <summary>
    ''' Receive buffer shared by DataReceived events; port text is appended at the end and removed
    ''' from the front as it is parsed or discarded.
    ''' </summary>
    Dim BeemTXT As String
    Dim i As Short
    ''' <summary>
    ''' The three raw digits of the last reading acted on, such as "123"; a new reading equal to it
    ''' is not drawn again.
    ''' </summary>
    Dim changeDT As String
    ''' <summary>
    ''' Set to "1" when the tab changes and back to "0" after a reading is drawn; while it is "1",
    ''' the next reading is drawn even if it equals changeDT.
    ''' </summary>
    Dim changeTB As String

    ''' <summary>
    ''' Runs once at start: fills the port list, checks that the settings file exists, reads each
    ''' key, opens the port, copies values into the controls, loads the map and lays out the window.
    ''' ST_Load stays "1" throughout, so the change events raised by these control updates do not
    ''' save.
    ''' </summary>
    Private Sub Form1_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim objStrRD As System.IO.StreamReader

        GetUseComNo()          '有効なコムポートNoをコンボボックスにセット

        TabControl1.SelectedIndex = 0

        'ファイル [GALTEVIO.DAT]チェック＆無ければ暫定データを作成
        If System.IO.File.Exists(Ful_name) = False Then
            ' With no settings file, defaults are written and End stops the program after the
            ' message, so the code below never runs on a first start and the next start reads
            ' these values.
            Dim objStrWR As New System.IO.StreamWriter(Ful_name)
            objStrWR.WriteLine("COMPORT = 3" & vbCrLf _
                               & "BAUDOT ETC = 9600,N,8,1" & vbCrLf _
                               & "OFFSET = 0" & vbCrLf _
                               & "PICTURE NO = 1" & vbCrLf _
                               & "PICTURE SIZE = 3" & vbCrLf _
                               & "CONTROL POSITION = 0" & vbCrLf _
                               & "TIMOR = 1")
            objStrWR.Close()

            MessageBox.Show("「GALTEVIO.DAT」が有りませんでしたので新たに暫定データを作成しました。" & vbCrLf _
                            & "一旦プログラムを終了させます。" & vbCrLf _
                            & vbCrLf _
                            & "（コムポート＝３）としています。再起動後、環境設定を修正して使用してください。")
            End
        End If

        '初期設定環境　取り込み
        objStrRD = New System.IO.StreamReader(Ful_name, System.Text.Encoding.GetEncoding("Shift-JIS"))

        Do While objStrRD.Peek() >= 0
            InData = objStrRD.ReadLine()
            ' Each key is matched as a substring anywhere in the line, and its value is everything
            ' after the first "=", trimmed; "BAUDOT ETC = 9600,N,8,1" gives "9600,N,8,1". A key
            ' seen twice keeps its last value, and a missing key leaves its field Nothing.
            If InStr(InData, "COMPORT") > 0 Then
                PortNo = Trim(Mid(InData, InStr(InData, "=") + 1)) 'ｺﾑﾎﾟｰﾄNoセット
            End If
            If InStr(InData, "BAUDOT") > 0 Then
                PortDt = Trim(Mid(InData, InStr(InData, "=") + 1)) 'ｺﾑﾎﾟｰﾄDTセット
            End If
            If InStr(InData, "OFFSET") > 0 Then
                Offset = Trim(Mid(InData, InStr(InData, "=") + 1)) 'ｵﾌｾｯﾄNoセット
            End If
            If InStr(InData, "PICTURE NO") > 0 Then
                PicNo = Trim(Mid(InData, InStr(InData, "=") + 1)) '地図番号セット
            End If
            If InStr(InData, "PICTURE SIZE") > 0 Then
                PicSize = Trim(Mid(InData, InStr(InData, "=") + 1))   '画像の大きさセット
                ' Assigning Value raises NumericUpDown1.ValueChanged, which resizes the picture
                ' box; the save that handler triggers is skipped because ST_Load is still "1". The
                ' text is converted to a number here, so a non-numeric size raises an error.
                NumericUpDown1.Value = PicSize
            End If
            If InStr(InData, "CONTROL") > 0 Then
                SwitchOption = Trim(Mid(InData, InStr(InData, "=") + 1))   'スイッチオプションの状態セット
            End If

            If InStr(InData, "TIMOR") > 0 Then
                TimorSW = Trim(Mid(InData, InStr(InData, "=") + 1))   'TIMOR_SW
                If TimorSW = "" Then TimorSW = "1"
            End If
            ' This test runs after every line read, not only after the TIMOR line. It acts only
            ' once TimorSW has been read as "0", and an empty TIMOR value is taken as "1", which
            ' keeps the clocks shown.
            If TimorSW = "0" Then
                Timer1.Stop()
                JST_TXT.Visible = False
                JST.Visible = False
                GMT_TXT.Visible = False
                GMT.Visible = False
                USA_TXT.Visible = False
                USA.Visible = False
            End If
        Loop
        objStrRD.Close()


        'コムポート　接続
        Try
            If SerialPort1.IsOpen Then
                MessageBox.Show("エラー(ポートはオープン済みです。)")
                Exit Sub
            End If
            SerialPort1.PortName = "COM" & PortNo
            ' Only the text before the first comma is used as the baud rate, so "9600,N,8,1" gives
            ' 9600; the parity, data and stop parts are not applied. A value with no comma gives
            ' Mid a negative length, and the Catch then reports it as a port open error.
            SerialPort1.BaudRate = CInt(Mid(PortDt, 1, InStr(PortDt, ",") - 1))
            SerialPort1.Open()
            Button4.Text = "接続中"

        Catch ex As Exception
            MessageBox.Show(ex.Message, "コムポートオープンエラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Button4.Text = "切断中"
        End Try

        ' "000" in Label1 means no reading has arrived yet; ControlOPT redraws the target line
        ' only after it changes.
        Label1.Text = "000"
        Label5.Text = "000"
        Label3.Text = "ﾎﾟｰﾄ = " & SerialPort1.IsOpen

        TextBox1.Text = PortNo
        TextBox2.Text = PortDt
        TextBox3.Text = Offset


        ' Setting Checked raises SW_Option_CheckedChanged, which runs ControlOPT; its save is
        ' suppressed by ST_Load.
        If SwitchOption = "1" Then
            SW_Option.Checked = True
        Else
            SW_Option.Checked = False
        End If

        If TimorSW = "0" Then
            TimeOnOff.Checked = False
        Else
            TimeOnOff.Checked = True
        End If

        ' BMP_Select, NumericUpDown1_ValueChanged and ControlOPT lay out and draw the window.
        ' NumericUpDown1_ValueChanged is called directly because assigning Value raises no event
        ' when the value is unchanged.
        BMP_Select(PicNo)

        NumericUpDown1_ValueChanged()
        ControlOPT()

        ' Cleared only after every control is set, so only changes made from here on are saved.
        ST_Load = ""

    End Sub

    ''' <summary>
    ''' Changing the option lays the window out again and saves the new state.
    ''' </summary>
    Private Sub SW_Option_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SW_Option.CheckedChanged
        On Error Resume Next
        ControlOPT()
        KanTouroku_Click()
    End Sub


    ''' <summary>
    ''' Sizes the form and tab control from the picture box, whose size NumericUpDown1_ValueChanged
    ''' has already set. With the option on, GroupBox4 is shown and gets a shorter layout for sizes
    ''' above 4; at size 3 (320 px) this gives a form height of 601 and a GroupBox4 height of 81.
    ''' The target line is drawn after Refresh because lines drawn through CreateGraphics are wiped
    ''' by the repaint.
    ''' </summary>
    Private Sub ControlOPT()
        On Error Resume Next
        If SW_Option.Checked Then
            GroupBox4.Visible = True
            If CDbl(PicSize) > 4 Then
                Me.Height = PictureBox1.Height + 260
                TabControl1.Height = PictureBox1.Height + 161
                GroupBox4.Height = 50
            Else
                Me.Height = PictureBox1.Height + 281
                TabControl1.Height = PictureBox1.Height + 192
                GroupBox4.Height = 81
            End If
        Else
            Me.Height = PictureBox1.Height + 190
            GroupBox4.Visible = False
            TabControl1.Height = PictureBox1.Height + 106
        End If

        TabControl1.Width = PictureBox1.Width + 19
        Me.Width = PictureBox1.Width + 45

        If Label1.Text <> "000" Then
            PictureBox1.Refresh()
            MAP2()
        End If

    End Sub

    ''' <summary>
    ''' Sends the text of TextBox4 unchanged as a raw command; WriteLine adds the port's NewLine
    ''' string after the vbCrLf appended here.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        On Error Resume Next

        If Not (SerialPort1.IsOpen) Then
            Label3.Text = "ﾎﾟｰﾄ = " & SerialPort1.IsOpen
            Button4.Text = "切断中"
            Exit Sub
        End If

        SerialPort1.WriteLine(TextBox4.Text & vbCrLf)


    End Sub

    ''' <summary>
    ''' Runs on a serial worker thread, not the UI thread, so every control update goes to the form
    ''' through Me.Invoke. Only readings of "AZ=" followed by three digits, six characters each, are
    ''' used; other text is dropped from the front of the buffer.
    ''' </summary>
    Private Sub SerialPort1_DataReceived(ByVal sender As Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) Handles SerialPort1.DataReceived
        Dim AZ_Deg As Double = 0

        If Not (SerialPort1.IsOpen) Then
            Label3.Text = "ﾎﾟｰﾄ = " & SerialPort1.IsOpen
            Exit Sub
        End If
        ' Text left after the last whole reading is kept in BeemTXT for the next chunk.
        Do While (SerialPort1.BytesToRead > 0 Or Len(BeemTXT) > 5)

            If SerialPort1.BytesToRead > 0 Then BeemTXT = BeemTXT & SerialPort1.ReadExisting()

            '先頭が「A」のデータの時は、「AZ=」(Y軸が回転方向)の時のデータのみ取り込む
            If Mid(BeemTXT, 1, 1) = "A" Then
                ' The three characters after "AZ=" are checked with IsAllDigit. When "A" leads but
                ' no reading matches, one character is dropped only if more than five are
                ' buffered, so a short piece starting with "A" is kept for the next event.
                If Mid(BeemTXT, 1, 3) = "AZ=" And IsAllDigit(Mid(BeemTXT, 4, 3)) And Len(BeemTXT) > 5 Then

                    '手動で表示角度を変更している時は実行させない
                    If changeTB = "1" Or changeDT <> Trim(Mid(BeemTXT, 4, 3)) Then

                        '角度データを「度」に変換
                        AZ_Deg = Val(Mid(BeemTXT, 4, 3))
                        ' The two steps leave 0 to 359 unchanged and lower larger three-digit
                        ' values by 360. For example, 123 becomes 303 and then 123; 200 becomes
                        ' 20, then -160, and wraps to 200; 400 becomes 220 and then 40.
                        If AZ_Deg < 180 Then
                            AZ_Deg = AZ_Deg + 180
                        Else
                            AZ_Deg = AZ_Deg - 180
                        End If
                        AZ_Deg = AZ_Deg - 180
                        If AZ_Deg < 0 Then
                            AZ_Deg = AZ_Deg + 360
                        End If

                        P_Henkan = CStr(AZ_Deg)

                        ' changeDT keeps the raw digits, not the converted bearing, so the repeat
                        ' test above compares controller text.
                        changeDT = Mid(Trim(BeemTXT), 4, 3)

                        ' The six characters of the reading are removed; what follows stays in the
                        ' buffer for the next pass.
                        BeemTXT = Mid(BeemTXT, 7)

                        '基板（ロータリー）を回転し、ｸﾞﾗﾌｨｯｸを更新
                        Me.Invoke(New MethodInvoker(AddressOf Lbl_ref))
                        Me.Invoke(New MethodInvoker(AddressOf Gr_Refresh))
                        Me.Invoke(New Action(Of Object)(AddressOf AZ_Change), AZ_Deg)
                        changeTB = "0"
                    Else
                        ' An unchanged reading is skipped, and what follows it is examined.
                        BeemTXT = Mid(BeemTXT, 7)
                    End If

                Else
                    If Len(BeemTXT) > 5 Then
                        '他コマンドの返事
                        BeemTXT = Mid(BeemTXT, 2)
                    End If
                End If
            Else
                ' Text that does not start with "A" is dropped one character at a time until an
                ' "A" leads the buffer.
                BeemTXT = Mid(BeemTXT, 2)
            End If

        Loop
    End Sub

    ''' <summary>
    ''' Repaints the picture box with only its image, wiping any lines drawn earlier.
    ''' </summary>
    Private Sub Gr_Refresh()
        PictureBox1.Refresh()
    End Sub

    Private Sub Lbl_ref()
        On Error Resume Next
        Label1.Text = changeDT
    End Sub

    ''' <summary>
    ''' Redraws the target line, and the offset line when the offset is positive, then marks the
    ''' centre with a pink dot and draws the current bearing in blue to three quarters of the
    ''' half-width. At size 3 the box is 320 px, so the centre is 160,160 and the blue line is 120
    ''' px long. The untyped parameter hides the field of the same name.
    ''' </summary>
    Private Sub AZ_Change(ByVal P_Henkan)
        On Error Resume Next


        Dim startx, starty As Single
        Dim objWork As Graphics
        Dim objPen As Pen
        Dim xPos, yPos As Single
        Dim Keido_x, Keido_y, Keido_Deg As Single

        objWork = PictureBox1.CreateGraphics
        objPen = New Pen(Color.Blue, 4)


        With PictureBox1.ClientRectangle
            startx = .Width / 2
        End With
        With PictureBox1.ClientRectangle
            starty = .Height / 2
        End With

        MAP2()
        If CInt(TextBox3.Text) > 0 Then MAP3()
        objWork.FillEllipse(Brushes.Pink, startx - 7, starty - 7, 14, 14)

        Keido_Deg = P_Henkan
        xPos = startx * 0.75
        yPos = xPos
        ' The end point lies at radius xPos from the centre. The vertical centre is taken from
        ' startx, which equals starty because NumericUpDown1_ValueChanged always makes the box
        ' square. Above 90 the angle term uses 450 minus the bearing, which is 90 minus it plus
        ' 360, so the term stays non-negative for bearings up to 450.
        Keido_x = xPos * Math.Cos(0.017477222222222224 * (90 - Keido_Deg)) + startx
        Keido_y = -1 * yPos * Math.Sin(0.017477222222222224 * (90 - Keido_Deg)) + startx
        If Keido_Deg > 90 Then
            Keido_x = xPos * Math.Cos(0.017477222222222224 * (450 - Keido_Deg)) + startx
            Keido_y = -1 * yPos * Math.Sin(0.017477222222222224 * (450 - Keido_Deg)) + startx
        End If

        objWork.DrawLine(objPen, startx, starty, Keido_x, Keido_y)
        objPen.Dispose()
        objWork.Dispose()

        ' Replaces the raw digits that Lbl_ref put in Label1 with the converted bearing.
        Label1.Text = P_Henkan


    End Sub

    ''' <summary>
    ''' Draws the target bearing held in Label5 as a light green line reaching 0.85 of the
    ''' half-width, longer than the blue bearing line; at size 3 it is 136 px long. It uses the same
    ''' centre and angle terms as AZ_Change.
    ''' </summary>
    Private Sub MAP2()
        On Error Resume Next


        Dim startx, starty As Single
        Dim objWork As Graphics
        Dim objPen As Pen
        Dim xPos, yPos As Single
        Dim Keido_x, Keido_y, Keido_Deg As Single

        objWork = PictureBox1.CreateGraphics
        objPen = New Pen(Color.LightGreen, 3)


        With PictureBox1.ClientRectangle
            startx = .Width / 2
        End With
        With PictureBox1.ClientRectangle
            starty = .Height / 2
        End With

        Keido_Deg = Label5.Text

        xPos = startx * 0.85
        yPos = xPos
        Keido_x = xPos * Math.Cos(0.017477222222222224 * (90 - Keido_Deg)) + startx
        Keido_y = -1 * yPos * Math.Sin(0.017477222222222224 * (90 - Keido_Deg)) + startx
        If Keido_Deg > 90 Then
            Keido_x = xPos * Math.Cos(0.017477222222222224 * (450 - Keido_Deg)) + startx
            Keido_y = -1 * yPos * Math.Sin(0.017477222222222224 * (450 - Keido_Deg)) + startx
        End If

        objWork.DrawLine(objPen, startx, starty, Keido_x, Keido_y)
        objPen.Dispose()
        objWork.Dispose()

    End Sub

    ''' <summary>
    ''' Draws the target minus the offset in TextBox3 as an orange line as long as the target line;
    ''' a target of 100 with an offset of 10 is drawn at 90. Callers draw it only when the offset is
    ''' above 0.
    ''' </summary>
    Private Sub MAP3()
        On Error Resume Next


        Dim startx, starty As Single
        Dim objWork As Graphics
        Dim objPen As Pen
        Dim xPos, yPos As Single
        Dim Keido_x, Keido_y, Keido_Deg As Single

        objWork = PictureBox1.CreateGraphics
        objPen = New Pen(Color.Orange, 2)

        Keido_Deg = Val(Label5.Text) - Val(TextBox3.Text)

        With PictureBox1.ClientRectangle
            startx = .Width / 2
        End With
        With PictureBox1.ClientRectangle
            starty = .Height / 2
        End With

        xPos = startx * 0.85
        yPos = xPos
        Keido_x = xPos * Math.Cos(0.017477222222222224 * (90 - Keido_Deg)) + startx
        Keido_y = -1 * yPos * Math.Sin(0.017477222222222224 * (90 - Keido_Deg)) + startx
        If Keido_Deg > 90 Then
            Keido_x = xPos * Math.Cos(0.017477222222222224 * (450 - Keido_Deg)) + startx
            Keido_y = -1 * yPos * Math.Sin(0.017477222222222224 * (450 - Keido_Deg)) + startx
        End If

        objWork.DrawLine(objPen, startx, starty, Keido_x, Keido_y)
        objPen.Dispose()
        objWork.Dispose()

    End Sub

    ''' <summary>
    ''' Turns a click on the map into a target bearing, puts it in Label5, draws the target lines
    ''' and sends the bearing to the controller. The cursor position comes from GetCursorPos in
    ''' screen coordinates and is made relative to the rectangle that GetWindowRect gives for the
    ''' picture box.
    ''' </summary>
    Private Sub PictureBox1_Click() Handles PictureBox1.Click
        On Error Resume Next

        Dim X As Short, Y As Short  ' 中心座標
        Dim MyPoint As Short, MyPoint2 As Short
        Dim WK_Point As String    ' マウス座標

        Dim AZ_Deg As Double = 0
        Dim Atn_X As Double, Atn_Y As Double

        'コントロールのハンドル
        Dim hWnd As Integer
        'マウスポインタの座標
        Dim p As POINTAPI
        'フォームの左上隅の座標
        Dim WinRect As RECT



        hWnd = PictureBox1.Handle.ToInt32()

        GetCursorPos(p)
        '座標取得
        If GetWindowRect(hWnd, WinRect) Then

            'ウィンドウハンドルの取得に成功
            'フォームの左上隅の座標を原点（0, 0）としたマウスポインタの座標を取得
            WK_Point = p.Dx - WinRect.Left & "  " & p.Dy - WinRect.Top

            X = (WinRect.Right - WinRect.Left) / 2
            Y = (WinRect.Bottom - WinRect.Top) / 2


            MyPoint = Val(Mid(WK_Point, InStr(WK_Point, " ") + 1))
            MyPoint2 = Val(Mid(WK_Point, 1, InStr(WK_Point, " ") - 1))

            ' Atn_Y is the horizontal centre minus the vertical offset and Atn_X is the vertical
            ' centre minus the horizontal offset. The Atn2 result is scaled by 360/6.28 and
            ' lowered by 90 to give AZ_Deg.
            Atn_Y = X - MyPoint
            Atn_X = Y - MyPoint2

            ' x座標、y座標からアークタンジェントを求める
            AZ_Deg = Atn2(Atn_X, Atn_Y) * 360 / 6.28 - 90


            Dim GO_Deg As Short

            ' The offset is added to the clicked direction, and a result outside 0 to 359 is
            ' wrapped by 360. For example, a click at -10 with offset 0 becomes 350.
            GO_Deg = CShort(AZ_Deg) + Val(TextBox3.Text)
            If GO_Deg < 0 Then GO_Deg = GO_Deg + 360
            If GO_Deg >= 360 Then GO_Deg = GO_Deg - 360

            Label5.Text = CStr(GO_Deg)

            ' The lines are drawn without a Refresh, so earlier target lines stay on the map until
            ' the next repaint.
            MAP2()
            If CDbl(TextBox3.Text) > 0 Then MAP3()
            If SerialPort1.IsOpen Then
                Label3.Text = "ﾎﾟｰﾄ = " & SerialPort1.IsOpen
                ' The bearing is padded to three digits: 5 is sent as "M005", 45 as "M045" and 270
                ' as "M270".
                If Len(Label5.Text) = 1 Then
                    SerialPort1.WriteLine("M00" & Label5.Text & vbCrLf)
                ElseIf Len(Label5.Text) = 2 Then
                    SerialPort1.WriteLine("M0" & Label5.Text & vbCrLf)
                ElseIf Len(Label5.Text) = 3 Then
                    SerialPort1.WriteLine("M" & Label5.Text & vbCrLf)
                End If
            Else
                Label3.Text = "ﾎﾟｰﾄ = " & SerialPort1.IsOpen
                Button4.Text = "切断中"
            End If
        End If

    End Sub

    ''' <summary>
    ''' The sixth character of the chosen name is taken as the map number, so "world3.bmp" gives
    ''' "3". Loading a map repaints the box, so the last bearing is drawn again when one exists.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        On Error Resume Next

        PicNo = Mid(ComboBox1.Text, 6, 1)

        BMP_Select(PicNo)
        If P_Henkan <> "" Then AZ_Change(P_Henkan)
        KanTouroku_Click()

    End Sub

    ''' <summary>
    ''' Loads world1.bmp to world5.bmp by number; any other number changes only the layout. Dir and
    ''' Image.FromFile are given bare file names, so they look in the current directory, not the
    ''' startup folder used for settings. The local BeemTXT hides the receive buffer field, so this
    ''' check leaves serial data untouched.
    ''' </summary>
    Private Sub BMP_Select(ByVal PicNo As String)
        On Error Resume Next
        Dim BeemTXT As String
        Dim objOldImage As Image = PictureBox1.Image

        '地図･画像設定
        PicNo = Trim(PicNo)
        Select Case PicNo
            Case "1"
                BeemTXT = Dir("world1.bmp", vbNormal)
                If BeemTXT = "" Then
                    MessageBox.Show("「world1.bmp」画像ファイルが有りませんので変更できませんでした。")
                Else
                    PictureBox1.Image = Image.FromFile("world1.bmp")
                    ComboBox1.Text = "world1.bmp"
                End If
            Case "2"
                BeemTXT = Dir("world2.bmp", vbNormal)
                If BeemTXT = "" Then
                    MessageBox.Show("「world2.bmp」画像ファイルが有りませんので変更できませんでした。")
                Else
                    PictureBox1.Image = Image.FromFile("world2.bmp")
                    ComboBox1.Text = "world2.bmp"
                End If

            Case "3"

                BeemTXT = Dir("world3.bmp", vbNormal)
                If BeemTXT = "" Then
                    MessageBox.Show("「world3.bmp」画像ファイルが有りませんので変更できませんでした。")
                Else
                    PictureBox1.Image = Image.FromFile("world3.bmp")
                    ComboBox1.Text = "world3.bmp"
                End If

            Case "4"
                BeemTXT = Dir("world4.bmp", vbNormal)
                If BeemTXT = "" Then
                    MessageBox.Show("「world4.bmp」画像ファイルが有りませんので変更できませんでした。")
                Else
                    PictureBox1.Image = Image.FromFile("world4.bmp")
                    ComboBox1.Text = "world4.bmp"
                End If

            Case "5"
                BeemTXT = Dir("world5.bmp", vbNormal)
                If BeemTXT = "" Then
                    MessageBox.Show("「world5.bmp」画像ファイルが有りませんので変更できませんでした。")
                Else
                    PictureBox1.Image = Image.FromFile("world5.bmp")
                    ComboBox1.Text = "world5.bmp"
                End If
        End Select
        ' The map replaced above is released, with its lock on the file.
        If PictureBox1.Image IsNot objOldImage Then objOldImage.Dispose()


        ControlOPT()
        KanTouroku_Click()
    End Sub

    ''' <summary>
    ''' Maps sizes 1 to 7 to a square picture box of 260, 280, 320, 400, 530, 750 or 880 pixels and
    ''' records the size in PicSize for saving; any other value changes neither. The drawing code
    ''' uses the half-width for both centre coordinates, so the box is kept square.
    ''' </summary>
    Private Sub NumericUpDown1_ValueChanged() Handles NumericUpDown1.ValueChanged

        If NumericUpDown1.Value = 1 Then
            PictureBox1.Width = 260
            PictureBox1.Height = 260
            PicSize = "1"
        ElseIf NumericUpDown1.Value = 2 Then
            PictureBox1.Width = 280
            PictureBox1.Height = 280
            PicSize = "2"
        ElseIf NumericUpDown1.Value = 3 Then
            PictureBox1.Width = 320
            PictureBox1.Height = 320
            PicSize = "3"
        ElseIf NumericUpDown1.Value = 4 Then
            PictureBox1.Width = 400
            PictureBox1.Height = 400
            PicSize = "4"
        ElseIf NumericUpDown1.Value = 5 Then
            PictureBox1.Width = 530
            PictureBox1.Height = 530
            PicSize = "5"
        ElseIf NumericUpDown1.Value = 6 Then
            PictureBox1.Width = 750
            PictureBox1.Height = 750
            PicSize = "6"
        ElseIf NumericUpDown1.Value = 7 Then
            PictureBox1.Width = 880
            PictureBox1.Height = 880
            PicSize = "7"
        End If

        ControlOPT()
        KanTouroku_Click()
    End Sub


    ''' <summary>
    ''' Sets the target text to 184 and sends "L"; the target line is not redrawn here.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        Label5.Text = "184"

        If SerialPort1.IsOpen Then
            SerialPort1.WriteLine("L" & vbCrLf)
        Else
            Label3.Text = "ﾎﾟｰﾄ = " & SerialPort1.IsOpen
            Button4.Text = "切断中"
        End If


    End Sub

    ''' <summary>
    ''' Sends "A" and copies the current bearing into the target text.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        On Error Resume Next

        If SerialPort1.IsOpen Then
            Label3.Text = "ﾎﾟｰﾄ = " & SerialPort1.IsOpen
            SerialPort1.WriteLine("A" & vbCrLf)
        Else
            Label3.Text = "ﾎﾟｰﾄ = " & SerialPort1.IsOpen
            Button4.Text = "切断中"
        End If
        Label5.Text = Label1.Text
    End Sub


    ''' <summary>
    ''' Sets the target text to 179 and sends "R".
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        On Error Resume Next

        Label5.Text = "179"

        If SerialPort1.IsOpen Then
            SerialPort1.WriteLine("R" & vbCrLf)
        Else
            Label3.Text = "ﾎﾟｰﾄ = " & SerialPort1.IsOpen
            Button4.Text = "切断中"
        End If

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        On Error Resume Next

        ' The connection state is taken from the button text. Any text other than "接続中", including
        ' "切断中", is treated as disconnected.
        If Button4.Text = "接続中" Then
            If Not SerialPort1.IsOpen Then
                Label3.Text = "既に切断中" & "　ﾎﾟｰﾄ = " & SerialPort1.IsOpen
                Button4.Text = "切断中"
                Exit Sub
            Else
                SerialPort1.Close()
                Button4.Text = "切断中"
            End If
        Else
            If SerialPort1.IsOpen Then
                Label3.Text = "既に接続中" & "　ﾎﾟｰﾄ = " & SerialPort1.IsOpen
                Button4.Text = "接続中"
                Exit Sub
            ElseIf Not SerialPort1.IsOpen Then
                ' Reopening sets only the port name; the baud rate set in Form1_Load stays on
                ' SerialPort1, so a changed BAUDOT value takes effect only after a restart.
                SerialPort1.PortName = "COM" & PortNo
                SerialPort1.Open()
                Button4.Text = "接続中"
                ' A failed Open does not stop the method under On Error Resume Next, so this
                ' IsOpen check is what returns the button to "切断中" and puts the failure text in
                ' Label3.
                If Not SerialPort1.IsOpen Then
                    SerialPort1.Close()
                    Button4.Text = "切断中"
                    Label3.Text = "接続出来ませんでした。" & "　ﾎﾟｰﾄ = " & SerialPort1.IsOpen
                    Exit Sub
                End If
            End If
        End If

        Label3.Text = "ﾎﾟｰﾄ = " & SerialPort1.IsOpen

    End Sub

    ''' <summary>
    ''' The pink back colour marks the on state. Turning on sends "Y11" and off sends "Y10", and
    ''' SWB1 gets the same colour and text. SWA2 to SWA8 follow the same pattern, each with its own
    ''' digit.
    ''' </summary>
    Private Sub SWA1_Click() Handles SWA1.Click
        On Error Resume Next

        If SWA1.BackColor = Color.Pink Then
            SWA1.Text = "SW1"
            SWA1.BackColor = ColorTranslator.FromOle(RGB(224, 224, 224))

            SWB1.BackColor = ColorTranslator.FromOle(RGB(224, 224, 224))
            SerialPort1.WriteLine("Y10" & vbCrLf)
        Else
            SWA1.Text = "ON"
            SWA1.BackColor = Color.Pink
            SWB1.BackColor = Color.Pink
            SerialPort1.WriteLine("Y11" & vbCrLf)
        End If

        SWB1.Text = SWA1.Text

    End Sub

    Private Sub SWA2_Click() Handles SWA2.Click
        On Error Resume Next

        If SWA2.BackColor = Color.Pink Then
            SWA2.Text = "SW2"
            SWA2.BackColor = ColorTranslator.FromOle(RGB(224, 224, 224))
            SWB2.BackColor = ColorTranslator.FromOle(RGB(224, 224, 224))
            SerialPort1.WriteLine("Y20" & vbCrLf)
        Else
            SWA2.Text = "ON"
            SWA2.BackColor = Color.Pink
            SWB2.BackColor = Color.Pink
            SerialPort1.WriteLine("Y21" & vbCrLf)
        End If

        SWB2.Text = SWA2.Text


    End Sub

    Private Sub SWA3_Click() Handles SWA3.Click
        On Error Resume Next

        If SWA3.BackColor = Color.Pink Then
            SWA3.Text = "SW3"
            SWA3.BackColor = ColorTranslator.FromOle(RGB(224, 224, 224))
            SWB3.BackColor = ColorTranslator.FromOle(RGB(224, 224, 224))
            SerialPort1.WriteLine("Y30" & vbCrLf)
        Else
            SWA3.Text = "ON"
            SWA3.BackColor = Color.Pink
            SWB3.BackColor = Color.Pink
            SerialPort1.WriteLine("Y31" & vbCrLf)
        End If

        SWB3.Text = SWA3.Text


    End Sub

    Private Sub SWA4_Click() Handles SWA4.Click
        On Error Resume Next

        If SWA4.BackColor = Color.Pink Then
            SWA4.Text = "SW4"
            SWA4.BackColor = ColorTranslator.FromOle(RGB(224, 224, 224))
            SWB4.BackColor = ColorTranslator.FromOle(RGB(224, 224, 224))
            SerialPort1.WriteLine("Y40" & vbCrLf)
        Else
            SWA4.Text = "ON"
            SWA4.BackColor = Color.Pink
            SWB4.BackColor = Color.Pink
            SerialPort1.WriteLine("Y41" & vbCrLf)
        End If

        SWB4.Text = SWA4.Text


    End Sub

    Private Sub SWA5_Click() Handles SWA5.Click
        On Error Resume Next

        If SWA5.BackColor = Color.Pink Then
            SWA5.Text = "SW5"
            SWA5.BackColor = ColorTranslator.FromOle(RGB(224, 224, 224))
            SWB5.BackColor = ColorTranslator.FromOle(RGB(224, 224, 224))
            SerialPort1.WriteLine("Y50" & vbCrLf)
        Else
            SWA5.Text = "ON"
            SWA5.BackColor = Color.Pink
            SWB5.BackColor = Color.Pink
            SerialPort1.WriteLine("Y51" & vbCrLf)
        End If

        SWB5.Text = SWA5.Text


    End Sub

    Private Sub SWA6_Click() Handles SWA6.Click
        On Error Resume Next

        If SWA6.BackColor = Color.Pink Then
            SWA6.Text = "SW6"
            SWA6.BackColor = ColorTranslator.FromOle(RGB(224, 224, 224))
            SWB6.BackColor = ColorTranslator.FromOle(RGB(224, 224, 224))
            SerialPort1.WriteLine("Y60" & vbCrLf)
        Else
            SWA6.Text = "ON"
            SWA6.BackColor = Color.Pink
            SWB6.BackColor = Color.Pink
            SerialPort1.WriteLine("Y61" & vbCrLf)
        End If

        SWB6.Text = SWA6.Text

    End Sub

    Private Sub SWA7_Click() Handles SWA7.Click
        On Error Resume Next

        If SWA7.BackColor = Color.Pink Then
            SWA7.Text = "SW7"
            SWA7.BackColor = ColorTranslator.FromOle(RGB(224, 224, 224))
            SWB7.BackColor = ColorTranslator.FromOle(RGB(224, 224, 224))
            SerialPort1.WriteLine("Y70" & vbCrLf)
        Else
            SWA7.Text = "ON"
            SWA7.BackColor = Color.Pink
            SWB7.BackColor = Color.Pink
            SerialPort1.WriteLine("Y71" & vbCrLf)
        End If

        SWB7.Text = SWA7.Text

    End Sub

    Private Sub SWA8_Click() Handles SWA8.Click
        On Error Resume Next

        If SWA8.BackColor = Color.Pink Then
            SWA8.Text = "SW8"
            SWA8.BackColor = ColorTranslator.FromOle(RGB(224, 224, 224))
            SWB8.BackColor = ColorTranslator.FromOle(RGB(224, 224, 224))
            SerialPort1.WriteLine("Y80" & vbCrLf)
        Else
            SWA8.Text = "ON"
            SWA8.BackColor = Color.Pink
            SWB8.BackColor = Color.Pink
            SerialPort1.WriteLine("Y81" & vbCrLf)
        End If

        SWB8.Text = SWA8.Text

    End Sub

    ''' <summary>
    ''' Forwards to SWA1_Click so both buttons share one state, then copies the text and colour
    ''' back. SWB2 to SWB8 work the same way with their own pair.
    ''' </summary>
    Private Sub SWB1_Click() Handles SWB1.Click
        On Error Resume Next

        SWA1_Click()
        SWB1.Text = SWA1.Text
        If SWA1.Text = "ON" Then
            SWB1.BackColor = Color.Pink
        Else
            SWB1.BackColor = ColorTranslator.FromOle(RGB(224, 224, 224))
        End If
    End Sub

    Private Sub SWB2_Click() Handles SWB2.Click
        On Error Resume Next

        SWA2_Click()
        SWB2.Text = SWA2.Text
        If SWA2.Text = "ON" Then
            SWB2.BackColor = Color.Pink
        Else
            SWB2.BackColor = ColorTranslator.FromOle(RGB(224, 224, 224))
        End If
    End Sub

    Private Sub SWB3_Click() Handles SWB3.Click
        On Error Resume Next

        SWA3_Click()
        SWB3.Text = SWA3.Text
        If SWA3.Text = "ON" Then
            SWB3.BackColor = Color.Pink
        Else
            SWB3.BackColor = ColorTranslator.FromOle(RGB(224, 224, 224))
        End If
    End Sub

    Private Sub SWB4_Click() Handles SWB4.Click
        On Error Resume Next

        SWA4_Click()
        SWB4.Text = SWA4.Text
        If SWA4.Text = "ON" Then
            SWB4.BackColor = Color.Pink
        Else
            SWB4.BackColor = ColorTranslator.FromOle(RGB(224, 224, 224))
        End If
    End Sub

    Private Sub SWB5_Click() Handles SWB5.Click
        On Error Resume Next

        SWA5_Click()
        SWB5.Text = SWA5.Text
        If SWA5.Text = "ON" Then
            SWB5.BackColor = Color.Pink
        Else
            SWB5.BackColor = ColorTranslator.FromOle(RGB(224, 224, 224))
        End If
    End Sub

    Private Sub SWB6_Click() Handles SWB6.Click
        On Error Resume Next

        SWA6_Click()
        SWB6.Text = SWA6.Text
        If SWA6.Text = "ON" Then
            SWB6.BackColor = Color.Pink
        Else
            SWB6.BackColor = ColorTranslator.FromOle(RGB(224, 224, 224))
        End If
    End Sub

    Private Sub SWB7_Click() Handles SWB7.Click
        On Error Resume Next

        SWA7_Click()
        SWB7.Text = SWA7.Text
        If SWA7.Text = "ON" Then
            SWB7.BackColor = Color.Pink
        Else
            SWB7.BackColor = ColorTranslator.FromOle(RGB(224, 224, 224))
        End If
    End Sub

    Private Sub SWB8_Click() Handles SWB8.Click
        On Error Resume Next

        SWA8_Click()
        SWB8.Text = SWA8.Text
        If SWA8.Text = "ON" Then
            SWB8.BackColor = Color.Pink
        Else
            SWB8.BackColor = ColorTranslator.FromOle(RGB(224, 224, 224))
        End If
    End Sub

    ''' <summary>
    ''' Overwrites the whole settings file from the controls and fields. Empty port, line and offset
    ''' boxes are first filled with "3", "9600,N,8,1" and "0". PicSize and TimorSW come from fields
    ''' kept by their handlers, and the map number is the sixth character of ComboBox1's text.
    ''' </summary>
    Private Sub KanTouroku_Click() Handles KanTouroku.Click
        On Error Resume Next
        Dim objStrWR As System.IO.StreamWriter

        ' Setting the controls during Form1_Load fires change events. This guard keeps those
        ' events from rewriting GALTEVIO.DAT with half-loaded values.
        If ST_Load = "1" Then Exit Sub

        If Not SerialPort1.IsOpen Then
            SerialPort1.Close()
            Button4.Text = "切断中"
            Label3.Text = "ﾎﾟｰﾄ = " & SerialPort1.IsOpen
        End If

        'ファイル[GALTEVIO.DAT]削除・作成
        objStrWR = New System.IO.StreamWriter(Ful_name)

        If TextBox1.Text = "" Then
            TextBox1.Text = "3"
        End If
        PortNo = Trim(TextBox1.Text)

        If TextBox2.Text = "" Then
            TextBox2.Text = "9600,N,8,1"
        End If
        PortDt = TextBox2.Text

        If TextBox3.Text = "" Then
            TextBox3.Text = "0"
        End If
        Offset = TextBox3.Text

        PicNo = Mid(ComboBox1.Text, 6, 1)

        If SW_Option.Checked = False Then
            SwitchOption = "0"
        Else
            SwitchOption = "1"
        End If

        objStrWR.WriteLine("COMPORT = " & PortNo & vbCrLf _
                           & "BAUDOT ETC = " & PortDt & vbCrLf _
                           & "OFFSET = " & Offset & vbCrLf _
                           & "PICTURE NO = " & PicNo & vbCrLf _
                           & "PICTURE SIZE = " & PicSize & vbCrLf _
                           & "CONTROL POSITION = " & SwitchOption & vbCrLf _
                           & "TIMOR = " & TimorSW)
        objStrWR.Close()

        Label3.Text = "登録終了　 ﾎﾟｰﾄ=" & SerialPort1.IsOpen

    End Sub

    ''' <summary>
    ''' Lists the port names the system reports, such as "COM3", in ComboBox2.
    ''' </summary>
    Private Sub GetUseComNo()
        On Error Resume Next

        Dim PortName() As String
        Dim TargetCom As String

        PortName = System.IO.Ports.SerialPort.GetPortNames()

        For Each TargetCom In PortName
            ComboBox2.Items.Add(TargetCom)
        Next
    End Sub


    ''' <summary>
    ''' Mid from position 4 drops "COM", so "COM12" gives "12"; setting TextBox1 raises its
    ''' TextChanged handler, which saves.
    ''' </summary>
    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        On Error Resume Next

        TextBox1.Text = Mid(ComboBox2.Text, 4)
        PortNo = TextBox1.Text

    End Sub

    ''' <summary>
    ''' The test compares text, not numbers: an empty box sorts before "0" and is reset, while "10"
    ''' passes. Resetting the text raises this handler once more before the save.
    ''' </summary>
    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        On Error Resume Next

        If TextBox3.Text < "0" Then
            TextBox3.Text = "0"
        End If

        KanTouroku_Click()

    End Sub

    ''' <summary>
    ''' Shows or hides the three clocks and starts or stops Timer1; TimorSW is set here so that
    ''' KanTouroku_Click saves it.
    ''' </summary>
    Private Sub TimeOnOff_Changed() Handles TimeOnOff.CheckedChanged

        If TimeOnOff.Checked = False Then
            TimorSW = "0"
        Else
            TimorSW = "1"
        End If
        If TimorSW = "0" Then
            Timer1.Stop()
            JST_TXT.Visible = False
            JST.Visible = False
            GMT_TXT.Visible = False
            GMT.Visible = False
            USA_TXT.Visible = False
            USA.Visible = False
        Else
            Timer1.Start()
            JST_TXT.Visible = True
            JST.Visible = True
            GMT_TXT.Visible = True
            GMT.Visible = True
            USA_TXT.Visible = True
            USA.Visible = True
        End If

        KanTouroku_Click()
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged

        KanTouroku_Click()

    End Sub

    ''' <summary>
    ''' Writes the settings once more as the form closes.
    ''' </summary>
    Private Sub Form1_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        KanTouroku_Click()

    End Sub

    ''' <summary>
    ''' Typing a port number does not reopen the port. It only updates the button text from the real
    ''' port state and saves the number, which Button4 uses for its next connect.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

        On Error Resume Next

        If Not SerialPort1.IsOpen Then
            Button4.Text = "切断中"
        Else
            Button4.Text = "接続中"
        End If

        KanTouroku_Click()
        Label3.Text = "ﾎﾟｰﾄ = " & SerialPort1.IsOpen

    End Sub


    ''' <summary>
    ''' Passes the address in HLP_FILE to Process.Start, and any failure is ignored; Button10,
    ''' MITATIA, MELTEVAN and ELLEZO do the same with their own addresses.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button9.Click
        On Error Resume Next

        Const HLP_FILE As String = "http://rotor-author.example\manual\GALTEVIO_Manual.pdf"

        Dim p As New System.Diagnostics.Process
        p.StartInfo.FileName = HLP_FILE
        p.Start()

    End Sub

    Private Sub Button10_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button10.Click
        On Error Resume Next

        Const HLP_FILE As String = _
        "http://downloads.rotor-author.example/prg/win_exe/"

        Dim p As New System.Diagnostics.Process
        p.StartInfo.FileName = HLP_FILE
        p.Start()

    End Sub

    Private Sub MITATIA_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MITATIA.Click
        On Error Resume Next

        Const HLP_FILE As String = _
        "http://home.rotor-author.example/"

        Dim p As New System.Diagnostics.Process
        p.StartInfo.FileName = HLP_FILE
        p.Start()

    End Sub

    Private Sub MELTEVAN_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MELTEVAN.Click
        On Error Resume Next

        Const HLP_FILE As String = _
        "http://rotor-kit.example/ham/rotor.html"

        Dim p As New System.Diagnostics.Process
        p.StartInfo.FileName = HLP_FILE
        p.Start()

    End Sub

    Private Sub ELLEZO_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ELLEZO.Click
        On Error Resume Next

        Const HLP_FILE As String = _
        "http://controller-shop.example/index.html"

        Dim p As New System.Diagnostics.Process
        p.StartInfo.FileName = HLP_FILE
        p.Start()

    End Sub


    ''' <summary>
    ''' JST shows characters 9 and 10 of the short date plus the long time. GMT and USA show
    ''' characters 9 to 16 of the default text of Now moved back 9 and 14 hours, so what appears
    ''' depends on the system's date format.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim GMTR1 As String
        Dim GMTR2 As String

        'JST
        JST.Text = Mid(FormatDateTime(Now, DateFormat.ShortDate), 9, 2) & " " & FormatDateTime(Now, DateFormat.LongTime)

        GMTR1 = DateAdd(DateInterval.Hour, -9, Now)
        GMTR2 = Mid(GMTR1, 9, 8)
        GMT.Text = GMTR2

        GMTR1 = DateAdd(DateInterval.Hour, -14, Now)
        GMTR2 = Mid(GMTR1, 9, 8)
        USA.Text = GMTR2

    End Sub

    ''' <summary>
    ''' Changing tabs sets changeTB, so the next reading is drawn even when it equals the last one.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        changeTB = "1"
    End Sub
End Class
