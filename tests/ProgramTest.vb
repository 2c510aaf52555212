Imports System.Reflection

''' <summary>
''' Each test starts the main window as the program does (the started Form1 is the default
''' instance), in a current folder of its own, with each message box closed and its text kept.
''' </summary>
Public MustInherit Class ProgramTest
	Implements IDisposable

	Protected ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
	Protected ReadOnly Boxes As New MessageBoxes
	Friend Form As Form1
	Private ReadOnly StartFolder As String = Environment.CurrentDirectory

	Protected Sub New()
		Directory.CreateDirectory(Folder)
		Environment.CurrentDirectory = Folder
	End Sub

	Protected Sub Start()
		Form = New Form1
		Form1.DefInstance = Form
		Form.Show()
	End Sub

	''' <summary>Drops the paths on the list as the desktop does.</summary>
	Protected Sub Drop(ByVal ParamArray paths() As String)
		DropOn(Form, paths)
	End Sub

	Protected Function MakeFile(ByVal name As String) As String
		Dim file = Path.Combine(Folder, name)
		Directory.CreateDirectory(Path.GetDirectoryName(file))
		System.IO.File.WriteAllLines(file, Enumerable.Range(1, 2000).Select(Function(i) "line " & i))
		Return file
	End Function

	Public Sub Dispose() Implements IDisposable.Dispose
		If Form IsNot Nothing Then Form.Dispose()
		Boxes.Dispose()
		Environment.CurrentDirectory = StartFolder
		Directory.Delete(Folder, True)
	End Sub
End Class

Friend Module Helpers
	Public Sub DropOn(ByVal form As Form1, ByVal paths() As String)
		Dim args As New DragEventArgs(New DataObject(DataFormats.FileDrop, paths), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy)
		GetType(Control).GetMethod("OnDragDrop", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form.Panel1, New Object() {args})
	End Sub

	''' <summary>lhasa's verbose listing of an archive: method and name of each member.</summary>
	Public Function Listing(ByVal archive As String) As String
		Dim info As New ProcessStartInfo("lhasa", "v """ & archive & """") With {.UseShellExecute = False, .RedirectStandardOutput = True}
		Using lhasa = Process.Start(info)
			Listing = lhasa.StandardOutput.ReadToEnd()
			lhasa.WaitForExit()
		End Using
	End Function
End Module

''' <summary>Closes each message box that mono shows on this thread and keeps its text.</summary>
Public Class MessageBoxes
	Implements IDisposable

	Public ReadOnly Texts As New List(Of String)
	Private WithEvents Watch As New Timer With {.Interval = 100, .Enabled = True}

	Private Sub Watch_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Watch.Tick
		For Each box In Application.OpenForms.Cast(Of Form).Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList()
			Texts.Add(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box))
			box.Close()
		Next
	End Sub

	Public Sub Dispose() Implements IDisposable.Dispose
		Watch.Dispose()
	End Sub
End Class
