''' <summary>
''' Tests of splitting, alone (RadioButton3) or after compressing (RadioButton2). SplitOn drops the
''' paths, picks the mode and, unless told not to, the first size, checks 説明文の作成 and presses 実行.
''' Merge then rebuilds the file by joining the parts in Merge.bat's order, so a test can compare
''' the bytes with the source or list a rebuilt archive with lhasa. Parts are expected beside the
''' source, named from its name up to the first dot, a number from 1 and ".bix".
''' </summary>
Public Class SplitTests
	Inherits ProgramTest

	Private Const MiB As Integer = 1048576

	''' <summary>A mode, 1.00MB unless no size is chosen, 説明文の作成 checked, then 実行.</summary>
	Private Sub SplitOn(ByVal mode As RadioButton, ByVal sized As Boolean, ByVal ParamArray paths() As String)
		Drop(paths)
		mode.Checked = True
		If sized Then Form.ComboBox1.SelectedIndex = 0
		Form.CheckBox1.Checked = True
		Form.Button1.PerformClick()
	End Sub

	''' <summary>Joins the parts in Merge.bat's order into the file that it names, reading its words as cmd does.</summary>
	Private Function Merge() As String
		' A word is a run of quoted stretches and non-space characters. Copy /B "note1.bix"
		' "note.txt" gives Copy, /B, "note1.bix" and "note.txt", while "a.bix"+"b.bix" stays one
		' word.
		Dim words = Regex.Matches(File.ReadAllText(Path.Combine(Folder, "Merge.bat")), "(""[^""]*""|[^ ""])+").Cast(Of Match).Select(Function(word) word.Value).ToArray()
		Assert.Equal({"Copy", "/B"}, words.Take(2))
		' words(3) is the target name. It goes in a joined subfolder so the source of the same
		' name is not overwritten.
		Dim joined = Path.Combine(Folder, "joined", words(3).Trim(""""c))
		Directory.CreateDirectory(Path.GetDirectoryName(joined))
		' words(2) is the parts joined by "+". Each part is unquoted, read from Folder and
		' appended in order.
		File.WriteAllBytes(joined, words(2).Split("+"c).SelectMany(Function(part) File.ReadAllBytes(Path.Combine(Folder, part.Trim(""""c)))).ToArray())
		Return joined
	End Function

	<Fact>
	Public Sub SplittingWritesPartsOfTheChosenSizeAndTheirJoin()
		' 5 * MiB \ 2 = 2621440 bytes, so 1.00MB parts are 1048576, 1048576 and 524288 bytes.
		Dim data(5 * MiB \ 2 - 1) As Byte
		Call New Random(1).NextBytes(data)
		File.WriteAllBytes(Path.Combine(Folder, "data.bin"), data)
		Start()
		SplitOn(Form.RadioButton3, True, Path.Combine(Folder, "data.bin"))
		Assert.Equal({MiB, MiB, MiB \ 2}, {1, 2, 3}.Select(Function(i) CInt(New FileInfo(Path.Combine(Folder, "data" & i & ".bix")).Length)))
		Dim joined = Merge()
		Assert.Equal("data.bin", Path.GetFileName(joined))
		Assert.Equal(data, File.ReadAllBytes(joined))
		Assert.Contains("・data3.bix", File.ReadAllText(Path.Combine(Folder, "説明書.txt")))
	End Sub

	<Fact>
	Public Sub ANameWithSpacesAndDotsThatIsOpenElsewhereIsSplitAndJoined()
		Dim data(3 * MiB \ 2 - 1) As Byte
		Call New Random(2).NextBytes(data)
		Dim source = Path.Combine(Folder, "my data.v1.bin")
		File.WriteAllBytes(source, data)
		Start()
		' The source stays open for reading while it is split, and it must still be read whole.
		Using reader = File.OpenRead(source)
			SplitOn(Form.RadioButton3, True, source)
		End Using
		' 1572864 bytes leave 524288 for the second part, and the part name is cut at the first
		' dot.
		Assert.Equal(MiB \ 2, New FileInfo(Path.Combine(Folder, "my data2.bix")).Length)
		Dim joined = Merge()
		Assert.Equal("my data.v1.bin", Path.GetFileName(joined))
		Assert.Equal(data, File.ReadAllBytes(joined))
	End Sub

	<Fact>
	Public Sub AFileSmallerThanAPartIsNamedAsMergeBatNamesIt()
		Start()
		SplitOn(Form.RadioButton3, True, MakeFile("note.txt"))
		Assert.Equal("Copy /B ""note1.bix"" ""note.txt""", File.ReadAllText(Path.Combine(Folder, "Merge.bat")))
		Assert.Equal(File.ReadAllText(Path.Combine(Folder, "note.txt")), File.ReadAllText(Merge()))
	End Sub

	<Fact>
	Public Sub NoSizeChosenWritesNothing()
		Start()
		SplitOn(Form.RadioButton3, False, MakeFile("note.txt"))
		Assert.Equal({"ERROR"}, Boxes.Texts)
		Assert.Equal({Path.Combine(Folder, "note.txt")}, Directory.GetFileSystemEntries(Folder))
	End Sub

	<Fact>
	Public Sub CompressingAndSplittingAFolder()
		MakeFile("tree/a.txt")
		Start()
		SplitOn(Form.RadioButton2, True, Path.Combine(Folder, "tree"))
		Assert.Contains("a.txt", Listing(Merge()))
		Assert.Contains("LZH形式", File.ReadAllText(Path.Combine(Folder, "説明書.txt")))
		Assert.False(File.Exists(Path.Combine(Folder, "TempPress.lzh")))
		Assert.Empty(Boxes.Texts)
	End Sub

	<Fact>
	Public Sub CompressingAndSplittingAnArchiveKeepsItWhole()
		Start()
		SplitOn(Form.RadioButton1, False, MakeFile("doc.txt"))
		Form.MenuItem13.PerformClick()
		SplitOn(Form.RadioButton2, True, Path.Combine(Folder, "doc.lzh"))
		Assert.Contains("doc.lzh", Listing(Merge()))
		Assert.False(Directory.Exists(Path.Combine(Folder, "doc")))
		Assert.Empty(Boxes.Texts)
	End Sub

	<Fact>
	Public Sub CompressingAndSplittingSeveralItems()
		MakeFile("tree/a.txt")
		Start()
		SplitOn(Form.RadioButton2, True, MakeFile("first.txt"), Path.Combine(Folder, "tree"))
		Dim joined = Merge()
		Assert.Equal("first.lzh", Path.GetFileName(joined))
		Dim list = Listing(joined)
		Assert.Contains("first.txt", list)
		Assert.Contains("tree/a.txt", list)
		Assert.False(File.Exists(Path.Combine(Folder, "TempPress.lzh")))
	End Sub
End Class
