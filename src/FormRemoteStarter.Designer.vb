<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormRemoteStarter
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormRemoteStarter))
        Me.ButtonRDP = New System.Windows.Forms.Button()
        Me.CheckBoxCredSSP = New System.Windows.Forms.CheckBox()
        Me.ComboBoxTargetAddress = New System.Windows.Forms.ComboBox()
        Me.CheckBoxMinimize = New System.Windows.Forms.CheckBox()
        Me.ButtonVNC = New System.Windows.Forms.Button()
        Me.CheckBoxDetailOptions = New System.Windows.Forms.CheckBox()
        Me.ButtonPing = New System.Windows.Forms.Button()
        Me.ButtonSMB = New System.Windows.Forms.Button()
        Me.ButtonCredencial = New System.Windows.Forms.Button()
        Me.LabelTermRes = New System.Windows.Forms.Label()
        Me.CheckBoxPrinterRedirect = New System.Windows.Forms.CheckBox()
        Me.CheckBoxBitmapCache = New System.Windows.Forms.CheckBox()
        Me.CheckBoxAutoReconnection = New System.Windows.Forms.CheckBox()
        Me.CheckBoxWallpaper = New System.Windows.Forms.CheckBox()
        Me.CheckBoxCompression = New System.Windows.Forms.CheckBox()
        Me.ComboBoxConnectionType = New System.Windows.Forms.ComboBox()
        Me.LabelConnectionType = New System.Windows.Forms.Label()
        Me.CheckBoxAudioMode = New System.Windows.Forms.CheckBox()
        Me.CheckBoxSmartSizing = New System.Windows.Forms.CheckBox()
        Me.LabelResolution = New System.Windows.Forms.Label()
        Me.ComboBoxResolution = New System.Windows.Forms.ComboBox()
        Me.CheckBoxPrompt = New System.Windows.Forms.CheckBox()
        Me.ComboBoxVNCScale = New System.Windows.Forms.ComboBox()
        Me.LabelVNCScale = New System.Windows.Forms.Label()
        Me.CheckBoxVNCViewOnly = New System.Windows.Forms.CheckBox()
        Me.CheckBoxVNCNormalCursor = New System.Windows.Forms.CheckBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.ButtonRDPDefault = New System.Windows.Forms.Button()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.ButtonVNCDefault = New System.Windows.Forms.Button()
        Me.CheckBoxVNCAutoSpeed = New System.Windows.Forms.CheckBox()
        Me.CheckBoxVNCJapaneseKeyboard = New System.Windows.Forms.CheckBox()
        Me.LabelVNCPath = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CheckBoxVNCScaling = New System.Windows.Forms.CheckBox()
        Me.LabelScaling3 = New System.Windows.Forms.Label()
        Me.LabelScaling1 = New System.Windows.Forms.Label()
        Me.TextBoxVNCScalingBottom = New System.Windows.Forms.TextBox()
        Me.TextBoxVNCScalingTop = New System.Windows.Forms.TextBox()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButtonRDP
        '
        Me.ButtonRDP.Location = New System.Drawing.Point(156, 9)
        Me.ButtonRDP.Name = "ButtonRDP"
        Me.ButtonRDP.Size = New System.Drawing.Size(51, 28)
        Me.ButtonRDP.TabIndex = 100
        Me.ButtonRDP.Text = "RDP"
        Me.ButtonRDP.UseVisualStyleBackColor = True
        '
        'CheckBoxCredSSP
        '
        Me.CheckBoxCredSSP.AutoSize = True
        Me.CheckBoxCredSSP.Checked = True
        Me.CheckBoxCredSSP.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxCredSSP.Location = New System.Drawing.Point(17, 254)
        Me.CheckBoxCredSSP.Name = "CheckBoxCredSSP"
        Me.CheckBoxCredSSP.Size = New System.Drawing.Size(130, 16)
        Me.CheckBoxCredSSP.TabIndex = 315
        Me.CheckBoxCredSSP.Text = "CredSSPを有効にする"
        Me.CheckBoxCredSSP.UseVisualStyleBackColor = True
        '
        'ComboBoxTargetAddress
        '
        Me.ComboBoxTargetAddress.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboBoxTargetAddress.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxTargetAddress.FormattingEnabled = True
        Me.ComboBoxTargetAddress.Location = New System.Drawing.Point(13, 14)
        Me.ComboBoxTargetAddress.MaxDropDownItems = 20
        Me.ComboBoxTargetAddress.Name = "ComboBoxTargetAddress"
        Me.ComboBoxTargetAddress.Size = New System.Drawing.Size(139, 20)
        Me.ComboBoxTargetAddress.TabIndex = 1
        '
        'CheckBoxMinimize
        '
        Me.CheckBoxMinimize.AutoSize = True
        Me.CheckBoxMinimize.Checked = True
        Me.CheckBoxMinimize.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxMinimize.Location = New System.Drawing.Point(18, 374)
        Me.CheckBoxMinimize.Name = "CheckBoxMinimize"
        Me.CheckBoxMinimize.Size = New System.Drawing.Size(220, 16)
        Me.CheckBoxMinimize.TabIndex = 501
        Me.CheckBoxMinimize.Text = "接続開始時にこのウインドウを最小化する"
        Me.CheckBoxMinimize.UseVisualStyleBackColor = True
        '
        'ButtonVNC
        '
        Me.ButtonVNC.Enabled = False
        Me.ButtonVNC.Location = New System.Drawing.Point(206, 9)
        Me.ButtonVNC.Name = "ButtonVNC"
        Me.ButtonVNC.Size = New System.Drawing.Size(51, 28)
        Me.ButtonVNC.TabIndex = 101
        Me.ButtonVNC.Text = "VNC"
        Me.ButtonVNC.UseVisualStyleBackColor = True
        '
        'CheckBoxDetailOptions
        '
        Me.CheckBoxDetailOptions.AutoSize = True
        Me.CheckBoxDetailOptions.Location = New System.Drawing.Point(285, 39)
        Me.CheckBoxDetailOptions.Name = "CheckBoxDetailOptions"
        Me.CheckBoxDetailOptions.Size = New System.Drawing.Size(72, 16)
        Me.CheckBoxDetailOptions.TabIndex = 200
        Me.CheckBoxDetailOptions.Text = "詳細設定"
        Me.CheckBoxDetailOptions.UseVisualStyleBackColor = True
        '
        'ButtonPing
        '
        Me.ButtonPing.Location = New System.Drawing.Point(256, 9)
        Me.ButtonPing.Name = "ButtonPing"
        Me.ButtonPing.Size = New System.Drawing.Size(51, 28)
        Me.ButtonPing.TabIndex = 102
        Me.ButtonPing.Text = "Ping"
        Me.ButtonPing.UseVisualStyleBackColor = True
        '
        'ButtonSMB
        '
        Me.ButtonSMB.Location = New System.Drawing.Point(306, 9)
        Me.ButtonSMB.Name = "ButtonSMB"
        Me.ButtonSMB.Size = New System.Drawing.Size(51, 28)
        Me.ButtonSMB.TabIndex = 103
        Me.ButtonSMB.Text = "SMB"
        Me.ButtonSMB.UseVisualStyleBackColor = True
        '
        'ButtonCredencial
        '
        Me.ButtonCredencial.Location = New System.Drawing.Point(201, 13)
        Me.ButtonCredencial.Name = "ButtonCredencial"
        Me.ButtonCredencial.Size = New System.Drawing.Size(63, 24)
        Me.ButtonCredencial.TabIndex = 302
        Me.ButtonCredencial.Text = "資格情報"
        Me.ButtonCredencial.UseVisualStyleBackColor = True
        '
        'LabelTermRes
        '
        Me.LabelTermRes.AutoSize = True
        Me.LabelTermRes.Location = New System.Drawing.Point(190, 48)
        Me.LabelTermRes.Name = "LabelTermRes"
        Me.LabelTermRes.Size = New System.Drawing.Size(65, 12)
        Me.LabelTermRes.TabIndex = 305
        Me.LabelTermRes.Text = "端末解像度"
        '
        'CheckBoxPrinterRedirect
        '
        Me.CheckBoxPrinterRedirect.AutoSize = True
        Me.CheckBoxPrinterRedirect.Location = New System.Drawing.Point(17, 232)
        Me.CheckBoxPrinterRedirect.Name = "CheckBoxPrinterRedirect"
        Me.CheckBoxPrinterRedirect.Size = New System.Drawing.Size(216, 16)
        Me.CheckBoxPrinterRedirect.TabIndex = 314
        Me.CheckBoxPrinterRedirect.Text = "ローカルプリンタのリダイレクトを有効にする"
        Me.CheckBoxPrinterRedirect.UseVisualStyleBackColor = True
        '
        'CheckBoxBitmapCache
        '
        Me.CheckBoxBitmapCache.AutoSize = True
        Me.CheckBoxBitmapCache.Checked = True
        Me.CheckBoxBitmapCache.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxBitmapCache.Location = New System.Drawing.Point(17, 210)
        Me.CheckBoxBitmapCache.Name = "CheckBoxBitmapCache"
        Me.CheckBoxBitmapCache.Size = New System.Drawing.Size(210, 16)
        Me.CheckBoxBitmapCache.TabIndex = 313
        Me.CheckBoxBitmapCache.Text = "ビットマップキャッシュの保持を有効にする"
        Me.CheckBoxBitmapCache.UseVisualStyleBackColor = True
        '
        'CheckBoxAutoReconnection
        '
        Me.CheckBoxAutoReconnection.AutoSize = True
        Me.CheckBoxAutoReconnection.Checked = True
        Me.CheckBoxAutoReconnection.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxAutoReconnection.Location = New System.Drawing.Point(17, 188)
        Me.CheckBoxAutoReconnection.Name = "CheckBoxAutoReconnection"
        Me.CheckBoxAutoReconnection.Size = New System.Drawing.Size(145, 16)
        Me.CheckBoxAutoReconnection.TabIndex = 312
        Me.CheckBoxAutoReconnection.Text = "自動再接続を有効にする"
        Me.CheckBoxAutoReconnection.UseVisualStyleBackColor = True
        '
        'CheckBoxWallpaper
        '
        Me.CheckBoxWallpaper.AutoSize = True
        Me.CheckBoxWallpaper.Location = New System.Drawing.Point(17, 166)
        Me.CheckBoxWallpaper.Name = "CheckBoxWallpaper"
        Me.CheckBoxWallpaper.Size = New System.Drawing.Size(109, 16)
        Me.CheckBoxWallpaper.TabIndex = 311
        Me.CheckBoxWallpaper.Text = "壁紙を有効にする"
        Me.CheckBoxWallpaper.UseVisualStyleBackColor = True
        '
        'CheckBoxCompression
        '
        Me.CheckBoxCompression.AutoSize = True
        Me.CheckBoxCompression.Checked = True
        Me.CheckBoxCompression.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxCompression.Location = New System.Drawing.Point(17, 121)
        Me.CheckBoxCompression.Name = "CheckBoxCompression"
        Me.CheckBoxCompression.Size = New System.Drawing.Size(133, 16)
        Me.CheckBoxCompression.TabIndex = 309
        Me.CheckBoxCompression.Text = "圧縮転送を有効にする"
        Me.CheckBoxCompression.UseVisualStyleBackColor = True
        '
        'ComboBoxConnectionType
        '
        Me.ComboBoxConnectionType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxConnectionType.FormattingEnabled = True
        Me.ComboBoxConnectionType.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.ComboBoxConnectionType.Items.AddRange(New Object() {"モデム(56 kbps)", "低速ブロードバンド(256 kbps - 2 Mbps)", "衛星(2 Mbps - 16 Mbps 高遅延)", "高速ブロードバンド(2 Mbps - 10Mbps)", "WAN(10 Mbps 以上 高遅延)", "LAN(10Mbps 以上)"})
        Me.ComboBoxConnectionType.Location = New System.Drawing.Point(76, 95)
        Me.ComboBoxConnectionType.Name = "ComboBoxConnectionType"
        Me.ComboBoxConnectionType.Size = New System.Drawing.Size(200, 20)
        Me.ComboBoxConnectionType.TabIndex = 308
        '
        'LabelConnectionType
        '
        Me.LabelConnectionType.AutoSize = True
        Me.LabelConnectionType.Location = New System.Drawing.Point(15, 98)
        Me.LabelConnectionType.Name = "LabelConnectionType"
        Me.LabelConnectionType.Size = New System.Drawing.Size(55, 12)
        Me.LabelConnectionType.TabIndex = 307
        Me.LabelConnectionType.Text = "回線速度:"
        '
        'CheckBoxAudioMode
        '
        Me.CheckBoxAudioMode.AutoSize = True
        Me.CheckBoxAudioMode.Location = New System.Drawing.Point(17, 143)
        Me.CheckBoxAudioMode.Name = "CheckBoxAudioMode"
        Me.CheckBoxAudioMode.Size = New System.Drawing.Size(154, 16)
        Me.CheckBoxAudioMode.TabIndex = 310
        Me.CheckBoxAudioMode.Text = "オーディオ再生を有効にする"
        Me.CheckBoxAudioMode.UseVisualStyleBackColor = True
        '
        'CheckBoxSmartSizing
        '
        Me.CheckBoxSmartSizing.AutoSize = True
        Me.CheckBoxSmartSizing.Checked = True
        Me.CheckBoxSmartSizing.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxSmartSizing.Location = New System.Drawing.Point(17, 73)
        Me.CheckBoxSmartSizing.Name = "CheckBoxSmartSizing"
        Me.CheckBoxSmartSizing.Size = New System.Drawing.Size(258, 16)
        Me.CheckBoxSmartSizing.TabIndex = 306
        Me.CheckBoxSmartSizing.Text = "ウインドウに合わせて拡大縮小する(Smart Sizing)"
        Me.CheckBoxSmartSizing.UseVisualStyleBackColor = True
        '
        'LabelResolution
        '
        Me.LabelResolution.AutoSize = True
        Me.LabelResolution.Location = New System.Drawing.Point(15, 48)
        Me.LabelResolution.Name = "LabelResolution"
        Me.LabelResolution.Size = New System.Drawing.Size(67, 12)
        Me.LabelResolution.TabIndex = 303
        Me.LabelResolution.Text = "解像度指定:"
        '
        'ComboBoxResolution
        '
        Me.ComboBoxResolution.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxResolution.FormattingEnabled = True
        Me.ComboBoxResolution.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.ComboBoxResolution.ItemHeight = 12
        Me.ComboBoxResolution.Items.AddRange(New Object() {"指定しない", "800x480", "800x600", "1024x600", "1024x768", "1280x720", "1280x768", "1152x864", "1280x800", "1366x768", "1280x960", "1440x900", "1280x1024", "1400x1050", "1440x1080", "1600x1024", "1680x1050", "1600x1200", "1920x1080", "1920x1200", "2048x1152", "2048x1536", "2560x1440", "2560x1600", "2880x1800", "3200x1800", "3200x2400", "3840x2160", "4096x2160", "3840x2400", "7680x4320"})
        Me.ComboBoxResolution.Location = New System.Drawing.Point(83, 45)
        Me.ComboBoxResolution.MaxDropDownItems = 35
        Me.ComboBoxResolution.Name = "ComboBoxResolution"
        Me.ComboBoxResolution.Size = New System.Drawing.Size(103, 20)
        Me.ComboBoxResolution.TabIndex = 304
        '
        'CheckBoxPrompt
        '
        Me.CheckBoxPrompt.AutoSize = True
        Me.CheckBoxPrompt.Checked = True
        Me.CheckBoxPrompt.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxPrompt.Location = New System.Drawing.Point(17, 18)
        Me.CheckBoxPrompt.Name = "CheckBoxPrompt"
        Me.CheckBoxPrompt.Size = New System.Drawing.Size(169, 16)
        Me.CheckBoxPrompt.TabIndex = 301
        Me.CheckBoxPrompt.Text = "資格情報を強制的に入力する"
        Me.CheckBoxPrompt.UseVisualStyleBackColor = True
        '
        'ComboBoxVNCScale
        '
        Me.ComboBoxVNCScale.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxVNCScale.FormattingEnabled = True
        Me.ComboBoxVNCScale.Items.AddRange(New Object() {"指定しない", "1/2", "1/3", "1/4", "1/5", "1/6", "1/7", "1/8", "1/9", "1/10"})
        Me.ComboBoxVNCScale.Location = New System.Drawing.Point(204, 70)
        Me.ComboBoxVNCScale.Name = "ComboBoxVNCScale"
        Me.ComboBoxVNCScale.Size = New System.Drawing.Size(102, 20)
        Me.ComboBoxVNCScale.TabIndex = 405
        '
        'LabelVNCScale
        '
        Me.LabelVNCScale.AutoSize = True
        Me.LabelVNCScale.Location = New System.Drawing.Point(15, 73)
        Me.LabelVNCScale.Name = "LabelVNCScale"
        Me.LabelVNCScale.Size = New System.Drawing.Size(183, 12)
        Me.LabelVNCScale.TabIndex = 404
        Me.LabelVNCScale.Text = "画像サイズを荒くしてデータを削減する"
        '
        'CheckBoxVNCViewOnly
        '
        Me.CheckBoxVNCViewOnly.AutoSize = True
        Me.CheckBoxVNCViewOnly.Location = New System.Drawing.Point(17, 18)
        Me.CheckBoxVNCViewOnly.Name = "CheckBoxVNCViewOnly"
        Me.CheckBoxVNCViewOnly.Size = New System.Drawing.Size(139, 16)
        Me.CheckBoxVNCViewOnly.TabIndex = 401
        Me.CheckBoxVNCViewOnly.Text = "VNCを表示専用で表示"
        Me.CheckBoxVNCViewOnly.UseVisualStyleBackColor = True
        '
        'CheckBoxVNCNormalCursor
        '
        Me.CheckBoxVNCNormalCursor.AutoSize = True
        Me.CheckBoxVNCNormalCursor.Checked = True
        Me.CheckBoxVNCNormalCursor.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxVNCNormalCursor.Location = New System.Drawing.Point(17, 121)
        Me.CheckBoxVNCNormalCursor.Name = "CheckBoxVNCNormalCursor"
        Me.CheckBoxVNCNormalCursor.Size = New System.Drawing.Size(220, 16)
        Me.CheckBoxVNCNormalCursor.TabIndex = 406
        Me.CheckBoxVNCNormalCursor.Text = "マウスカーソルを一般的な矢印表示にする"
        Me.CheckBoxVNCNormalCursor.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(14, 61)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(343, 307)
        Me.TabControl1.TabIndex = 502
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.ButtonRDPDefault)
        Me.TabPage1.Controls.Add(Me.ButtonCredencial)
        Me.TabPage1.Controls.Add(Me.CheckBoxPrompt)
        Me.TabPage1.Controls.Add(Me.LabelTermRes)
        Me.TabPage1.Controls.Add(Me.CheckBoxCredSSP)
        Me.TabPage1.Controls.Add(Me.CheckBoxPrinterRedirect)
        Me.TabPage1.Controls.Add(Me.ComboBoxResolution)
        Me.TabPage1.Controls.Add(Me.CheckBoxBitmapCache)
        Me.TabPage1.Controls.Add(Me.LabelResolution)
        Me.TabPage1.Controls.Add(Me.CheckBoxAutoReconnection)
        Me.TabPage1.Controls.Add(Me.CheckBoxSmartSizing)
        Me.TabPage1.Controls.Add(Me.CheckBoxWallpaper)
        Me.TabPage1.Controls.Add(Me.CheckBoxAudioMode)
        Me.TabPage1.Controls.Add(Me.CheckBoxCompression)
        Me.TabPage1.Controls.Add(Me.LabelConnectionType)
        Me.TabPage1.Controls.Add(Me.ComboBoxConnectionType)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(335, 281)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "RDP"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'ButtonRDPDefault
        '
        Me.ButtonRDPDefault.Location = New System.Drawing.Point(254, 252)
        Me.ButtonRDPDefault.Name = "ButtonRDPDefault"
        Me.ButtonRDPDefault.Size = New System.Drawing.Size(75, 23)
        Me.ButtonRDPDefault.TabIndex = 316
        Me.ButtonRDPDefault.Text = "初期値"
        Me.ButtonRDPDefault.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.ButtonVNCDefault)
        Me.TabPage2.Controls.Add(Me.CheckBoxVNCAutoSpeed)
        Me.TabPage2.Controls.Add(Me.CheckBoxVNCJapaneseKeyboard)
        Me.TabPage2.Controls.Add(Me.LabelVNCPath)
        Me.TabPage2.Controls.Add(Me.Label1)
        Me.TabPage2.Controls.Add(Me.CheckBoxVNCScaling)
        Me.TabPage2.Controls.Add(Me.LabelScaling3)
        Me.TabPage2.Controls.Add(Me.LabelScaling1)
        Me.TabPage2.Controls.Add(Me.TextBoxVNCScalingBottom)
        Me.TabPage2.Controls.Add(Me.TextBoxVNCScalingTop)
        Me.TabPage2.Controls.Add(Me.CheckBoxVNCNormalCursor)
        Me.TabPage2.Controls.Add(Me.CheckBoxVNCViewOnly)
        Me.TabPage2.Controls.Add(Me.ComboBoxVNCScale)
        Me.TabPage2.Controls.Add(Me.LabelVNCScale)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(335, 281)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "VNC"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'ButtonVNCDefault
        '
        Me.ButtonVNCDefault.Location = New System.Drawing.Point(254, 252)
        Me.ButtonVNCDefault.Name = "ButtonVNCDefault"
        Me.ButtonVNCDefault.Size = New System.Drawing.Size(75, 23)
        Me.ButtonVNCDefault.TabIndex = 416
        Me.ButtonVNCDefault.Text = "初期値"
        Me.ButtonVNCDefault.UseVisualStyleBackColor = True
        '
        'CheckBoxVNCAutoSpeed
        '
        Me.CheckBoxVNCAutoSpeed.AutoSize = True
        Me.CheckBoxVNCAutoSpeed.Checked = True
        Me.CheckBoxVNCAutoSpeed.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxVNCAutoSpeed.Location = New System.Drawing.Point(17, 189)
        Me.CheckBoxVNCAutoSpeed.Name = "CheckBoxVNCAutoSpeed"
        Me.CheckBoxVNCAutoSpeed.Size = New System.Drawing.Size(158, 16)
        Me.CheckBoxVNCAutoSpeed.TabIndex = 415
        Me.CheckBoxVNCAutoSpeed.Text = "圧縮転送を自動で判定する"
        Me.CheckBoxVNCAutoSpeed.UseVisualStyleBackColor = True
        '
        'CheckBoxVNCJapaneseKeyboard
        '
        Me.CheckBoxVNCJapaneseKeyboard.AutoSize = True
        Me.CheckBoxVNCJapaneseKeyboard.Checked = True
        Me.CheckBoxVNCJapaneseKeyboard.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxVNCJapaneseKeyboard.Location = New System.Drawing.Point(17, 45)
        Me.CheckBoxVNCJapaneseKeyboard.Name = "CheckBoxVNCJapaneseKeyboard"
        Me.CheckBoxVNCJapaneseKeyboard.Size = New System.Drawing.Size(194, 16)
        Me.CheckBoxVNCJapaneseKeyboard.TabIndex = 402
        Me.CheckBoxVNCJapaneseKeyboard.Text = "日本語キーボード対応を有効にする"
        Me.CheckBoxVNCJapaneseKeyboard.UseVisualStyleBackColor = True
        '
        'LabelVNCPath
        '
        Me.LabelVNCPath.Location = New System.Drawing.Point(15, 232)
        Me.LabelVNCPath.Name = "LabelVNCPath"
        Me.LabelVNCPath.Size = New System.Drawing.Size(301, 36)
        Me.LabelVNCPath.TabIndex = 414
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(33, 168)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(235, 12)
        Me.Label1.TabIndex = 413
        Me.Label1.Text = "(2/1二倍 1/2で半分に拡大・縮小して表示する)"
        '
        'CheckBoxVNCScaling
        '
        Me.CheckBoxVNCScaling.AutoSize = True
        Me.CheckBoxVNCScaling.Location = New System.Drawing.Point(17, 148)
        Me.CheckBoxVNCScaling.Name = "CheckBoxVNCScaling"
        Me.CheckBoxVNCScaling.Size = New System.Drawing.Size(60, 16)
        Me.CheckBoxVNCScaling.TabIndex = 412
        Me.CheckBoxVNCScaling.Text = "拡大率"
        Me.CheckBoxVNCScaling.UseVisualStyleBackColor = True
        '
        'LabelScaling3
        '
        Me.LabelScaling3.AutoSize = True
        Me.LabelScaling3.Location = New System.Drawing.Point(33, 96)
        Me.LabelScaling3.Name = "LabelScaling3"
        Me.LabelScaling3.Size = New System.Drawing.Size(187, 12)
        Me.LabelScaling3.TabIndex = 411
        Me.LabelScaling3.Text = "(相手がUltraVNCの場合のみ使用可)"
        '
        'LabelScaling1
        '
        Me.LabelScaling1.AutoSize = True
        Me.LabelScaling1.Location = New System.Drawing.Point(111, 149)
        Me.LabelScaling1.Name = "LabelScaling1"
        Me.LabelScaling1.Size = New System.Drawing.Size(11, 12)
        Me.LabelScaling1.TabIndex = 410
        Me.LabelScaling1.Text = "/"
        '
        'TextBoxVNCScalingBottom
        '
        Me.TextBoxVNCScalingBottom.Location = New System.Drawing.Point(126, 146)
        Me.TextBoxVNCScalingBottom.Name = "TextBoxVNCScalingBottom"
        Me.TextBoxVNCScalingBottom.Size = New System.Drawing.Size(27, 19)
        Me.TextBoxVNCScalingBottom.TabIndex = 409
        Me.TextBoxVNCScalingBottom.Text = "1"
        Me.TextBoxVNCScalingBottom.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBoxVNCScalingTop
        '
        Me.TextBoxVNCScalingTop.Location = New System.Drawing.Point(78, 146)
        Me.TextBoxVNCScalingTop.Name = "TextBoxVNCScalingTop"
        Me.TextBoxVNCScalingTop.Size = New System.Drawing.Size(27, 19)
        Me.TextBoxVNCScalingTop.TabIndex = 408
        Me.TextBoxVNCScalingTop.Text = "1"
        Me.TextBoxVNCScalingTop.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'FormRemoteStarter
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(364, 61)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.ButtonSMB)
        Me.Controls.Add(Me.ButtonPing)
        Me.Controls.Add(Me.CheckBoxDetailOptions)
        Me.Controls.Add(Me.ButtonVNC)
        Me.Controls.Add(Me.CheckBoxMinimize)
        Me.Controls.Add(Me.ComboBoxTargetAddress)
        Me.Controls.Add(Me.ButtonRDP)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "FormRemoteStarter"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "RemoteStarter"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonRDP As Button
    Friend WithEvents CheckBoxCredSSP As CheckBox
    Friend WithEvents ComboBoxTargetAddress As ComboBox
    Friend WithEvents CheckBoxMinimize As CheckBox
    Friend WithEvents ButtonVNC As Button
    Friend WithEvents CheckBoxDetailOptions As CheckBox
    Friend WithEvents ButtonPing As Button
    Friend WithEvents ButtonSMB As Button
    Friend WithEvents ButtonCredencial As Button
    Friend WithEvents LabelTermRes As Label
    Friend WithEvents CheckBoxPrinterRedirect As CheckBox
    Friend WithEvents CheckBoxBitmapCache As CheckBox
    Friend WithEvents CheckBoxAutoReconnection As CheckBox
    Friend WithEvents CheckBoxWallpaper As CheckBox
    Friend WithEvents CheckBoxCompression As CheckBox
    Friend WithEvents ComboBoxConnectionType As ComboBox
    Friend WithEvents LabelConnectionType As Label
    Friend WithEvents CheckBoxAudioMode As CheckBox
    Friend WithEvents CheckBoxSmartSizing As CheckBox
    Friend WithEvents LabelResolution As Label
    Friend WithEvents ComboBoxResolution As ComboBox
    Friend WithEvents CheckBoxPrompt As CheckBox
    Friend WithEvents CheckBoxVNCViewOnly As CheckBox
    Friend WithEvents ComboBoxVNCScale As ComboBox
    Friend WithEvents LabelVNCScale As Label
    Friend WithEvents CheckBoxVNCNormalCursor As CheckBox
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents LabelScaling3 As Label
    Friend WithEvents TextBoxVNCScalingBottom As TextBox
    Friend WithEvents TextBoxVNCScalingTop As TextBox
    Friend WithEvents CheckBoxVNCScaling As CheckBox
    Friend WithEvents LabelScaling1 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents LabelVNCPath As Label
    Friend WithEvents CheckBoxVNCAutoSpeed As CheckBox
    Friend WithEvents CheckBoxVNCJapaneseKeyboard As CheckBox
    Friend WithEvents ButtonRDPDefault As Button
    Friend WithEvents ButtonVNCDefault As Button
End Class
