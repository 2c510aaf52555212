Partial Public Class Resist
    Inherits System.Windows.Forms.Form

	'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub

	'Windows フォーム デザイナで必要です。
	Private components As System.ComponentModel.IContainer

	'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
	'Windows フォーム デザイナを使用して変更できます。  
	'コード エディタを使って変更しないでください。
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents press As System.Windows.Forms.Button
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents Button2 As System.Windows.Forms.Button
	Friend WithEvents txbUsername As System.Windows.Forms.TextBox
	Friend WithEvents Label9 As System.Windows.Forms.Label
	Friend WithEvents txbIN1 As System.Windows.Forms.TextBox
	Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
	Friend WithEvents txbIn2 As System.Windows.Forms.TextBox
	Friend WithEvents Label8 As System.Windows.Forms.Label
	Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
	Friend WithEvents Label5 As System.Windows.Forms.Label
	Friend WithEvents Label6 As System.Windows.Forms.Label
	Friend WithEvents txbIn3 As System.Windows.Forms.TextBox

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.txbUsername = New System.Windows.Forms.TextBox()
        Me.txbIN1 = New System.Windows.Forms.TextBox()
        Me.txbIn2 = New System.Windows.Forms.TextBox()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.press = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txbIn3 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(192, 232)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(80, 24)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "閉じる"
        '
        'txbUsername
        '
        Me.txbUsername.Location = New System.Drawing.Point(16, 32)
        Me.txbUsername.Name = "txbUsername"
        Me.txbUsername.Size = New System.Drawing.Size(144, 19)
        Me.txbUsername.TabIndex = 2
        Me.txbUsername.Text = ""
        '
        'txbIN1
        '
        Me.txbIN1.Location = New System.Drawing.Point(16, 80)
        Me.txbIN1.Name = "txbIN1"
        Me.txbIN1.Size = New System.Drawing.Size(56, 19)
        Me.txbIN1.TabIndex = 3
        Me.txbIN1.Text = ""
        '
        'txbIn2
        '
        Me.txbIn2.Location = New System.Drawing.Point(96, 80)
        Me.txbIn2.Name = "txbIn2"
        Me.txbIn2.Size = New System.Drawing.Size(56, 19)
        Me.txbIn2.TabIndex = 4
        Me.txbIn2.Text = ""
        '
        'LinkLabel1
        '
        Me.LinkLabel1.Location = New System.Drawing.Point(24, 232)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(104, 16)
        Me.LinkLabel1.TabIndex = 6
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Vector ホームページ"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 16)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "ユーザ名"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(24, 160)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(216, 32)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Vectorホームページより登録後、発行されたパスワードを入力してください。"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.AddRange(New System.Windows.Forms.Control() {Me.press, Me.Label1, Me.txbUsername, Me.Label9, Me.txbIN1, Me.Label6, Me.txbIn2, Me.Label8, Me.txbIn3})
        Me.GroupBox1.Location = New System.Drawing.Point(16, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(256, 144)
        Me.GroupBox1.TabIndex = 12
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "ユーザ登録情報"
        '
        'press
        '
        Me.press.Location = New System.Drawing.Point(160, 112)
        Me.press.Name = "press"
        Me.press.Size = New System.Drawing.Size(80, 24)
        Me.press.TabIndex = 11
        Me.press.Text = "登録"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(16, 64)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(56, 16)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "パスワード"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(80, 80)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(8, 16)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "-"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(160, 80)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(8, 16)
        Me.Label8.TabIndex = 9
        Me.Label8.Text = "-"
        '
        'txbIn3
        '
        Me.txbIn3.Location = New System.Drawing.Point(176, 80)
        Me.txbIn3.Name = "txbIn3"
        Me.txbIn3.Size = New System.Drawing.Size(56, 19)
        Me.txbIn3.TabIndex = 5
        Me.txbIn3.Text = ""
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(24, 192)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(216, 32)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "未登録時は、機能制限なしに2週間ご試用いただけます。"
        '
        'Resist
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(292, 273)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label2, Me.GroupBox1, Me.Label5, Me.LinkLabel1, Me.Button2})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Resist"
        Me.Text = "ユーザ登録"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
