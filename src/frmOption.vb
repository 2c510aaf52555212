Partial Public Class frmOption

	Public Sub New()
		MyBase.New()

		'この呼び出しは Windows フォーム デザイナで必要です。
		InitializeComponent()

		CheckBox1.Checked = Form1.DefInstance.CheckBox5.Checked
	End Sub

	''' <summary>
	''' The main window's CheckBox5 holds the setting that RunProcess reads.
	''' </summary>
	Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
		Form1.DefInstance.CheckBox5.Checked = CheckBox1.Checked
	End Sub

	Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
		Me.Close()
	End Sub
End Class
