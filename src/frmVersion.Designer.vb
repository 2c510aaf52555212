Partial Public Class frmVersion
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

	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents Button1 As System.Windows.Forms.Button
	Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox

	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.Button1 = New System.Windows.Forms.Button()
		Me.PictureBox1 = New System.Windows.Forms.PictureBox()
		Me.SuspendLayout()
		'
		'Label1
		'
		Me.Label1.Location = New System.Drawing.Point(64, 16)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(216, 16)
		Me.Label1.TabIndex = 0
		Me.Label1.Text = "WinPress v1.0A"
		'
		'Label2
		'
		Me.Label2.Location = New System.Drawing.Point(64, 40)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(216, 16)
		Me.Label2.TabIndex = 1
		Me.Label2.Text = "ファイル圧縮・分割アプリケーション"
		'
		'Button1
		'
		Me.Button1.Location = New System.Drawing.Point(200, 72)
		Me.Button1.Name = "Button1"
		Me.Button1.Size = New System.Drawing.Size(80, 24)
		Me.Button1.TabIndex = 2
		Me.Button1.Text = "OK"
		'
		'PictureBox1
		'
		Me.PictureBox1.Location = New System.Drawing.Point(16, 16)
		Me.PictureBox1.Name = "PictureBox1"
		Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
		Me.PictureBox1.TabIndex = 3
		Me.PictureBox1.TabStop = False
		'
		'frmVersion
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
		Me.ClientSize = New System.Drawing.Size(296, 108)
		Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.Label2, Me.Button1, Me.PictureBox1})
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmVersion"
		Me.Text = "バージョン情報"
		Me.ResumeLayout(False)

	End Sub
End Class
