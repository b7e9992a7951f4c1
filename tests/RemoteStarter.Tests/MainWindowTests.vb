Imports System.IO
Imports System.Reflection

Public Class MainWindowTests
    Inherits ProgramTest

    <Fact>
    Public Sub StartShowsVersionAndScreenSize()
        Dim form = Start()
        Assert.Equal("RemoteStarter 20220409d", form.Text)
        ' Shows the primary screen's width and height, e.g. 端末解像度:1920x1080 on a 1920x1080 screen.
        Assert.Equal("端末解像度:" & Screen.PrimaryScreen.Bounds.Width & "x" & Screen.PrimaryScreen.Bounds.Height, form.LabelTermRes.Text)
    End Sub

    <Fact>
    Public Sub SettingsComeBackOnTheNextStart()
        Dim form = Start()
        form.ComboBoxTargetAddress.Text = "host-a"
        ' Only host-a is launched, so only it enters the history. host-b is just typed and returns
        ' as the box's text, not as an item.
        Assert.Empty(Click(form.ButtonRDP))
        form.ComboBoxTargetAddress.Text = "host-b"
        form.ComboBoxResolution.SelectedIndex = 3
        form.CheckBoxAudioMode.Checked = True
        form.ComboBoxConnectionType.SelectedIndex = 2
        form.CheckBoxCredSSP.Checked = False
        form.ComboBoxVNCScale.SelectedIndex = 4
        form.TextBoxVNCScalingTop.Text = "3"
        form.CheckBoxVNCAutoSpeed.Checked = True
        form.CheckBoxDetailOptions.Checked = True
        form.CheckBoxMinimize.Checked = True
        ' Closing the form writes the settings to the ini file in this test's Temp folder, and the
        ' next Start reads them back from there.
        form.Close()

        form = Start()
        Assert.Equal("host-b", form.ComboBoxTargetAddress.Text)
        Assert.Equal({"host-a"}, form.ComboBoxTargetAddress.Items.Cast(Of String)())
        Assert.Equal(3, form.ComboBoxResolution.SelectedIndex)
        Assert.True(form.CheckBoxAudioMode.Checked)
        Assert.Equal(2, form.ComboBoxConnectionType.SelectedIndex)
        Assert.False(form.CheckBoxCredSSP.Checked)
        Assert.Equal(4, form.ComboBoxVNCScale.SelectedIndex)
        Assert.Equal("3", form.TextBoxVNCScalingTop.Text)
        Assert.True(form.CheckBoxVNCAutoSpeed.Checked)
        Assert.True(form.CheckBoxDetailOptions.Checked)
        Assert.True(form.CheckBoxMinimize.Checked)
    End Sub

    <Fact>
    Public Sub WithoutIniFileLoadDefaultsApply()
        ' Each test's Temp folder starts empty, so Load finds no ini file and falls back to its
        ' defaults.
        Dim form = Start()
        Assert.Equal("", form.ComboBoxTargetAddress.Text)
        Assert.Equal(0, form.ComboBoxResolution.SelectedIndex)
        ' The connection type's default is index 5, not the first entry.
        Assert.Equal(5, form.ComboBoxConnectionType.SelectedIndex)
        Assert.Equal(0, form.ComboBoxVNCScale.SelectedIndex)
        ' The designer ticks these two; Load's defaults untick them.
        Assert.False(form.CheckBoxVNCAutoSpeed.Checked)
        Assert.False(form.CheckBoxMinimize.Checked)
        Assert.False(form.CheckBoxDetailOptions.Checked)
    End Sub

    <Fact>
    Public Sub ViewerBesideProgramIsNotSavedAndOnlyTwentyHistoryEntriesAreRead()
        ' Writes History00 to History24 holding host0 to host24. Only the first twenty are read,
        ' so host20 to host24 never appear.
        WriteIni(Enumerable.Range(0, 25).Select(Function(i) "History" & i.ToString("00") & "=host" & i).ToArray())
        Dim form = Start()
        Assert.Equal(Enumerable.Range(0, 20).Select(Function(i) "host" & i), form.ComboBoxTargetAddress.Items.Cast(Of String)())
        Assert.EndsWith("vncviewer.exe", form.LabelVNCPath.Text)
        form.Close()
        ' The label shows the vncviewer.exe found beside the program, yet the saved file keeps an
        ' empty VNCPath= line, so the found path is not stored.
        Assert.Contains("VNCPath=", File.ReadAllLines(Ini))
    End Sub

    <Fact>
    Public Sub DetailOptionsResizeTheWindow()
        Dim form = Start()
        form.CheckBoxDetailOptions.Checked = True
        Assert.Equal(430, form.Height)
        form.CheckBoxDetailOptions.Checked = False
        ' Ticking the detail options makes the window 430 high, and unticking makes it 90 again.
        Assert.Equal(90, form.Height)
    End Sub

    <Fact>
    Public Sub DefaultButtonsRestoreEveryOptionOfTheirTab()
        Dim form = Start()
        For Each box In {form.CheckBoxPrompt, form.CheckBoxSmartSizing, form.CheckBoxCompression, form.CheckBoxAudioMode,
                         form.CheckBoxWallpaper, form.CheckBoxAutoReconnection, form.CheckBoxBitmapCache, form.CheckBoxPrinterRedirect,
                         form.CheckBoxCredSSP, form.CheckBoxVNCViewOnly, form.CheckBoxVNCJapaneseKeyboard, form.CheckBoxVNCNormalCursor,
                         form.CheckBoxVNCScaling, form.CheckBoxVNCAutoSpeed}
            ' Every box is flipped from its starting state, so each default button must actively
            ' set it back, whatever that default is.
            box.Checked = Not box.Checked
        Next
        form.ComboBoxResolution.SelectedIndex = 2
        form.ComboBoxConnectionType.SelectedIndex = 1
        form.ComboBoxVNCScale.SelectedIndex = 3
        form.TextBoxVNCScalingTop.Text = "4"
        form.TextBoxVNCScalingBottom.Text = "5"

        ' The RDP tab is the one shown at start, so its default button can be clicked without
        ' switching tabs.
        form.ButtonRDPDefault.PerformClick()
        ' A button on a tab that is not shown can't be clicked.
        form.TabControl1.SelectedTab = form.TabPage2
        form.ButtonVNCDefault.PerformClick()

        ' After both default buttons, these boxes are ticked and the next list is unticked.
        For Each box In {form.CheckBoxPrompt, form.CheckBoxSmartSizing, form.CheckBoxCompression, form.CheckBoxAutoReconnection,
                         form.CheckBoxBitmapCache, form.CheckBoxCredSSP, form.CheckBoxVNCJapaneseKeyboard, form.CheckBoxVNCNormalCursor}
            Assert.True(box.Checked, box.Name)
        Next
        For Each box In {form.CheckBoxAudioMode, form.CheckBoxWallpaper, form.CheckBoxPrinterRedirect, form.CheckBoxVNCViewOnly,
                         form.CheckBoxVNCScaling, form.CheckBoxVNCAutoSpeed}
            Assert.False(box.Checked, box.Name)
        Next
        Assert.Equal(0, form.ComboBoxResolution.SelectedIndex)
        Assert.Equal(5, form.ComboBoxConnectionType.SelectedIndex)
        Assert.Equal(0, form.ComboBoxVNCScale.SelectedIndex)
        ' Both scaling boxes go back to "1", a scale of 1/1.
        Assert.Equal("1", form.TextBoxVNCScalingTop.Text)
        Assert.Equal("1", form.TextBoxVNCScalingBottom.Text)
    End Sub

    <Fact>
    Public Sub EnterGoesToRdpAndEscComesBack()
        Dim form = Start()
        ' OnKeyPress is protected, so reflection calls it to feed a key press straight to a
        ' control. ChrW(13) is Enter and ChrW(27) is Esc.
        Dim press = Sub(control As Control, key As Char) GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {New KeyPressEventArgs(key)})
        press(form.ComboBoxTargetAddress, ChrW(13))
        ' Enter in the address box moves the focus to the RDP button, and Esc there brings it back
        ' to the address box.
        Assert.Same(form.ButtonRDP, form.ActiveControl)
        press(form.ButtonRDP, ChrW(27))
        Assert.Same(form.ComboBoxTargetAddress, form.ActiveControl)
    End Sub
End Class
