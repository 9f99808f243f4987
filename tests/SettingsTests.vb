''' <summary>Jobs 9 to 11: settings, view and clocks, each kept in GALTEVIO.DAT.</summary>
Public Class SettingsTests
    Inherits FormTest

    <Fact>
    Sub TypedSettingsAreSaved()
        Form = Start()
        ' Each field saves as its text changes; no Register click comes between the edits and the
        ' check.
        Form.TextBox1.Text = "5"
        Form.TextBox2.Text = "4800,N,8,1"
        Form.TextBox3.Text = "12"
        Assert.Equal({"5", "4800,N,8,1", "12"}, {Saved("COMPORT"), Saved("BAUDOT ETC"), Saved("OFFSET")})
    End Sub

    <Fact>
    Sub EmptiedFieldsAndANegativeOffsetFallBackToTheDefaults()
        Form = Start("COMPORT = 5", "BAUDOT ETC = 4800,N,8,1", "OFFSET = 12")
        ' Emptying a field is expected to put its default back both in the box and in
        ' GALTEVIO.DAT.
        Form.TextBox1.Text = ""
        Form.TextBox2.Text = ""
        Form.TextBox3.Text = ""
        Assert.Equal({"3", "9600,N,8,1", "0"}, {Form.TextBox1.Text, Form.TextBox2.Text, Form.TextBox3.Text})
        Assert.Equal({"3", "9600,N,8,1", "0"}, {Saved("COMPORT"), Saved("BAUDOT ETC"), Saved("OFFSET")})

        ' A negative offset falls back to 0 in the same way.
        Form.TextBox3.Text = "-5"
        Assert.Equal("0", Form.TextBox3.Text)
    End Sub

    <Fact>
    Sub APortPickedFromTheListIsTakenAndSaved()
        Form = Start()
        ' COM7 is added because the list may not hold it; only the port number goes into TextBox1
        ' and the file.
        Form.ComboBox2.Items.Add("COM7")
        Form.ComboBox2.SelectedItem = "COM7"
        Assert.Equal("7", Form.TextBox1.Text)
        Assert.Equal("7", Saved("COMPORT"))
    End Sub

    <Fact>
    Sub RegisterAndClosingSave()
        Form = Start()
        Form.TimeOnOff.Checked = False
        ' Deleting the file first means Saved can only read what the following click or close
        ' writes; with no file, Saved throws instead of reading old values.
        File.Delete(DatFile)
        Click(Form.KanTouroku)
        Assert.Equal("0", Saved("TIMOR"))

        File.Delete(DatFile)
        Form.Close()
        Assert.Equal("0", Saved("TIMOR"))
    End Sub

    <Fact>
    Sub MapChoiceLoadsTheMapAndIsSaved()
        Form = Start()
        Dim before = Form.PictureBox1.Image
        Form.ComboBox1.SelectedItem = "WORLD2.bmp"
        ' The image is compared by reference, and WORLD2.bmp is expected to be saved as picture
        ' number 2.
        Assert.NotSame(before, Form.PictureBox1.Image)
        Assert.Equal("2", Saved("PICTURE NO"))
    End Sub

    <Fact>
    Sub PictureSizeResizesPictureAndWindow()
        Form = Start()
        Form.NumericUpDown1.Value = 6
        ' Size 6 gives a 750-pixel picture and a window 45 pixels wider.
        Assert.Equal({750, 795}, {Form.PictureBox1.Width, Form.Width})
        Assert.Equal("6", Saved("PICTURE SIZE"))
    End Sub

    <Fact>
    Sub SwitchRowIsShownAndHidden()
        Form = Start()
        Form.SW_Option.Checked = True
        Assert.True(Form.GroupBox4.Visible)
        Assert.Equal("1", Saved("CONTROL POSITION"))
        Form.SW_Option.Checked = False
        Assert.False(Form.GroupBox4.Visible)
        Assert.Equal("0", Saved("CONTROL POSITION"))
    End Sub

    <Fact>
    Sub ClocksAreHiddenAndShown()
        Form = Start()
        Form.TimeOnOff.Checked = False
        Assert.False(Form.JST_TXT.Visible Or Form.JST.Visible Or Form.GMT_TXT.Visible Or Form.GMT.Visible Or Form.USA_TXT.Visible Or Form.USA.Visible)
        ' Hiding the clocks also stops Timer1.
        Assert.False(Form.Timer1.Enabled)
        Assert.Equal("0", Saved("TIMOR"))
        Form.TimeOnOff.Checked = True
        Assert.True(Form.JST_TXT.Visible And Form.JST.Visible And Form.GMT_TXT.Visible And Form.GMT.Visible And Form.USA_TXT.Visible And Form.USA.Visible)
        Assert.Equal("1", Saved("TIMOR"))
    End Sub

    <Fact>
    Sub ClocksShowTheDayAndHourInTokyoAndInUtc()
        Form = Start()
        ' UTC is read before and after the wait so that a day or hour rolling over in between
        ' still matches one of them; JST is UTC plus nine hours.
        Dim before = Date.UtcNow
        Assert.True(WaitFor(Function() Form.JST.Text <> "JST_TIME"))
        Dim after = Date.UtcNow
        ' Each clock is expected to start with a two-digit day, a space, and an unpadded hour
        ' followed by a colon.
        Dim dayAndHour = Function(time As Date) $"{time:dd} {time.Hour}:"
        Assert.True({before, after}.Any(Function(utc) Form.JST.Text.StartsWith(dayAndHour(utc.AddHours(9))) AndAlso
                                                     Form.GMT.Text.StartsWith(dayAndHour(utc))),
                    $"JST {Form.JST.Text}, GMT {Form.GMT.Text} at {after:u}")
    End Sub
End Class
