''' <summary>
''' Tests of quitting, the end-after-run option and the small dialogs. Jobs that end the process run
''' in a child started by RunChild, where Child exits with 2 if the program went on, so 0 means the
''' program ended itself. Each dialog is found in Application.OpenForms after its menu item is
''' clicked.
''' </summary>
Public Class DialogTests
	Inherits ProgramTest

	''' <summary>Runs the test program as a child process (see Child) and gives its exit code.</summary>
	Private Function RunChild(ByVal arguments As String) As Integer
		Dim info As New ProcessStartInfo("mono", """" & GetType(Child).Assembly.Location & """ " & arguments) With {.UseShellExecute = False}
		Using program = Process.Start(info)
			' Two minutes at most, so a child that never ends fails the test instead of hanging
			' it.
			Assert.True(program.WaitForExit(120000))
			Return program.ExitCode
		End Using
	End Function

	<Fact>
	Public Sub TheOptionEndsTheProgramAfterARun()
		Assert.Equal(0, RunChild("end-after-run """ & MakeFile("doc.txt") & """"))
		Assert.Contains("doc.txt", Listing(Path.Combine(Folder, "doc.lzh")))
	End Sub

	<Fact>
	Public Sub QuitEndsTheProgram()
		Assert.Equal(0, RunChild("quit"))
	End Sub

	<Fact>
	Public Sub TheVersionDialogOpensAndCloses()
		Start()
		Form.MenuItem9.PerformClick()
		Dim dialog = Application.OpenForms.OfType(Of frmVersion).Single()
		Assert.Equal(Form.Text, dialog.Label1.Text)
		dialog.Button1.PerformClick()
		Assert.True(dialog.IsDisposed)
	End Sub

	<Fact>
	Public Sub TheManualIsBesideTheProgram()
		Assert.True(File.Exists(Path.Combine(Path.GetDirectoryName(GetType(Form1).Assembly.Location), "Doc", "index.htm")))
	End Sub

	<Fact>
	Public Sub RegistrationRefusesABlankNameAndAWrongPassword()
		Start()
		Form.MenuItem10.PerformClick()
		Dim dialog = Application.OpenForms.OfType(Of Resist).Single()
		dialog.press.PerformClick()
		dialog.txbUsername.Text = "user"
		dialog.txbIN1.Text = "1234"
		dialog.press.PerformClick()
		' A blank name gives the first box, and the name "user" with the password "1234" gives the
		' second. The "0" defaults show that nothing was stored.
		Assert.Equal({"ユーザ名欄に入力してください。", "パスワードが誤っています。再度入力を行ってください。"}, Boxes.Texts)
		Assert.Equal("0", GetSetting("Winsqu", "System", "ResistSerial", "0"))
		Assert.Equal("0", GetSetting("Winsqu", "System", "ResistName", "0"))
		Assert.True(dialog.press.Enabled)
		dialog.Button2.PerformClick()
		Assert.True(dialog.IsDisposed)
	End Sub
End Class
