<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class StartTests
	Inherits ProgramTest

	<Fact>
	Public Sub FirstStartStoresTheDateAndShowsTheMainWindow()
		' Removing the stored date makes this start count as the first.
		If GetSetting("Winsqu", "System", "Installdate", "0") <> "0" Then DeleteSetting("Winsqu", "System", "Installdate")
		' A TempPress.lzh left in the current folder must be gone after the start.
		MakeFile("TempPress.lzh")
		Start()
		Assert.Equal(2, Form.ImageList1.Images.Count)
		Assert.NotNull(Form.Icon)
		Assert.Same(Form.MainMenu1, Form.Menu)
		Assert.Equal("追加するファイルがなければ、[実行]ボタンをクリックしてください", Form.StatusBar1.Text)
		Assert.NotEqual("0", GetSetting("Winsqu", "System", "Installdate", "0"))
		Assert.Equal("h2形式(既定値)", Form.Combo1.Text)
		Assert.StartsWith("-lh5-", Form.Combo2.Text)
		Assert.False(File.Exists(Path.Combine(Folder, "TempPress.lzh")))
		Assert.True(Form.Button1.Enabled)
		Assert.Empty(Boxes.Texts)
	End Sub

	<Fact>
	Public Sub FifteenDaysWithoutTheSerialDisablesRunning()
		' A date 15 days back must end the trial. Finally removes the date so later tests start
		' fresh.
		SaveSetting("Winsqu", "System", "Installdate", CStr(Now.AddDays(-15)))
		Try
			Start()
			' Exactly one box, the expiry message, and both ways to run are disabled.
			Assert.StartsWith("試用期限が満了しました。", Assert.Single(Boxes.Texts))
			Assert.False(Form.Button1.Enabled)
			Assert.False(Form.MenuItem4.Enabled)
		Finally
			DeleteSetting("Winsqu", "System", "Installdate")
		End Try
	End Sub
End Class
