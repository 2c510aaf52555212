Module Module1

	' Mono has no marshalling for a Declare's VB strings, so each string goes as LPStr.
	Public Declare Function Unlha Lib "unlha32.dll" (ByVal hwnd As Integer, <MarshalAs(UnmanagedType.LPStr)> ByVal szCmdLine As String, <MarshalAs(UnmanagedType.LPStr)> ByVal szOutput As String, ByVal dwSize As Integer) As Integer
	Public Declare Function UnlhaCheckArchive Lib "unlha32.dll" (<MarshalAs(UnmanagedType.LPStr)> ByVal szFileName As String, ByVal iMode As Integer) As Integer
	' The found path comes back in lpBuffer, so it is passed ByRef.
	Public Declare Function SearchPath Lib "kernel32" Alias "SearchPathA" (<MarshalAs(UnmanagedType.LPStr)> ByVal lpPath As String, <MarshalAs(UnmanagedType.LPStr)> ByVal lpFileName As String, <MarshalAs(UnmanagedType.LPStr)> ByVal lpExtension As String, ByVal nBufferLength As Integer, <MarshalAs(UnmanagedType.LPStr)> ByRef lpBuffer As String, <MarshalAs(UnmanagedType.LPStr)> ByVal lpFilePart As String) As Integer

	' Both "\" and "/" separate the parts of a path.
	Private Function LastSeparator(ByVal PathName As String) As Integer
		LastSeparator = Math.Max(InStrRev(PathName, "\"), InStrRev(PathName, "/"))
	End Function

	''' <summary>
	''' "\" when the path does not end in a separator, else "".
	''' </summary>
	Public Function Getpbsl(ByVal PathName As String) As String
		If PathName <> "" And LastSeparator(PathName) = Len(PathName) Then
			Getpbsl = ""
		Else
			Getpbsl = "\"
		End If
	End Function

	''' <summary>
	''' Returns the folder part with its trailing separator, and sets the leaf name with and
	''' without its extension.
	''' </summary>
	Public Function GetDirectoryMemberSplit(ByVal PathName As String, ByRef BodyName As String, ByRef LeafName As String) As String
		Dim Pos As Integer
		Pos = LastSeparator(PathName)
		LeafName = Mid(PathName, Pos + 1)
		BodyName = DelExt(LeafName)
		GetDirectoryMemberSplit = Strings.Left(PathName, Pos)
	End Function

	''' <summary>
	''' Drops everything from the first dot of the last part, so a second call changes nothing.
	''' </summary>
	Public Function DelExt(ByVal PathName As String) As String
		DelExt = Strings.Left(PathName, Len(PathName) - Len(GetExt(PathName)))
	End Function

	''' <summary>
	''' The extension of the last part with its dot, as it stands in the name.
	''' </summary>
	Public Function GetExt(ByVal PathName As String) As String
		Dim Pos As Integer
		Pos = InStr(LastSeparator(PathName) + 1, PathName, ".")
		If Pos = 0 Then
			GetExt = ""
		Else
			GetExt = Mid(PathName, Pos)
		End If
	End Function

	''' <summary>
	''' Runs a compression command with the main form as owner window and reports a failure.
	''' </summary>
	Public Sub Lhacmp(ByVal tmpCommand As String, ByVal ArchiveName As String)
		Dim LhaResult As Integer
		LhaResult = Unlha(Form1.DefInstance.Handle.ToInt32, tmpCommand, "", 0)
		If LhaResult <> 0 Then
			MsgBox(ArchiveName & " の圧縮に失敗しました。Error Code:0x" & Hex(LhaResult), MsgBoxStyle.Critical, "Failed")
		End If
	End Sub

End Module
