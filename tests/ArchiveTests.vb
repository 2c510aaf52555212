''' <summary>
''' Tests of the 個別 mode, run through the real main window. RunOn starts the window once per test,
''' drops the paths with Drop and presses 実行. Each result is read back with Listing (lhasa) or from
''' the texts that Boxes gathers. Between two runs, MenuItem13 empties the list so the second run
''' sees only the new items.
''' </summary>
Public Class ArchiveTests
	Inherits ProgramTest

	''' <summary>個別 mode with the items on the list, then 実行.</summary>
	Private Sub RunOn(ByVal ParamArray paths() As String)
		' Starting only when no window exists lets a test call Start first and set Combo1 or
		' Combo2, and those picks are kept for the run.
		If Form Is Nothing Then Start()
		Drop(paths)
		Form.RadioButton1.Checked = True
		Form.Button1.PerformClick()
	End Sub

	<Fact>
	Public Sub CompressingAFileMakesAnArchiveBesideIt()
		RunOn(MakeFile("doc.txt"))
		Assert.Contains("doc.txt", Listing(Path.Combine(Folder, "doc.lzh")))
		Assert.False(Directory.Exists(Path.Combine(Folder, "doc")))
		Form.MenuItem13.PerformClick()
		RunOn(MakeFile("my doc.txt"))
		Assert.Contains("my doc.txt", Listing(Path.Combine(Folder, "my doc.lzh")))
		Assert.Empty(Boxes.Texts)
	End Sub

	<Fact>
	Public Sub CompressingAFolderTakesItsTree()
		MakeFile("tree/a.txt")
		MakeFile("tree/sub/b.txt")
		RunOn(Path.Combine(Folder, "tree"))
		Dim list = Listing(Path.Combine(Folder, "tree.lzh"))
		Assert.Contains("a.txt", list)
		Assert.Contains("sub/b.txt", list)
	End Sub

	<Fact>
	Public Sub ExtractingGoesIntoANewFolderEachTime()
		RunOn(MakeFile("doc.txt"))
		Form.MenuItem13.PerformClick()
		RunOn(Path.Combine(Folder, "doc.lzh"))
		' A second 実行 without a new drop runs on the list that still holds doc.lzh. The first
		' extraction makes doc and the second makes doc_1, each holding a copy of the source.
		Form.Button1.PerformClick()
		For Each extracted In {"doc", "doc_1"}
			Assert.Equal(File.ReadAllText(Path.Combine(Folder, "doc.txt")), File.ReadAllText(Path.Combine(Folder, extracted, "doc.txt")))
		Next
	End Sub

	<Fact>
	Public Sub SeveralItemsGoIntoOneArchiveNamedAfterTheFirst()
		MakeFile("tree/sub/b.txt")
		RunOn(MakeFile("first.txt"), Path.Combine(Folder, "tree"), MakeFile("last.txt"))
		Dim list = Listing(Path.Combine(Folder, "first.lzh"))
		Assert.Contains("first.txt", list)
		Assert.Contains("tree/sub/b.txt", list)
		Assert.Contains("last.txt", list)
	End Sub

	<Fact>
	Public Sub TheChosenMethodIsUsed()
		Start()
		Form.Combo2.SelectedIndex = 0
		Form.Combo1.SelectedIndex = 1
		RunOn(MakeFile("doc.txt"))
		Assert.Contains("-lh0-", Listing(Path.Combine(Folder, "doc.lzh")))
	End Sub

	<Fact>
	Public Sub AMethodTheArchiverLacksIsReported()
		Start()
		Form.Combo2.SelectedIndex = 1
		RunOn(MakeFile("doc.txt"))
		' Exactly one box, naming doc.lzh as the failure message does, and no doc.lzh left on
		' disk.
		Assert.Contains("doc.lzh", Assert.Single(Boxes.Texts))
		Assert.False(File.Exists(Path.Combine(Folder, "doc.lzh")))
	End Sub

	<Fact>
	Public Sub TheMenuRunsAsTheButton()
		Start()
		Drop(MakeFile("doc.txt"))
		Form.RadioButton1.Checked = True
		Form.MenuItem4.PerformClick()
		Assert.Contains("doc.txt", Listing(Path.Combine(Folder, "doc.lzh")))
	End Sub
End Class
