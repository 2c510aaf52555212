''' <summary>
''' The test program's own start, run as a child process for the jobs that end the program:
''' "quit" chooses 終了; "end-after-run FILE" checks 環境設定's box and compresses FILE.
''' Exit code 2 means the program went on.
''' </summary>
Friend Module Child
	Public Function Main(ByVal args() As String) As Integer
		Dim form As New Form1
		Form1.DefInstance = form
		AddHandler form.Shown, Sub()
			If args(0) = "quit" Then
				form.MenuItem2.PerformClick()
			Else
				form.MenuItem6.PerformClick()
				Dim options = Application.OpenForms.OfType(Of frmOption).Single()
				options.CheckBox1.Checked = True
				options.Button1.PerformClick()
				DropOn(form, {args(1)})
				form.RadioButton1.Checked = True
				form.Button1.PerformClick()
			End If
			Environment.Exit(2)
		End Sub
		Application.Run(form)
		Return 2
	End Function
End Module
