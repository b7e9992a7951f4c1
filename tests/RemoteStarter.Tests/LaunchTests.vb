Imports System.IO

Public Class LaunchTests
    Inherits ProgramTest

    ''' <summary>
    ''' Opens the main window through ProgramTest.Start and only types the address, so each test
    ''' still chooses which launch button to click and what to tick first.
    ''' </summary>
    Private Function StartWith(address As String) As FormRemoteStarter
        Dim form = Start()
        form.ComboBoxTargetAddress.Text = address
        Return form
    End Function

    ''' <summary>
    ''' The arguments that the tests' viewer beside the program was started with, once it has
    ''' written them down.
    ''' </summary>
    Private Function ViewerArguments() As String()
        Dim args = Path.Combine(Temp, "vncviewer.args")
        ' The file comes from a separate viewer process and may appear only after the click has
        ' returned, so this polls for up to 10000 ms and fails the test if it never appears.
        Assert.True(Threading.SpinWait.SpinUntil(Function() File.Exists(args), 10000))
        Return File.ReadAllLines(args)
    End Function

    <Fact>
    Public Sub RdpWritesOneLinePerOptionAndListsTheAddressFirst()
        Dim form = StartWith("host-r")
        form.ComboBoxResolution.SelectedItem = "1920x1080"
        Assert.Empty(Click(form.ButtonRDP))
        ' With 1920x1080 selected, the window-position line expects 50 more on each side, so 1970
        ' wide and 1130 high, plus the caption height. The other options follow one per line in
        ' this fixed order, read back as shift_jis.
        Assert.Equal({"winposstr:s:0,1,0,0,1970," & (1130 + SystemInformation.CaptionHeight), "smart sizing:i:1", "audiomode:i:2",
                      "connection type:i:6", "compression:i:1", "disable wallpaper:i:1", "autoreconnection enabled:i:1",
                      "bitmapcachepersistenable:i:1", "enablecredsspsupport:i:1", "redirectprinters:i:0"},
                     ReadTemp("RemoteStarter.rdp"))
        ' A successful launch puts the address it used at the front of the history list.
        Assert.Equal("host-r", form.ComboBoxTargetAddress.Items(0))
        ' StateSet reads the state the program set, so Normal here shows that nothing minimised
        ' the window while CheckBoxMinimize was off.
        Assert.Equal(FormWindowState.Normal, StateSet(form))
    End Sub

    <Fact>
    Public Sub RdpBranches()
        Dim form = StartWith("host-r")
        form.CheckBoxAudioMode.Checked = True
        form.CheckBoxMinimize.Checked = True
        Assert.Empty(Click(form.ButtonRDP))
        Dim rdp = ReadTemp("RemoteStarter.rdp")
        ' The resolution is left as the form opened it, and then no winposstr line is expected.
        Assert.DoesNotContain(rdp, Function(line) line.StartsWith("winposstr"))
        ' Ticking CheckBoxAudioMode turns audiomode:i:2 into audiomode:i:0.
        Assert.Contains("audiomode:i:0", rdp)
        Assert.Equal(FormWindowState.Minimized, StateSet(form))

        ' A start that fails shows its error and leaves the window as it is.
        form.WindowState = FormWindowState.Normal
        Dim path = Environment.GetEnvironmentVariable("PATH")
        ' Emptying PATH is how the start is made to fail. Exactly one message box is expected, and
        ' the Finally restores PATH so that later tests in the same process still work.
        Environment.SetEnvironmentVariable("PATH", "")
        Try
            Assert.Single(Click(form.ButtonRDP))
        Finally
            Environment.SetEnvironmentVariable("PATH", path)
        End Try
        Assert.Equal(FormWindowState.Normal, StateSet(form))
    End Sub

    <Fact>
    Public Sub VncWritesItsOptionFile()
        Dim form = StartWith("host-v")
        Assert.True(form.ButtonVNC.Enabled)
        form.CheckBoxVNCAutoSpeed.Checked = True
        Assert.Empty(Click(form.ButtonVNC))
        ' JapKeyboard=1 comes from the Japanese keyboard box, which is ticked by default, and
        ' autoDetect=1 comes from the auto-speed box ticked above.
        Assert.Equal({"[options]", "JapKeyboard=1", "autoDetect=1"}, ReadTemp("RemoteStarter.vnc"))
        ' Temp's path holds a space, so this checks that the option file's full path reaches the
        ' viewer as a single argument, with the address last.
        Assert.Equal({"-normalcursor", "-nostatus", "-disablesponsor", "-config", Temp & "\RemoteStarter.vnc", "host-v"}, ViewerArguments())
        Assert.Equal("host-v", form.ComboBoxTargetAddress.Items(0))
    End Sub

    <Fact>
    Public Sub VncScalingResetsABoxWithoutDigits()
        Dim form = StartWith("host-v")
        form.CheckBoxVNCScaling.Checked = True
        form.TextBoxVNCScalingTop.Text = "x"
        form.TextBoxVNCScalingBottom.Text = "2x"
        Assert.Empty(Click(form.ButtonVNC))
        ' The top box "x" has no digit and is reset to "1". The bottom box "2x" keeps its text,
        ' yet the viewer gets -scale 1/2 ahead of its other arguments.
        Assert.Equal("1", form.TextBoxVNCScalingTop.Text)
        Assert.Equal("2x", form.TextBoxVNCScalingBottom.Text)
        Assert.Equal({"-scale", "1/2"}, ViewerArguments().Take(2))
    End Sub

    <Fact>
    Public Sub SmbAndCredentialsStartTheirPrograms()
        Dim form = StartWith("host-s")
        Assert.Empty(Click(form.ButtonSMB))
        form.CheckBoxDetailOptions.Checked = True
        ' Only checks that neither start shows a message box.
        Assert.Empty(Click(form.ButtonCredencial))
    End Sub

    <Fact>
    Public Sub BadAddressesShowTheirMessageAndStartNothing()
        Dim form = StartWith("host-h")
        Assert.Empty(Click(form.ButtonRDP))
        ' Two launches to the same address leave a single history entry, not two.
        Assert.Empty(Click(form.ButtonRDP))
        Assert.Equal({"host-h"}, form.ComboBoxTargetAddress.Items.Cast(Of String)())
        ' The option file is removed so the final check can show that no rejected click wrote a
        ' new one.
        File.Delete(Path.Combine(Temp, "RemoteStarter.rdp"))
        ' Minimise is ticked so that any launch slipping through would leave the window minimised.
        form.CheckBoxMinimize.Checked = True
        For Each button In {form.ButtonRDP, form.ButtonVNC, form.ButtonSMB}
            For Each address In {"", " "}
                form.ComboBoxTargetAddress.Text = address
                ' An empty or blank-only address gives the message asking for a destination.
                Assert.Equal({"接続先を指定してください。"}, Click(button))
            Next
            For Each address In {"a b", "a" & vbTab & "b", "a""b"}
                form.ComboBoxTargetAddress.Text = address
                ' A space, a tab or a double quote inside the address gives the message about
                ' characters that can't be used.
                Assert.Equal({"接続先に使用できない文字が含まれています。"}, Click(button))
            Next
        Next
        Assert.False(File.Exists(Path.Combine(Temp, "RemoteStarter.rdp")))
        Assert.Equal(FormWindowState.Normal, StateSet(form))
        ' Blank addresses that were rejected never enter the history.
        Assert.DoesNotContain("", form.ComboBoxTargetAddress.Items.Cast(Of String)())
    End Sub
End Class
