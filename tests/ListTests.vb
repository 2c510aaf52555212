''' <summary>
''' Tests of the list that dropped paths fill: its rows, their folder column and icons, removing and
''' clearing rows through menu items, and which modes enable the split controls. Rows gives the
''' items as a sequence for comparing with LINQ.
''' </summary>
Public Class ListTests
	Inherits ProgramTest

	Private Function Rows() As IEnumerable(Of ListViewItem)
		Return Form.ListView1.Items.Cast(Of ListViewItem)()
	End Function

	<Fact>
	Public Sub DropAddsARowForEachFileAndFolder()
		Start()
		Drop(MakeFile("a.txt"), Directory.CreateDirectory(Path.Combine(Folder, "sub")).FullName)
		Assert.Equal({"a.txt", "sub"}, Rows().Select(Function(row) row.Text))
		' The second column holds the parent folder with a trailing "/". A file gets image 1 and a
		' folder gets image 0.
		Assert.Equal({Folder & "/", Folder & "/"}, Rows().Select(Function(row) row.SubItems(1).Text))
		Assert.Equal({1, 0}, Rows().Select(Function(row) row.ImageIndex))
	End Sub

	<Fact>
	Public Sub RemoveTakesTheSelectedRows()
		Start()
		Drop(MakeFile("a.txt"), MakeFile("b.txt"), MakeFile("c.txt"))
		Form.ListView1.Items(0).Selected = True
		Form.ListView1.Items(2).Selected = True
		' Rows 0 and 2 are both selected, so both must go, leaving b.txt.
		Form.MenuItem11.PerformClick()
		Assert.Equal({"b.txt"}, Rows().Select(Function(row) row.Text))
	End Sub

	<Fact>
	Public Sub ClearEmptiesTheList()
		Start()
		Drop(MakeFile("a.txt"), MakeFile("b.txt"))
		Assert.Contains(Form.MenuItem13, Form.ListView1.ContextMenu.MenuItems.Cast(Of MenuItem))
		Form.MenuItem13.PerformClick()
		Assert.Empty(Rows())
	End Sub

	<Fact>
	Public Sub SplittingModesEnableTheSplitControls()
		Start()
		Dim splitControls = {Form.Label2, Form.ComboBox1, Form.CheckBox1}
		Form.RadioButton2.Checked = True
		Assert.All(splitControls, Sub(control) Assert.True(control.Enabled))
		Form.RadioButton1.Checked = True
		Assert.All(splitControls, Sub(control) Assert.False(control.Enabled))
		Form.RadioButton3.Checked = True
		Assert.All(splitControls, Sub(control) Assert.True(control.Enabled))
	End Sub
End Class
