' A Windows Forms launcher that turns the target address in a combo box into a Remote Desktop
' (mstsc) launch, a VNC viewer launch, or an Explorer window on a UNC path. Settings and the
' address history are read from an INI file in the user's TEMP folder when the form loads and
' written back when it closes, through Gen_INIRead and Gen_INIWrite over the kernel32
' profile-string functions. The RDP path deletes a TEMP .rdp file, rebuilds it one line at a time
' through Gen_WriteRDP, then starts mstsc with that file plus switches. The VNC path writes a
' small options file and starts the viewer. Both launch paths end at a shared label that puts a
' new address at the front of the history list, and that list reaches disk only when the form
' closes.
Imports System.Text
Imports System.Text.RegularExpressions
Public Class FormRemoteStarter
    '定数定義
    Public Const VERSION = "20220409d"
    ''' <summary>
    ''' Return codes shared by Gen_Exec and Gen_WriteRDP; callers compare against SUCCESS to decide
    ''' whether to stop or to minimize the window.
    ''' </summary>
    Public Const SUCCESS = 0
    Public Const NG = 1
    'ファイル用変数
    Private RDPFile As String
    ''' <summary>
    ''' Set in Load to a fixed file in TEMP and overwritten on every VNC launch.
    ''' </summary>
    Private VNCFile As String
    ''' <summary>
    ''' Holds either the path read from the INI file or, when a viewer sits beside the executable,
    ''' that local path.
    ''' </summary>
    Private VNCPath As String
    ''' <summary>
    ''' Decides at close whether VNCPath is persisted. It is False only when Load finds
    ''' vncviewer.exe next to the running assembly.
    ''' </summary>
    Private VNCInstallType As Boolean = True 'VNC呼び出し方法。False:ポータブル　True:インストール

    '外部API定義
    Public Declare Function WritePrivateProfileStringA Lib "kernel32" ( _
	    ByVal lpApplicationName As String, ByVal lpKeyName As String,
	    ByVal lpString As String, ByVal lpFileName As String) As Integer
    ''' <summary>
    ''' The returned value is copied into the caller's preallocated lpReturnedString buffer, which
    ''' is why Gen_INIRead passes a space-filled string of nSize characters.
    ''' </summary>
    Public Declare Function GetPrivateProfileStringA Lib "kernel32" ( _
	    ByVal lpApplicationName As String, ByVal lpKeyName As String, _
	    ByVal lpDefault As String, ByVal lpReturnedString As String, _
	    ByVal nSize As Integer, ByVal lpFileName As String) As Integer

    ''' <summary>
    ''' Reads a key from the RemoteStarter section of %TEMP%\RemoteStarter.ini, returning lpDefault
    ''' when the key is absent. Errors are shown in a message box and not rethrown.
    ''' </summary>
    Public Function Gen_INIRead(ByVal lpKeyName As String, ByVal lpDefault As String) As String
        Dim iniKeyinit As String = New String(" "c, 256)
        Try
            Dim appname As String = "RemoteStarter"
            Dim nSize As Integer = 256
            ' Gen_INIWrite uses the same file name and section, so a read always sees what the
            ' last close wrote.
            Dim iniFileName As String = Environ("TEMP") + "\RemoteStarter.ini"

            GetPrivateProfileStringA(appname, lpKeyName, lpDefault, iniKeyinit, nSize, iniFileName)
        Catch ex As Exception
            MsgBox(ex.Message.ToString + vbCrLf + ex.StackTrace.ToString, MsgBoxStyle.Exclamation, System.Reflection.MethodBase.GetCurrentMethod().Name)
        End Try
        ' The API leaves a null terminator and the untouched spaces of the 256-character buffer.
        ' Removing nulls and trailing spaces turns "abc" + null + 252 spaces into "abc".
        Return RTrim(Replace(iniKeyinit.ToString, vbNullChar, ""))
    End Function

    ''' <summary>
    ''' Writes one key into the same section and file; the API's return value is not checked, and
    ''' exceptions only produce a message box.
    ''' </summary>
    Public Sub Gen_INIWrite(ByVal lpKeyName As String, ByVal lpString As String)
        Try
            Dim appname As String = "RemoteStarter"
            Dim iniFileName As String = Environ("TEMP") + "\RemoteStarter.ini"

            WritePrivateProfileStringA(appname, lpKeyName, lpString, iniFileName)
        Catch ex As Exception
            MsgBox(ex.Message.ToString + vbCrLf + ex.StackTrace.ToString, MsgBoxStyle.Exclamation, System.Reflection.MethodBase.GetCurrentMethod().Name)
            Return
        End Try
    End Sub

    ''' <summary>
    ''' Starts the program without waiting for it and disposes the Process object at once. Returns
    ''' SUCCESS, or NG after showing the exception.
    ''' </summary>
    Public Function Gen_Exec(ByVal ExecFile As String, Optional ByVal ExecArguments As String = "") As Integer
        Try
            System.Diagnostics.Process.Start(ExecFile, ExecArguments).Dispose()
            Return SUCCESS
        Catch ex As Exception
            MsgBox(ex.Message.ToString + vbCrLf + ex.StackTrace.ToString, MsgBoxStyle.Exclamation, System.Reflection.MethodBase.GetCurrentMethod().Name)
            Return NG
        End Try
    End Function
    ''' <summary>
    ''' Restores every control from the INI file. The strings are converted implicitly, so "True"
    ''' checks a box and "5" selects index 5. This relies on the same formats FormClosed writes.
    ''' </summary>
    Private Sub FormRemoteStarter_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        '設定ファイル定義
        RDPFile = Environ("TEMP") + "\RemoteStarter.rdp"
        VNCFile = Environ("TEMP") + "\RemoteStarter.vnc"
        '端末解像度表示
        LabelTermRes.Text = "端末解像度:" + Screen.PrimaryScreen.Bounds.Width.ToString + "x" + Screen.PrimaryScreen.Bounds.Height.ToString

        '設定ファイル復元
        ComboBoxTargetAddress.Text = Gen_INIRead("TargetAddress", "")
        ComboBoxResolution.SelectedIndex = Gen_INIRead("Resolution", "0")
        CheckBoxSmartSizing.Checked = Gen_INIRead("SmartSizing", "True")
        CheckBoxPrompt.Checked = Gen_INIRead("AuthPrompt", "True")
        CheckBoxAudioMode.Checked = Gen_INIRead("AudioMode", "False")
        ComboBoxConnectionType.SelectedIndex = Gen_INIRead("ConnectionType", "5")
        CheckBoxCompression.Checked = Gen_INIRead("Compression", "True")
        CheckBoxWallpaper.Checked = Gen_INIRead("Wallpaper", "False")
        CheckBoxAutoReconnection.Checked = Gen_INIRead("AutoReconnection", "True")
        CheckBoxBitmapCache.Checked = Gen_INIRead("BitmapCache", "True")
        CheckBoxCredSSP.Checked = Gen_INIRead("CredSSP", "True")
        CheckBoxPrinterRedirect.Checked = Gen_INIRead("PrinterRedirect", "False")
        ' The path read here may be replaced below when a portable viewer is found.
        VNCPath = Gen_INIRead("VNCPath", "C:\Program Files\uvnc bvba\UltraVNC\vncviewer.exe")
        LabelVNCPath.Text = VNCPath

        ' A vncviewer.exe in the assembly's own folder takes precedence over the configured path
        ' and switches to portable mode, so the local path is used but not saved.
        If IO.File.Exists(IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location) + "\vncviewer.exe") Then
            ButtonVNC.Enabled = True
            VNCInstallType = False
            VNCPath = IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location) + "\vncviewer.exe"
            LabelVNCPath.Text = VNCPath
        ElseIf IO.File.Exists(Replace(VNCPath, vbNullChar, "")) Then
            ButtonVNC.Enabled = True
            VNCInstallType = True
        End If

        CheckBoxVNCViewOnly.Checked = Gen_INIRead("VNCViewOnly", "False")
        ComboBoxVNCScale.SelectedIndex = Gen_INIRead("VNCScale", "0")
        CheckBoxVNCNormalCursor.Checked = Gen_INIRead("VNCNormalCursor", "True")
        CheckBoxVNCScaling.Checked = Gen_INIRead("VNCScaling", "False")
        TextBoxVNCScalingTop.Text = Gen_INIRead("VNCScalingTop", "1")
        TextBoxVNCScalingBottom.Text = Gen_INIRead("VNCScalingBottom", "1")
        CheckBoxVNCAutoSpeed.Checked = Gen_INIRead("VNCAutoSpeed", "False")
        CheckBoxVNCJapaneseKeyboard.Checked = Gen_INIRead("VNCJapaneseKeyboard", "True")
        CheckBoxDetailOptions.Checked = Gen_INIRead("DetailOptions", "False")
        CheckBoxMinimize.Checked = Gen_INIRead("AutoMinimize", "False")

        'バージョン
        Me.Text = Me.Text + " " + VERSION

        '履歴表示
        For i As Integer = 0 To 19
            ' Keys run History00 to History19. The first empty entry ends the loop, so entries
            ' after a gap are never loaded.
            Dim item As String = Gen_INIRead("History" + i.ToString("00"), "")
            If item = vbNullChar Or item = "" Then
                Exit For
            End If
            ' Inserting at index i keeps the order in which the entries were stored.
            ComboBoxTargetAddress.Items.Insert(i, item)
        Next

        'ウインドウセンタリング
        Me.Left = (Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2
        ' Centers the form in the primary working area; only the vertical position adds the area's
        ' top offset. Example: working height 1040, form height 430, top 40 gives (1040-430)/2+40
        ' = 345.
        Me.Top = (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2 + Screen.PrimaryScreen.WorkingArea.Top

    End Sub

    ''' <summary>
    ''' Saves every setting as text: check states become "True"/"False" and combo selections their
    ''' index, which Load converts back.
    ''' </summary>
    Private Sub FormRemoteStarter_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        Gen_INIWrite("TargetAddress", ComboBoxTargetAddress.Text)
        Gen_INIWrite("Resolution", ComboBoxResolution.SelectedIndex.ToString)
        Gen_INIWrite("SmartSizing", CheckBoxSmartSizing.Checked.ToString)
        Gen_INIWrite("AuthPrompt", CheckBoxPrompt.Checked.ToString)
        Gen_INIWrite("AudioMode", CheckBoxAudioMode.Checked.ToString)
        Gen_INIWrite("ConnectionType", ComboBoxConnectionType.SelectedIndex.ToString)
        Gen_INIWrite("Compression", CheckBoxCompression.Checked.ToString)
        Gen_INIWrite("Wallpaper", CheckBoxWallpaper.Checked.ToString)
        Gen_INIWrite("AutoReconnection", CheckBoxAutoReconnection.Checked.ToString)
        Gen_INIWrite("BitmapCache", CheckBoxBitmapCache.Checked.ToString)
        Gen_INIWrite("CredSSP", CheckBoxCredSSP.Checked.ToString)
        Gen_INIWrite("PrinterRedirect", CheckBoxPrinterRedirect.Checked.ToString)
        ' In portable mode a blank is stored instead of the local path, so the local viewer is
        ' detected again on each load rather than remembered.
        If VNCInstallType Then
            Gen_INIWrite("VNCPath", VNCPath)
        Else
            Gen_INIWrite("VNCPath", "")
        End If
        Gen_INIWrite("VNCViewOnly", CheckBoxVNCViewOnly.Checked.ToString)
        Gen_INIWrite("VNCScale", ComboBoxVNCScale.SelectedIndex.ToString)
        Gen_INIWrite("VNCNormalCursor", CheckBoxVNCNormalCursor.Checked.ToString)
        Gen_INIWrite("VNCScaling", CheckBoxVNCScaling.Checked.ToString)
        Gen_INIWrite("VNCScalingTop", TextBoxVNCScalingTop.Text)
        Gen_INIWrite("VNCScalingBottom", TextBoxVNCScalingBottom.Text)
        Gen_INIWrite("VNCAutoSpeed", CheckBoxVNCAutoSpeed.Checked.ToString)
        Gen_INIWrite("VNCJapaneseKeyboard", CheckBoxVNCJapaneseKeyboard.Checked.ToString)
        Gen_INIWrite("DetailOptions", CheckBoxDetailOptions.Checked.ToString)
        Gen_INIWrite("AutoMinimize", CheckBoxMinimize.Checked.ToString)
        '履歴保存
        Dim i As Integer = 0
        ' Items are written as History00, History01 and so on in list order. Load reads back only
        ' the first 20.
        For Each item As String In ComboBoxTargetAddress.Items
            Gen_INIWrite("History" + i.ToString("00"), item)
            i = i + 1
        Next
    End Sub
    ''' <summary>
    ''' Restores the same RDP values Load uses as defaults when keys are missing.
    ''' </summary>
    Private Sub ButtonRDPDefault_Click(sender As Object, e As EventArgs) Handles ButtonRDPDefault.Click
        CheckBoxPrompt.Checked = True
        ComboBoxResolution.SelectedIndex = 0
        CheckBoxSmartSizing.Checked = True
        ComboBoxConnectionType.SelectedIndex = 5
        CheckBoxCompression.Checked = True
        CheckBoxAudioMode.Checked = False
        CheckBoxWallpaper.Checked = False
        CheckBoxAutoReconnection.Checked = True
        CheckBoxBitmapCache.Checked = True
        CheckBoxPrinterRedirect.Checked = False
        CheckBoxCredSSP.Checked = True
    End Sub

    ''' <summary>
    ''' Restores the same VNC values Load uses as defaults when keys are missing.
    ''' </summary>
    Private Sub ButtonVNCDefault_Click(sender As Object, e As EventArgs) Handles ButtonVNCDefault.Click
        CheckBoxVNCViewOnly.Checked = False
        CheckBoxVNCJapaneseKeyboard.Checked = True
        ComboBoxVNCScale.SelectedIndex = 0
        CheckBoxVNCNormalCursor.Checked = True
        CheckBoxVNCScaling.Checked = False
        TextBoxVNCScalingBottom.Text = "1"
        TextBoxVNCScalingTop.Text = "1"
        CheckBoxVNCAutoSpeed.Checked = False
    End Sub


    ''' <summary>
    ''' Builds mstsc switches in paramstring and settings lines in the .rdp file. Any write failure
    ''' or validation message jumps to iniSave, which skips the launch but still updates the
    ''' history.
    ''' </summary>
    Private Sub ButtonRDP_Click(sender As Object, e As EventArgs) Handles ButtonRDP.Click
        Dim paramstring As String = String.Empty
        Dim intFlag As Integer = 0
        Dim temp As String
        Try
            ' Deletion must come first because Gen_WriteRDP appends; otherwise each launch would
            ' add to the previous file's lines.
            IO.File.Delete(RDPFile)
        Catch ex As Exception
            MsgBox(ex.Message.ToString + vbCrLf + ex.StackTrace.ToString, MsgBoxStyle.Exclamation, System.Reflection.MethodBase.GetCurrentMethod().Name)
            GoTo iniSave
        End Try

        'パラメータ生成
        'ターゲット設定
        paramstring = paramstring + "/v:" + Trim(ComboBoxTargetAddress.Text) + " "
        If RTrim(LTrim(ComboBoxTargetAddress.Text)) = String.Empty Then
            MsgBox("接続先を指定してください。", MsgBoxStyle.Exclamation)
            GoTo iniSave
        End If
        ' The address is placed unquoted into the argument string, so spaces, tabs and quotes are
        ' rejected to keep it a single argument.
        If Trim(ComboBoxTargetAddress.Text).IndexOfAny(New Char() {" "c, ControlChars.Tab, ControlChars.Quote}) >= 0 Then
            MsgBox("接続先に使用できない文字が含まれています。", MsgBoxStyle.Exclamation)
            GoTo iniSave
        End If
        '解像度設定
        If InStr(ComboBoxResolution.Text, "指定しない") = 0 Then
            Dim resolutionW As String = String.Empty
            Dim resolutionH As String = String.Empty
            Dim resolutionX As Integer = 0
            Dim resolutionL As Integer = 0
            resolutionX = InStr(ComboBoxResolution.Text, "x")
            resolutionL = Len(ComboBoxResolution.Text)
            resolutionW = Mid(ComboBoxResolution.Text, 1, resolutionX - 1)
            resolutionH = Mid(ComboBoxResolution.Text, resolutionX + 1, resolutionL)
            paramstring = paramstring + "/w:" + resolutionW + " /h:" + resolutionH + " "
            ' Sizes the client window 50 pixels larger than the session, plus the caption height
            ' for height. For 1280x720 with a 23-pixel caption this is 1330 by 793.
            intFlag = Gen_WriteRDP("winposstr", "0,1,0,0," + (CInt(resolutionW) + 50).ToString + "," + (CInt(resolutionH) + 50 + SystemInformation.CaptionHeight).ToString, "s")
        End If
        'プロンプト設定
        If CheckBoxPrompt.Checked Then
            paramstring = paramstring + "/prompt "
        End If
        'スマートサイジング
        If CheckBoxSmartSizing.Checked Then
            intFlag = Gen_WriteRDP("smart sizing", "1", "i")
        Else
            intFlag = Gen_WriteRDP("smart sizing", "0", "i")
        End If
        If intFlag <> SUCCESS Then
            GoTo iniSave
        End If
        'オーディオ設定
        If CheckBoxAudioMode.Checked Then
            ' Checked writes 0 (play sound locally in RDP file terms), unchecked writes 2 (no
            ' sound).
            intFlag = Gen_WriteRDP("audiomode", "0", "i")
        Else
            intFlag = Gen_WriteRDP("audiomode", "2", "i")
        End If
        If intFlag <> SUCCESS Then
            GoTo iniSave
        End If
        '接続速度設定
        Dim connectionType As Integer = ComboBoxConnectionType.SelectedIndex
        ' Combo indices 0 to 5 map to connection type values 1 to 6, so the default index 5 writes
        ' 6. Any other index, such as -1 for no selection, writes 2.
        If connectionType >= 0 And connectionType <= 5 Then
            intFlag = Gen_WriteRDP("connection type", (ComboBoxConnectionType.SelectedIndex + 1).ToString, "i")
        Else
            intFlag = Gen_WriteRDP("connection type", "2", "i")
        End If
        If intFlag <> SUCCESS Then
            GoTo iniSave
        End If
        '圧縮転送設定
        If CheckBoxCompression.Checked Then
            intFlag = Gen_WriteRDP("compression", "1", "i")
        Else
            intFlag = Gen_WriteRDP("compression", "0", "i")
        End If
        If intFlag <> SUCCESS Then
            GoTo iniSave
        End If
        '壁紙設定
        If CheckBoxWallpaper.Checked Then
            ' The setting is inverted: checking "wallpaper" writes disable wallpaper 0.
            intFlag = Gen_WriteRDP("disable wallpaper", "0", "i")
        Else
            intFlag = Gen_WriteRDP("disable wallpaper", "1", "i")
        End If
        If intFlag <> SUCCESS Then
            GoTo iniSave
        End If
        '自動再接続設定
        If CheckBoxAutoReconnection.Checked Then
            intFlag = Gen_WriteRDP("autoreconnection enabled", "1", "i")
        Else
            intFlag = Gen_WriteRDP("autoreconnection enabled", "0", "i")
        End If
        If intFlag <> SUCCESS Then
            GoTo iniSave
        End If
        'ビットマップキャッシュ
        If CheckBoxBitmapCache.Checked Then
            intFlag = Gen_WriteRDP("bitmapcachepersistenable", "1", "i")
        Else
            intFlag = Gen_WriteRDP("bitmapcachepersistenable", "0", "i")
        End If
        If intFlag <> SUCCESS Then
            GoTo iniSave
        End If
        'CredSSP有効化
        If CheckBoxCredSSP.Checked Then
            intFlag = Gen_WriteRDP("enablecredsspsupport", "1", "i")
        Else
            intFlag = Gen_WriteRDP("enablecredsspsupport", "0", "i")
        End If
        If intFlag <> SUCCESS Then
            GoTo iniSave
        End If
        'プリンタリダイレクト
        If CheckBoxPrinterRedirect.Checked Then
            intFlag = Gen_WriteRDP("redirectprinters", "1", "i")
        Else
            intFlag = Gen_WriteRDP("redirectprinters", "0", "i")
        End If
        If intFlag <> SUCCESS Then
            GoTo iniSave
        End If
        '実行
        paramstring = ControlChars.Quote + RDPFile + ControlChars.Quote + " " + paramstring
        intFlag = Gen_Exec("mstsc", paramstring)
        'ウインドウ最小化
        If (intFlag = SUCCESS) And CheckBoxMinimize.Checked Then
            Me.WindowState = FormWindowState.Minimized
        End If
        'iniファイル保存
iniSave:
        ' Adds the current text to the front of the history unless an existing item matches it
        ' exactly, case included, after nulls are removed. Blank text is never added.
        Try
            Dim bolRegist As Boolean = True
            For Each temp In ComboBoxTargetAddress.Items
                If temp.Replace(vbNullChar, "") = ComboBoxTargetAddress.Text Then
                    bolRegist = False
                End If
            Next
            If bolRegist And Trim(ComboBoxTargetAddress.Text) <> "" Then
                ComboBoxTargetAddress.Items.Insert(0, ComboBoxTargetAddress.Text)
            End If
        Catch ex As Exception
            MsgBox("履歴の追加に失敗しました。" + ex.StackTrace, MsgBoxStyle.Exclamation, System.Reflection.MethodBase.GetCurrentMethod().Name)
            Return
        End Try

    End Sub

    ''' <summary>
    ''' Writes the options file, then builds the viewer arguments by prepending each switch, so
    ''' switches added later appear earlier in the final string.
    ''' </summary>
    Private Sub ButtonVNC_Click(sender As Object, e As EventArgs) Handles ButtonVNC.Click
        Dim paramstring As String = String.Empty
        Dim temp As String

        'オプション設定ファイル生成
        Dim sw As System.IO.StreamWriter
        Try
            ' False overwrites the file each time, using Shift_JIS. A write failure is only
            ' reported, and the launch continues with whatever file exists.
            sw = New System.IO.StreamWriter(VNCFile, False, System.Text.Encoding.GetEncoding("shift_jis"))
            sw.WriteLine("[options]")
            If CheckBoxVNCJapaneseKeyboard.Checked Then
                sw.WriteLine("JapKeyboard=1")
            End If
            If CheckBoxVNCAutoSpeed.Checked Then
                sw.WriteLine("autoDetect=1")
            End If
            sw.Close()

        Catch ex As Exception
            MsgBox(ex.Message.ToString + vbCrLf + ex.StackTrace.ToString, MsgBoxStyle.Exclamation, System.Reflection.MethodBase.GetCurrentMethod().Name)
        End Try


        ' The base of the argument string, which every later switch is placed in front of.
        paramstring = "-config " + ControlChars.Quote + VNCFile + ControlChars.Quote + " " + Trim(ComboBoxTargetAddress.Text)

        'パラメータ生成
        '途中まで一緒
        If RTrim(LTrim(ComboBoxTargetAddress.Text)) = String.Empty Then
            MsgBox("接続先を指定してください。", MsgBoxStyle.Exclamation)
            GoTo iniSave
        End If
        If Trim(ComboBoxTargetAddress.Text).IndexOfAny(New Char() {" "c, ControlChars.Tab, ControlChars.Quote}) >= 0 Then
            MsgBox("接続先に使用できない文字が含まれています。", MsgBoxStyle.Exclamation)
            GoTo iniSave
        End If
        'ステータス・スポンサー表示無効
        paramstring = "-nostatus -disablesponsor " + paramstring
        '表示専用設定
        If CheckBoxVNCViewOnly.Checked Then
            paramstring = "-viewonly " + paramstring
        End If
        'サーバーのスケーリング設定
        If ComboBoxVNCScale.SelectedIndex <> 0 Then
            ' Takes the text after the first "/", so "1/2" gives 2. Without a slash InStr returns
            ' 0 and the whole text is used.
            paramstring = "-serverscale " + Mid(ComboBoxVNCScale.Text, (InStr(ComboBoxVNCScale.Text, "/") + 1)) + " " + paramstring
        End If
        'ノーマルカーソル
        If CheckBoxVNCNormalCursor.Checked Then
            paramstring = "-normalcursor " + paramstring
        End If
        'VNC側スケーリング設定
        If CheckBoxVNCScaling.Checked Then
            ' Non-digits are stripped and an empty result falls back to "1", which is also written
            ' back to the box. Top "2a" and bottom "x" give -scale 2/1.
            Dim nonDigits As Regex = New Regex("[^\d]")
            Dim scaleTop As String = nonDigits.Replace(TextBoxVNCScalingTop.Text, "")
            If Trim(scaleTop) = "" Then
                scaleTop = "1"
                TextBoxVNCScalingTop.Text = "1"
            End If
            Dim scaleBottom As String = nonDigits.Replace(TextBoxVNCScalingBottom.Text, "")
            If Trim(scaleBottom) = "" Then
                scaleBottom = "1"
                TextBoxVNCScalingBottom.Text = "1"
            End If
            paramstring = "-scale " + scaleTop + "/" + scaleBottom + " " + paramstring
        End If

        '実行
        If (Gen_Exec(VNCPath, paramstring) = SUCCESS) And CheckBoxMinimize.Checked Then
            Me.WindowState = FormWindowState.Minimized
        End If

        'iniファイル保存
iniSave:
        Try
            Dim bolRegist As Boolean = True
            For Each temp In ComboBoxTargetAddress.Items
                If temp.Replace(vbNullChar, "") = ComboBoxTargetAddress.Text Then
                    bolRegist = False
                End If
            Next
            If bolRegist And Trim(ComboBoxTargetAddress.Text) <> "" Then
                ComboBoxTargetAddress.Items.Insert(0, ComboBoxTargetAddress.Text)
            End If
        Catch ex As Exception
            MsgBox("履歴の追加に失敗しました。" + ex.StackTrace, MsgBoxStyle.Exclamation, System.Reflection.MethodBase.GetCurrentMethod().Name)
            Return
        End Try

    End Sub
    ''' <summary>
    ''' Appends one "name:type:value" line, e.g. "smart sizing:i:1", opening and closing the file on
    ''' each call. A complete file therefore depends on ButtonRDP_Click deleting it first.
    ''' </summary>
    Private Function Gen_WriteRDP(ByVal FuncName As String, ByVal FuncFlag As String, ByVal FuncType As String) As Integer
        Try
            Dim sw As New System.IO.StreamWriter(RDPFile, True, System.Text.Encoding.GetEncoding("shift_jis"))
            sw.Write(FuncName + ":" + FuncType + ":" + FuncFlag + vbCrLf)
            sw.Close()
        Catch ex As Exception
            MsgBox(ex.Message.ToString + vbCrLf + ex.StackTrace.ToString, MsgBoxStyle.Exclamation, System.Reflection.MethodBase.GetCurrentMethod().Name)
            Return NG
        End Try
        Return SUCCESS
    End Function


    Private Sub ComboBoxTargetAddress_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBoxTargetAddress.KeyPress
        ' Enter is marked handled so the combo does no default processing, then focus moves to the
        ' RDP button. Esc selects the whole address for retyping.
        If Asc(e.KeyChar) = 13 Then
            e.Handled = True
        End If
        If Asc(e.KeyChar) = 13 Then '改行
            Me.ActiveControl = ButtonRDP
        ElseIf Asc(e.KeyChar) = 27 Then 'ESCキー
            ComboBoxTargetAddress.SelectAll()
        End If
    End Sub
    ''' <summary>
    ''' Enter is marked handled here as well; Esc sends focus back to the address box.
    ''' </summary>
    Private Sub ButtonRDP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ButtonRDP.KeyPress
        If Asc(e.KeyChar) = 13 Then
            e.Handled = True
        End If
        If Asc(e.KeyChar) = 27 Then  'ESCキー
            Me.ActiveControl = ComboBoxTargetAddress
        End If
    End Sub

    Private Sub ButtonCredencial_Click(sender As Object, e As EventArgs) Handles ButtonCredencial.Click
        ' Opens the Windows stored user names and passwords dialog through rundll32.
        Gen_Exec("rundll32", "keymgr.dll,KRShowKeyMgr")
    End Sub

    ''' <summary>
    ''' Toggles between the full height showing the option panels and a compact height. It also runs
    ''' when Load sets the check box, if the stored value differs from the designer state.
    ''' </summary>
    Private Sub CheckBoxDetailOptions_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxDetailOptions.CheckedChanged
        If CheckBoxDetailOptions.Checked Then
            Me.Height = 430
        Else
            Me.Height = 90
        End If
    End Sub

    Private Sub ButtonPing_Click(sender As Object, e As EventArgs) Handles ButtonPing.Click
        ' The ping form is shown modally, so Close and Dispose run only after the user dismisses
        ' it.
        Dim frmThis As FormPingTest = New FormPingTest()
        frmThis.ShowDialog()
        frmThis.Close()
        frmThis.Dispose()

    End Sub

    ''' <summary>
    ''' Opens \\host in Explorer after the same checks as the other launchers. Unlike RDP and VNC,
    ''' this path does not add the address to the history.
    ''' </summary>
    Private Sub ButtonSMB_Click(sender As Object, e As EventArgs) Handles ButtonSMB.Click
        Dim paramstring As String = String.Empty
        'パラメータ生成
        paramstring = "\\" + Trim(ComboBoxTargetAddress.Text)

        If RTrim(LTrim(ComboBoxTargetAddress.Text)) = String.Empty Then
            MsgBox("接続先を指定してください。", MsgBoxStyle.Exclamation)
            Return
        End If
        If Trim(ComboBoxTargetAddress.Text).IndexOfAny(New Char() {" "c, ControlChars.Tab, ControlChars.Quote}) >= 0 Then
            MsgBox("接続先に使用できない文字が含まれています。", MsgBoxStyle.Exclamation)
            Return
        End If

        Gen_Exec("explorer", paramstring)

    End Sub
    ''' <summary>
    ''' Selecting all on both focus and click lets a scale value be typed over, whether the box is
    ''' reached by Tab or by mouse.
    ''' </summary>
    Private Sub TextBoxVNCScalingTop_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxVNCScalingTop.GotFocus
        TextBoxVNCScalingTop.SelectAll()
    End Sub
    Private Sub TextBoxVNCScalingBottom_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxVNCScalingBottom.GotFocus
        TextBoxVNCScalingBottom.SelectAll()
    End Sub

    Private Sub TextBoxVNCScalingTop_Click(sender As Object, e As EventArgs) Handles TextBoxVNCScalingTop.Click
        TextBoxVNCScalingTop.SelectAll()
    End Sub

    Private Sub TextBoxVNCScalingBottom_Click(sender As Object, e As EventArgs) Handles TextBoxVNCScalingBottom.Click
        TextBoxVNCScalingBottom.SelectAll()
    End Sub
End Class
