<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormPingTest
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormPingTest))
        Me.ButtonClose = New System.Windows.Forms.Button()
        Me.TimerPingTest = New System.Windows.Forms.Timer(Me.components)
        Me.PictureBoxPingSuccess = New System.Windows.Forms.PictureBox()
        Me.PictureBoxPingFailure = New System.Windows.Forms.PictureBox()
        Me.LabelResults = New System.Windows.Forms.Label()
        Me.LabelSuccess = New System.Windows.Forms.Label()
        Me.LabelNg = New System.Windows.Forms.Label()
        CType(Me.PictureBoxPingSuccess, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxPingFailure, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonClose
        '
        Me.ButtonClose.Location = New System.Drawing.Point(213, 40)
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.Size = New System.Drawing.Size(57, 23)
        Me.ButtonClose.TabIndex = 0
        Me.ButtonClose.Text = "終了"
        Me.ButtonClose.UseVisualStyleBackColor = True
        '
        'TimerPingTest
        '
        Me.TimerPingTest.Interval = 1000
        '
        'PictureBoxPingSuccess
        '
        Me.PictureBoxPingSuccess.Image = CType(resources.GetObject("PictureBoxPingSuccess.Image"), System.Drawing.Image)
        Me.PictureBoxPingSuccess.Location = New System.Drawing.Point(12, 27)
        Me.PictureBoxPingSuccess.Name = "PictureBoxPingSuccess"
        Me.PictureBoxPingSuccess.Size = New System.Drawing.Size(25, 25)
        Me.PictureBoxPingSuccess.TabIndex = 2
        Me.PictureBoxPingSuccess.TabStop = False
        '
        'PictureBoxPingFailure
        '
        Me.PictureBoxPingFailure.Image = CType(resources.GetObject("PictureBoxPingFailure.Image"), System.Drawing.Image)
        Me.PictureBoxPingFailure.Location = New System.Drawing.Point(12, 27)
        Me.PictureBoxPingFailure.Name = "PictureBoxPingFailure"
        Me.PictureBoxPingFailure.Size = New System.Drawing.Size(25, 25)
        Me.PictureBoxPingFailure.TabIndex = 3
        Me.PictureBoxPingFailure.TabStop = False
        '
        'LabelResults
        '
        Me.LabelResults.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LabelResults.Location = New System.Drawing.Point(34, 9)
        Me.LabelResults.Name = "LabelResults"
        Me.LabelResults.Size = New System.Drawing.Size(173, 57)
        Me.LabelResults.TabIndex = 5
        Me.LabelResults.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelSuccess
        '
        Me.LabelSuccess.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.LabelSuccess.ForeColor = System.Drawing.Color.Blue
        Me.LabelSuccess.Location = New System.Drawing.Point(229, 11)
        Me.LabelSuccess.Name = "LabelSuccess"
        Me.LabelSuccess.Size = New System.Drawing.Size(38, 12)
        Me.LabelSuccess.TabIndex = 6
        Me.LabelSuccess.Text = "0"
        Me.LabelSuccess.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelNg
        '
        Me.LabelNg.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.LabelNg.ForeColor = System.Drawing.Color.Red
        Me.LabelNg.Location = New System.Drawing.Point(229, 25)
        Me.LabelNg.Name = "LabelNg"
        Me.LabelNg.Size = New System.Drawing.Size(38, 12)
        Me.LabelNg.TabIndex = 7
        Me.LabelNg.Text = "0"
        Me.LabelNg.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'FormPingTest
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(279, 75)
        Me.ControlBox = False
        Me.Controls.Add(Me.LabelNg)
        Me.Controls.Add(Me.LabelSuccess)
        Me.Controls.Add(Me.LabelResults)
        Me.Controls.Add(Me.PictureBoxPingFailure)
        Me.Controls.Add(Me.PictureBoxPingSuccess)
        Me.Controls.Add(Me.ButtonClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormPingTest"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Ping(ICMPv4)テスト中..."
        CType(Me.PictureBoxPingSuccess, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxPingFailure, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ButtonClose As System.Windows.Forms.Button
    Friend WithEvents TimerPingTest As System.Windows.Forms.Timer
    Friend WithEvents PictureBoxPingSuccess As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxPingFailure As System.Windows.Forms.PictureBox
    Friend WithEvents LabelResults As System.Windows.Forms.Label
    Friend WithEvents LabelSuccess As System.Windows.Forms.Label
    Friend WithEvents LabelNg As System.Windows.Forms.Label
End Class
