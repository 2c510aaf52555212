Partial Public Class frmOption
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

	Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
	Friend WithEvents Button1 As System.Windows.Forms.Button

	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.CheckBox1 = New System.Windows.Forms.CheckBox()
		Me.Button1 = New System.Windows.Forms.Button()
		Me.SuspendLayout()
		'
		'CheckBox1
		'
		Me.CheckBox1.Location = New System.Drawing.Point(16, 16)
		Me.CheckBox1.Name = "CheckBox1"
		Me.CheckBox1.Size = New System.Drawing.Size(184, 24)
		Me.CheckBox1.TabIndex = 0
		Me.CheckBox1.Text = "処理後に終了する"
		'
		'Button1
		'
		Me.Button1.Location = New System.Drawing.Point(120, 56)
		Me.Button1.Name = "Button1"
		Me.Button1.Size = New System.Drawing.Size(80, 24)
		Me.Button1.TabIndex = 1
		Me.Button1.Text = "閉じる"
		'
		'frmOption
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
		Me.ClientSize = New System.Drawing.Size(216, 92)
		Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.CheckBox1, Me.Button1})
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmOption"
		Me.Text = "環境設定"
		Me.ResumeLayout(False)

	End Sub
End Class
