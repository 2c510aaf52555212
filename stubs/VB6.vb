' Stand-in for the VB6 compatibility library, which can't be had here: only VB6.GetPath,
' the folder the program runs from, without a trailing separator.
Namespace Global.Microsoft.VisualBasic.Compatibility
	Public Module VB6
		Public Function GetPath() As String
			GetPath = System.Windows.Forms.Application.StartupPath
		End Function
	End Module
End Namespace
