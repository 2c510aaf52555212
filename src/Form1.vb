' A Windows Forms tool that compresses, extracts or splits the files and folders dropped onto its
' panel, building LHA command strings for the Unlha and Lhacmp helpers. Dropped paths become
' ListView1 rows of name plus folder, and RunProcess reads the checked radio button: mode 1
' compresses or extracts, mode 2 compresses everything into TempPress.lzh in the current folder
' and then splits it, and mode 3 splits the first listed file as it is. Splitting writes numbered
' .bix parts, a Merge.bat that rejoins them with Copy /B, and optionally a text guide. Load must
' run first, because it checks the trial period and the DLL and fills the option tables that
' GetLhaOption indexes with the two combo selections.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Partial Friend Class Form1
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Entry point. The constructor sees that this class declares the entry point, so the form
	''' created here becomes the shared default instance.
	''' </summary>
	<System.STAThread()> Public Shared Sub Main()
		System.Windows.Forms.Application.Run(New Form1)
	End Sub

	Public Sub New()
		MyBase.New()
		' The first instance is stored as the shared default either while DefInstance is building
		' it or when this class holds the assembly entry point. The empty Catch swallows any
		' failure of that reflection check, and no default is stored then.
		If m_vb6FormDefInstance Is Nothing Then
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
				Try
					If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
						m_vb6FormDefInstance = Me
					End If
				Catch
				End Try
			End If
		End If
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		' These two handlers have no Handles clause, so they are attached here, after
		' InitializeComponent has created the combo boxes.
		AddHandler Combo2.SelectedIndexChanged, AddressOf Combo2_SelectedIndexChanged
		AddHandler Combo1.SelectedIndexChanged, AddressOf Combo1_SelectedIndexChanged
	End Sub
	
	''' <summary>
	''' Returns the shared form and creates a new one when none exists or the stored one was
	''' disposed. The flag set around New tells the constructor to store itself.
	''' </summary>
	Public Shared Property DefInstance() As Form1
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New Form1()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal value As Form1)
            m_vb6FormDefInstance = Value
        End Set
    End Property
	
	
	''' <summary>
	''' Application folder plus a trailing separator from Getpbsl, set at load and later joined with
	''' "rp.lst".
	''' </summary>
	Dim bsl As String
	''' <summary>
	''' Option tables filled by MakeLhaCompressionList: 4 header options (indexes 0 to 3) and 6
	''' method options (0 to 5), in the same order as the Combo1 and Combo2 items.
	''' </summary>
	Dim LhaCompressOpt1(3) As String
	Dim LhaCompressOpt2(5) As String
	''' <summary>
	''' Mirror the current combo selections. They are set at load and by the SelectedIndexChanged
	''' handlers.
	''' </summary>
	Dim LhaBeforeOpt1 As Short
	Dim LhaBeforeOpt2 As Short
	
	Private Shared m_vb6FormDefInstance As Form1
	Private Shared m_InitializingDefInstance As Boolean
	Private Sub Form1_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		Dim RegistKey As String
		Dim Installdate As String
		Dim Instdate As Date
		Dim diff As Long
		Dim FindModuleName As String
		Dim FindModuleFilePart As String
		Dim FindModuleResult As Integer
		
		' GetSetting with default 0 yields the string "0" when the key is missing, which is what
		' the test below relies on to detect a first run.
		RegistKey = GetSetting("Winsqu", "System", "ResistSerial", 0)
		Installdate = GetSetting("Winsqu", "System", "Installdate", 0)
		If Installdate = "0" Then 
			Installdate = CStr(Now)
			Call SaveSetting("Winsqu", "System", "Installdate", Installdate)
		Else
			' CDate parses the stored text with the current culture, and DateDiff counts whole
			' days. A value saved 15 days ago gives 15.
			Instdate = CDate(Installdate)
			diff = DateDiff(Microsoft.VisualBasic.DateInterval.Day, Instdate, Now)
			
			' More than 14 days without the fixed registration key disables Button1 and MenuItem4,
			' the two controls that call RunProcess.
			If diff > 14 And RegistKey <> "fjdk-fjkui-783877" Then 
				Call MsgBox("試用期限が満了しました。" & vbCrLf & "継続してお使いになりたい場合には、[ヘルプ]-[ユーザ登録] から登録をお願い致します。", MsgBoxStyle.MsgBoxSetForeground)
				Button1.Enabled = False
				MenuItem4.Enabled = False
			End If
			
		End If
		
		' The buffers are padded to 255 characters so SearchPath can write into them. It returns
		' the length of the found path, or 0 when none is found.
		FindModuleName = Space(255)
		FindModuleFilePart = Space(255)
		
		bsl = Getpbsl(VB6.GetPath)
		FindModuleResult = SearchPath(Nothing, "unlha32.dll", Nothing, 255, FindModuleName, FindModuleFilePart)
		
		' This check only warns. The check on the trimmed path below is the one that stops the
		' program.
		If FindModuleResult = 0 Then
			Call MsgBox("UNLHA32.DLLが見つかりません。" & vbCrLf & "UNLHA32.DLLをご存知ない方は、[ヘルプ]-[取り扱い説明書]をご確認ください。", MsgBoxStyle.Critical, "Error")
		End If
		
		' Keeps only the characters SearchPath wrote, giving the bare path.
		FindModuleName = Strings.Left(FindModuleName, FindModuleResult)
		If Dir(FindModuleName) = "" Then
			Call MsgBox("UNLHA32.DLLが見つかりません。" & vbCrLf & "UNLHA32.DLLをご存知ない方は、[ヘルプ]-[取り扱い説明書]をご確認ください。", MsgBoxStyle.Critical, "Error")
			End
		End If
		
		' The tables and combo items must exist before any run calls GetLhaOption. A leftover
		' TempPress.lzh is removed so that the next combined run starts with a new archive.
		Call MakeLhaCompressionList()
		If Dir(System.Environment.CurrentDirectory & "\TempPress.lzh") <> "" Then Kill(System.Environment.CurrentDirectory & "\TempPress.lzh")
		
		Call Me.StatusbarMessage(1)
	End Sub
	''' <summary>
	''' Extracts an archive into a new folder beside it, named from ArchiveName. If that folder
	''' exists, _1, _2 and so on are tried: with "data" and "data_1" present, "data_2" is used.
	''' </summary>
	Private Sub LhaExtract(ByRef FileName As String)
		
		Dim LhaOption As String
		Dim tmpCommand As String
		Dim ExtractPath As String
		Dim ArchiveFileName As String
		Dim DirName As String
		Dim hWnd As Integer
		Dim LhaResult As Integer
		Dim ArchiveName As String
		
		ExtractPath = GetDirectoryMemberSplit(FileName, ArchiveName, DirName)
		
		ArchiveFileName = Getpbsl(ExtractPath & ArchiveName)
		
		If Dir(ExtractPath & ArchiveName, FileAttribute.Directory) <> "" Then
			Dim k As Integer
			k = 1
			Do While Dir(ExtractPath & ArchiveName & "_" & Trim(Str(k)), FileAttribute.Directory) <> ""
				k = k + 1
			Loop 
			ArchiveName = ArchiveName & "_" & Trim(Str(k))
		End If
		
		' The command is x, then the quoted archive, the quoted destination folder, and *.* to
		' select every member.
		LhaOption = "x -d1 -y1 " & """" & FileName & """"
		LhaOption = LhaOption & " " & """" & ExtractPath & ArchiveName & ArchiveFileName & """"
		LhaOption = LhaOption & " *.*"
		' The default form's handle goes to Unlha as the owner window. Any nonzero result is
		' reported in hex.
		hWnd = DefInstance.Handle.ToInt32
		LhaResult = Unlha(hWnd, LhaOption, "", 0)
		If LhaResult <> 0 Then
			MsgBox("解凍に失敗しました。Error Code:0x" & Hex(LhaResult), MsgBoxStyle.Critical, "Failed")
		End If
		
	End Sub
	''' <summary>
	''' Compresses a folder and its contents. Outside combined mode the archive is the folder path
	''' plus ".lzh", so C:\a\photos becomes C:\a\photos.lzh beside the folder.
	''' </summary>
	Private Sub LhaCompressDir(ByRef FileName As String)
		
		Dim LhaOption As String
		Dim tmpCommand As String
		Dim TmpFileName As String
		Dim ArchiveFileName As String
		
		
		' Combo indexes 2 and 2 give "-h2 -jm2 ". The trailing space lets the quoted archive name
		' follow directly.
		LhaOption = GetLhaOption(CShort(Combo1.SelectedIndex), CShort(Combo2.SelectedIndex))
		
		ArchiveFileName = Getpbsl(FileName)
		
		' Combined mode sends output to TempPress.lzh in the current folder, with FileName still
		' the base folder.
		If RadioButton2.Checked = True Then
			
			TmpFileName = System.Environment.CurrentDirectory & "\TempPress"
			tmpCommand = "a -d1 -y1 " & LhaOption & """" & TmpFileName & ".lzh" & """" & " " & """" & FileName & ArchiveFileName & """" & " *.*"
			Call Lhacmp(tmpCommand, TmpFileName & ".lzh")
			
		Else
			
			tmpCommand = "a -d1 -y1 " & LhaOption & """" & FileName & ".lzh" & """" & " " & """" & FileName & ArchiveFileName & """" & " *.*"
			Call Lhacmp(tmpCommand, FileName & ".lzh")
			
		End If
		
	End Sub
	''' <summary>
	''' Compresses every entry listed in the response file, which is passed with "@". FileName is
	''' ByRef, so the caller's variable is replaced by the temp base name or by the name without its
	''' extension.
	''' </summary>
	Private Sub LhaCompressRes(ByRef FileName As String, ByRef ResFile As String)
		
		Dim LhaOption As String
		Dim tmpCommand As String
		Dim TmpFileName As String
		
		
		LhaOption = GetLhaOption(CShort(Combo1.SelectedIndex), CShort(Combo2.SelectedIndex))
		
		If RadioButton2.Checked = True Then
			
			FileName = System.Environment.CurrentDirectory & "\TempPress"
			tmpCommand = "a -y1 " & LhaOption & """" & FileName & ".lzh" & """" & " @" & """" & ResFile & """"
			Call Lhacmp(tmpCommand, FileName & ".lzh")
			
		Else
			
			' Outside combined mode the archive is named after the first listed entry, without its
			' extension.
			FileName = DelExt(FileName)
			tmpCommand = "a -y1 " & LhaOption & """" & FileName & ".lzh" & """" & " @" & """" & ResFile & """"
			Call Lhacmp(tmpCommand, FileName & ".lzh")
			
		End If
		
	End Sub
	''' <summary>
	''' Compresses one file, passing its folder and its member name as separate quoted arguments to
	''' the add command.
	''' </summary>
	Private Sub LhaCompress(ByRef FileName As String)
		
		Dim LhaOption As String
		Dim tmpCommand As String
		Dim TmpFileName As String
		Dim DirName As String
		Dim ArchiveName As String
		Dim MemberName As String
		
		
		LhaOption = GetLhaOption(CShort(Combo1.SelectedIndex), CShort(Combo2.SelectedIndex))
		
		DirName = GetDirectoryMemberSplit(FileName, ArchiveName, MemberName)
		
		
		If RadioButton2.Checked = True Then
			
			TmpFileName = System.Environment.CurrentDirectory & "\TempPress"
			tmpCommand = "a -y1 " & LhaOption & """" & TmpFileName & ".lzh" & """" & " " & """" & DirName & """" & " " & """" & MemberName & """"
			Call Lhacmp(tmpCommand, TmpFileName & ".lzh")
			
		Else
			
			TmpFileName = DelExt(FileName)
			tmpCommand = "a -y1 " & LhaOption & """" & TmpFileName & ".lzh" & """" & " " & """" & DirName & """" & " " & """" & MemberName & """"
			Call Lhacmp(tmpCommand, TmpFileName & ".lzh")
			
		End If
		
	End Sub
	''' <summary>
	''' Both indexes must fall inside the tables. MakeLhaCompressionList sets both combos to 2, so a
	''' selection exists from load onward.
	''' </summary>
	Private Function GetLhaOption(ByRef Opt1 As Short, ByRef Opt2 As Short) As String
		
		GetLhaOption = LhaCompressOpt1(Opt1) & LhaCompressOpt2(Opt2)
		
	End Function
	''' <summary>
	''' Combo item order must match the table order, since the selected index picks the table entry.
	''' Calling this again would add the items a second time.
	''' </summary>
	Private Sub MakeLhaCompressionList()
		
		Dim CompF1 As Short
		Dim CompF2 As Short
		
		LhaCompressOpt1(0) = "-h0 "
		LhaCompressOpt1(1) = "-h1 "
		LhaCompressOpt1(2) = "-h2 "
		LhaCompressOpt1(3) = "-h3 "
		
		LhaCompressOpt2(0) = "-jm0 "
		LhaCompressOpt2(1) = "-jm1 "
		LhaCompressOpt2(2) = "-jm2 "
		LhaCompressOpt2(3) = "-jm3 "
		LhaCompressOpt2(4) = "-jm4 "
		LhaCompressOpt2(5) = "-jma "
		
		With Combo1
			.Items.Add("h0形式")
			.Items.Add("h1形式")
			.Items.Add("h2形式(既定値)")
			.Items.Add("h3形式")
			' Setting SelectedIndex raises SelectedIndexChanged, and the handlers attached in the
			' constructor then record 2.
			.SelectedIndex = 2
		End With
		
		LhaBeforeOpt1 = 2
		
		With Combo2
			.Items.Add("-lh0-：無圧縮")
			.Items.Add("-lh1-：LHarc互換")
			.Items.Add("-lh5-：LHA 2.00互換(既定値)")
			.Items.Add("-lh6-：LHA 2.5x互換")
			.Items.Add("-lh7-：LHA 2.6x互換")
			.Items.Add(" Auto：データの率により決定")
			.SelectedIndex = 2
		End With
		
		LhaBeforeOpt2 = 2
	End Sub
	
	Private Sub Combo1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
		LhaBeforeOpt1 = Combo1.SelectedIndex
	End Sub
	
	Private Sub Combo2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
		LhaBeforeOpt2 = Combo2.SelectedIndex
	End Sub
	
	''' <summary>
	''' Rebuilds each full path as folder subitem plus name. A single entry is compressed or
	''' extracted on its own. Several entries are written to the response file rp.lst and compressed
	''' into one archive named after the first entry.
	''' </summary>
	Private Sub PressUnPressMain()
		
		Dim FileName As String
		Dim DirName As String
		Dim FileListIndex As Short
		Dim tmpFileName As String
		Dim TempFileName As String
		Dim FileList() As String
		Dim j As Integer
		Dim ArchiveFileName As String
		Dim ArchiveName As String
		Dim i As Short
		
		' The list must not be empty; RunProcess returns early in that case, before this ReDim
		' would get an upper bound of -1.
		ReDim FileList(ListView1.Items.Count - 1)
		
		For j = 0 To ListView1.Items.Count - 1
			FileList(j) = ListView1.Items.Item(j).SubItems.Item(1).Text & ListView1.Items.Item(j).Text
		Next 
		
		If UBound(FileList) = 0 Then
			
			' A trailing "\" is removed so that GetAttr and the archive naming work on the folder
			' path itself.
			If Strings.Right(FileList(0), 1) = "\" Then
				FileName = Strings.Left(FileList(0), Len(FileList(0)) - 1)
			Else
				FileName = FileList(0)
			End If
			
			tmpFileName = FileName
			
			If (GetAttr(FileName) And FileAttribute.Directory) = FileAttribute.Directory Then
				Call LhaCompressDir(FileName)
			Else
				' A result of 0 means the file is not an archive, so it is compressed. Otherwise
				' it is extracted, except in combined mode, which always compresses.
				If RadioButton2.Checked = True Or UnlhaCheckArchive(FileName, 1) = 0 Then
					Call LhaCompress(tmpFileName)
				Else
					Call LhaExtract(tmpFileName)
				End If
			End If
		Else
			FileName = FileList(0)
			' The response file sits in the application folder and uses fixed file number 1.
			TempFileName = VB6.GetPath & bsl & "rp.lst"
			FileOpen(1, TempFileName, OpenMode.Output)
			For FileListIndex = 0 To UBound(FileList)
				tmpFileName = Getpbsl(FileList(FileListIndex))
				DirName = "" : ArchiveName = ""
				' The outputs are passed in a different order from the other calls, so DirName
				' gets the second output and ArchiveName the third. Folder lines use the first
				' with -d1, and file lines use the second with -d0.
				ArchiveFileName = GetDirectoryMemberSplit(FileList(FileListIndex), DirName, ArchiveName)
				
				If (GetAttr(FileList(FileListIndex)) And FileAttribute.Directory) = FileAttribute.Directory Then
					PrintLine(1, """" & ArchiveFileName & """" & " " & """" & DirName & """" & " -d1 ")
				Else
					PrintLine(1, """" & ArchiveFileName & """" & " " & """" & ArchiveName & """" & " -d0 ")
				End If
			Next 
			
			' The file is closed before the compressor reads it and deleted only after compression
			' returns.
			FileClose(1)
			
			
			Call LhaCompressRes(FileName, TempFileName)
			
			Kill(TempFileName)
			
		End If
		
	End Sub
	' クリックしたらとりあえず圧縮する。
	Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
		Call RunProcess()
	End Sub
	''' <summary>
	''' Mode 2 compresses into TempPress.lzh, splits it with parts named after the first list entry,
	''' then deletes the temp archive. Mode 3 uses the first entry as both source and name. When
	''' CheckBox5 is checked, the program ends after the run.
	''' </summary>
	Private Sub RunProcess()
		
		Dim TmpFileName As String
		
		If ListView1.Items.Count = 0 Then
			Exit Sub
		End If
		
		If RadioButton1.Checked = True Then
			Call PressUnPressMain()
		End If
		
		If RadioButton2.Checked = True Then
			Call PressUnPressMain()
			' The parts, Merge.bat and the guide are placed in the first entry's folder.
			Call ZapMain(System.Environment.CurrentDirectory & "\TempPress.lzh", ListView1.Items.Item(0).SubItems.Item(1).Text & ListView1.Items.Item(0).Text)
			Kill(System.Environment.CurrentDirectory & "\TempPress.lzh")
		End If
		
		If RadioButton3.Checked = True Then
			TmpFileName = ListView1.Items.Item(0).SubItems.Item(1).Text & ListView1.Items.Item(0).Text
			Call ZapMain(TmpFileName, ListView1.Items.Item(0).SubItems.Item(1).Text & ListView1.Items.Item(0).Text)
		End If
		
		If CheckBox5.CheckState = System.Windows.Forms.CheckState.Checked Then End
		
	End Sub
	''' <summary>
	''' Reads the source in chunks of the size chosen in ComboBox1 and writes each chunk to name +
	''' index + ".bix", then writes the remainder as the last part. It then writes Merge.bat and,
	''' optionally, a guide listing the parts.
	''' </summary>
	Private Sub ZapMain(ByVal ZapSourceFile As String, ByVal ZapDestFile As String)
		
		Dim i As Integer
		Dim err As Integer
		
		Dim SourceFile As String
		Dim DestFileBody As String
		Dim DestFileLeaf As String
		Dim DestFile As String
		Dim DirPath As String
		Dim Filenumber As Long
		Dim FileMax As Long
		Dim FileSizeMax As Long
		Dim FileSize As Long
		
		Dim Reader As System.IO.FileStream
		Dim Writer As System.IO.FileStream
		Dim Contents() As Byte
		
		Dim Index As Integer
		Dim BytesRead As Integer
		Dim outputText As String
		
		
		SourceFile = ZapSourceFile
		DestFile = ZapDestFile
		
		Reader = New System.IO.FileStream(SourceFile, System.IO.FileMode.Open, System.IO.FileAccess.Read)
		err = 0
		
		' The texts must match the ComboBox1 items exactly. Each value is a whole number of MiB
		' (1048576 bytes): for example 120 for "128MB" and 690 for "700MB", while 1468006 is 1.4
		' MiB rounded down.
		Select Case ComboBox1.Text
			Case "1.00MB"
				FileSizeMax = 1048576
			Case "1.44MB(フロッピーディスク)"
				FileSizeMax = 1468006
			Case "2.00MB"
				FileSizeMax = 2097152
			Case "128MB(MOディスク)"
				FileSizeMax = 125829120
			Case "320MB(MOディスク)"
				FileSizeMax = 343932928
			Case "640MB(MOディスク)"
				FileSizeMax = 660602880
			Case "650MB(CD-R)"
				FileSizeMax = 671088640
			Case "700MB(CD-R)"
				FileSizeMax = 723517440
			Case Else
				FileSizeMax = 0
		End Select
		
		' Any unmatched text, including an empty one, stops the split before anything is written.
		If FileSizeMax = 0 Then
			MsgBox("ERROR")
			Reader.Close()
			Exit Sub
		End If
		
		' One buffer holds a full part, so the 700MB choice allocates about 723 million bytes at
		' once.
		ReDim Contents(FileSizeMax - 1)
		
		
		' DirPath receives the folder for Merge.bat and the guide. DestFileLeaf becomes the part
		' name stem used inside them.
		DirPath = GetDirectoryMemberSplit(DestFile, DestFileBody, DestFileLeaf)
		
		DestFileLeaf = DelExt(DestFileLeaf)
		
		FileSize = Reader.Length
		
		
		' Integer division counts the full parts. For 3,000,000 bytes at 1,048,576, the loop
		' writes parts 1 and 2 and exits with i = 3.
		For i = 1 To (FileSize \ FileSizeMax)
			DestFile = DelExt(DestFile) : outputText = DestFile & Trim(Str(i)) & ".bix"
			Writer = New System.IO.FileStream(outputText, System.IO.FileMode.Create)
			BytesRead = Reader.Read(Contents, 0, FileSizeMax)
			Writer.Write(Contents, 0, UBound(Contents) + 1)
			Writer.Close()
		Next 
		
		' After the loop, i is the index of the last part. When the size is an exact multiple of
		' FileSizeMax, this part is written with zero length and is still listed. DelExt names it
		' as Merge.bat does even when the loop never ran.
		outputText = DelExt(DestFile) & Trim(Str(i)) & ".bix"
		Writer = New System.IO.FileStream(outputText, System.IO.FileMode.Create)
		' Continuing that example, part 3 gets 3,000,000 − 2,097,152 = 902,848 bytes.
		BytesRead = Reader.Read(Contents, 0, FileSize Mod FileSizeMax)
		Writer.Write(Contents, 0, FileSize Mod FileSizeMax)
		Writer.Close()
		
		Reader.Close()
		
		' FreeFile returns an unused file number. The FileClose() without arguments below closes
		' every open file.
		Filenumber = FreeFile
		FileOpen(Filenumber, DirPath & "\Merge.bat", OpenMode.Output)
		
		Dim FileName As String
		
		FileName = ""
		
		' Runs to i so that the last part is included.
		For Index = 1 To i
			' This builds "name1.bix"+"name2.bix"+..., each name quoted. Copy /B concatenates the
			' parts in list order, so the order must follow the part index.
			FileName = FileName & """" & DestFileLeaf & Trim(Str(Index)) & ".bix""+"
		Next 
		
		' Drops the trailing "+". With i = 3 and stem "data", this gives
		' "data1.bix"+"data2.bix"+"data3.bix", joined into the stem plus the source's extension.
		FileName = Mid(FileName, 1, Len(FileName) - 1)
		
		Print(Filenumber, "Copy /B " & FileName & " " & """" & DestFileLeaf & GetExt(ZapSourceFile) & """")
		FileClose()
		
		
		' The guide is written only when CheckBox1 is checked. It lists Merge.bat, every part, the
		' original list entries and the rebuilt file name.
		If CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked Then
			
			Filenumber = FreeFile
			FileOpen(Filenumber, DirPath & "\説明書.txt", OpenMode.Output)
			PrintLine(Filenumber, "ファイルの説明(取扱説明書)")
			PrintLine(Filenumber, "")
			PrintLine(Filenumber, "WinPress Version1.0")
			PrintLine(Filenumber, "")
			PrintLine(Filenumber, "このファイル(取扱説明書)は、ファイル圧縮・分割アプリケーション『WinPress』を使用し分割されています。")
			PrintLine(Filenumber, "分割されたファイルは下記の手順により結合し、復元することが可能です。")
			PrintLine(Filenumber, "")
			PrintLine(Filenumber, "下記の結合手順にそって操作してください。")
			PrintLine(Filenumber, "")
			PrintLine(Filenumber, "結合手順")
			PrintLine(Filenumber, "①下記のファイルが全てあることを確認してください。ひとつのフォルダに入れてください。")
			PrintLine(Filenumber, "分割ファイル一覧")
			PrintLine(Filenumber, "・Merge.bat")
			
			For Index = 1 To i
				Print(Filenumber, "・" & DestFileLeaf & Trim(Str(Index)) & ".bix" & vbCrLf)
			Next 
			
			PrintLine(Filenumber, "")
			
			PrintLine(Filenumber, "②Merge.bat をダブルクリックします。")
			PrintLine(Filenumber, "結合が開始されます。DOSの画面が表示されます。(黒いバックのウインドウ)")
			PrintLine(Filenumber, "")
			
			PrintLine(Filenumber, "③結合処理が完了したことを確認してください。")
			PrintLine(Filenumber, "正常に終了すると、DOSの画面は自動的に閉じられます。")
			PrintLine(Filenumber, "")
			
			PrintLine(Filenumber, "④結合処理によって、生成されたファイルを確認してください。")
			PrintLine(Filenumber, "生成されるファイル名：" & DestFileLeaf & GetExt(ZapSourceFile))
			
			PrintLine(Filenumber, "")
			
			' The note is added only for an .lzh source, such as TempPress.lzh.
			If UCase(GetExt(ZapSourceFile)) = ".LZH" Then
				PrintLine(Filenumber, "ファイルはLZH形式で圧縮されていますのでLZH解凍ツールで解凍をおこなってください。")
			End If
			
			PrintLine(Filenumber, "")
			
			PrintLine(Filenumber, "⑤『bix』と拡張子のついたファイルと、『Merge.bat』は削除してしまって構いません。")
			PrintLine(Filenumber, "")
			PrintLine(Filenumber, "---------------------------------------------------------------------------")
			
			PrintLine(Filenumber, "元ファイル一覧")
			
			' Index counts from 1 while list items start at 0, hence Index - 1.
			For Index = 1 To ListView1.Items.Count
				Print(Filenumber, "・" & ListView1.Items.Item(Index - 1).Text & vbCrLf)
			Next 
			
			PrintLine(Filenumber, "")
			
			PrintLine(Filenumber, "---------------------------------------------------------------------------")
			
			PrintLine(Filenumber, "分割ファイル一覧")
			PrintLine(Filenumber, "・Merge.bat")
			
			For Index = 1 To i
				Print(Filenumber, "・" & DestFileLeaf & Trim(Str(Index)) & ".bix" & vbCrLf)
			Next 
			
			FileClose()
			
		End If
		
	End Sub
	''' <summary>
	''' Only file drops show the copy cursor; any other data is refused.
	''' </summary>
	Private Sub Panel1_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Panel1.DragEnter
		If e.Data.GetDataPresent(DataFormats.FileDrop) Then
			e.Effect = DragDropEffects.Copy
		Else
			e.Effect = DragDropEffects.None
		End If
	End Sub
	''' <summary>
	''' Each dropped path becomes a row: leaf name as text, image 0 for folders and 1 for files, and
	''' its folder as subitem 1. PressUnPressMain and RunProcess join subitem and text back into the
	''' path, so the folder value must end with a separator.
	''' </summary>
	Private Sub Panel1_DragDrop(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Panel1.DragDrop
		Dim FileNames() As String
		Dim i As Long
		Dim itmAdd As System.Windows.Forms.ListViewItem
		Dim sSource As String
		Dim myFileName As String
		Dim DirName As String
		Dim ArchiveName As String
		Dim fileextention As String
		Dim myType As Integer
		
		FileNames = e.Data.GetData("FileDrop", False)
		
		For i = 0 To UBound(FileNames)
			
			sSource = FileNames(i)
			
			DirName = GetDirectoryMemberSplit(sSource, ArchiveName, myFileName)
			
			If (GetAttr(sSource) And FileAttribute.Directory) = FileAttribute.Directory Then
				myType = 0
			Else
				myType = 1
			End If
			
			itmAdd = New System.Windows.Forms.ListViewItem(myFileName, myType)
			itmAdd.SubItems.Add(DirName)
			
			ListView1.Items.Add(itmAdd)
			
		Next 
	End Sub
	''' <summary>
	''' End terminates the whole application after the form closes.
	''' </summary>
	Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
		Me.Close()
		
		End
	End Sub
	Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem6.Click
		
		Dim OptionForm As New frmOption
		
		OptionForm.Show()
		
	End Sub
	
	Private Sub MenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem9.Click
		Dim VersionForm As New frmVersion
		VersionForm.Show()
	End Sub
	''' <summary>
	''' Removes the selected rows, walking backward so each removal leaves the unvisited lower
	''' indexes unchanged.
	''' </summary>
	Private Sub MenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem11.Click
		Dim i As Integer
		Dim EndIndex As Integer
		Dim SelectedCount As Integer
		SelectedCount = ListView1.SelectedItems.Count
		EndIndex = ListView1.Items.Count
		For i = EndIndex - 1 To 0 Step -1
			If ListView1.Items.Item(i).Selected = True Then
				ListView1.Items.Remove(ListView1.Items.Item(i))
			End If
		Next 
	End Sub
	Private Sub MenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem13.Click
		ListView1.Items.Clear()
	End Sub
	'UPGRADE_WARNING: イベント MenuItem2.Click は、Windows フォーム デザイナで処理されるイベント ハンドラにリンクされています。
	' イベントを正しく処理するには、デザイナを使ってイベント ハンドラを変更してください。
	'UPGRADE_WARNING: イベント MenuItem4.Click は、Windows フォーム デザイナで処理されるイベント ハンドラにリンクされています。
	' イベントを正しく処理するには、デザイナを使ってイベント ハンドラを変更してください。
	'UPGRADE_WARNING: イベント MenuItem6.Click は、Windows フォーム デザイナで処理されるイベント ハンドラにリンクされています。
	' イベントを正しく処理するには、デザイナを使ってイベント ハンドラを変更してください。
	'UPGRADE_WARNING: イベント MenuItem8.Click は、Windows フォーム デザイナで処理されるイベント ハンドラにリンクされています。
	' イベントを正しく処理するには、デザイナを使ってイベント ハンドラを変更してください。
	'UPGRADE_WARNING: イベント MenuItem10.Click は、Windows フォーム デザイナで処理されるイベント ハンドラにリンクされています。
	' イベントを正しく処理するには、デザイナを使ってイベント ハンドラを変更してください。
	'UPGRADE_WARNING: イベント MenuItem11.Click は、Windows フォーム デザイナで処理されるイベント ハンドラにリンクされています。
	' イベントを正しく処理するには、デザイナを使ってイベント ハンドラを変更してください。
	'UPGRADE_WARNING: イベント MenuItem13.Click は、Windows フォーム デザイナで処理されるイベント ハンドラにリンクされています。
	' イベントを正しく処理するには、デザイナを使ってイベント ハンドラを変更してください。
	'UPGRADE_WARNING: イベント MenuItem9.Click は、Windows フォーム デザイナで処理されるイベント ハンドラにリンクされています。
	' イベントを正しく処理するには、デザイナを使ってイベント ハンドラを変更してください。
	'UPGRADE_WARNING: イベント RadioButton3.CheckedChanged は、Windows フォーム デザイナで処理されるイベント ハンドラにリンクされています。
	' イベントを正しく処理するには、デザイナを使ってイベント ハンドラを変更してください。
	'UPGRADE_WARNING: イベント RadioButton2.CheckedChanged は、Windows フォーム デザイナで処理されるイベント ハンドラにリンクされています。
	' イベントを正しく処理するには、デザイナを使ってイベント ハンドラを変更してください。
	'UPGRADE_WARNING: イベント RadioButton1.CheckedChanged は、Windows フォーム デザイナで処理されるイベント ハンドラにリンクされています。
	' イベントを正しく処理するには、デザイナを使ってイベント ハンドラを変更してください。
	'UPGRADE_WARNING: イベント Panel1.DragDrop は、Windows フォーム デザイナで処理されるイベント ハンドラにリンクされています。
	' イベントを正しく処理するには、デザイナを使ってイベント ハンドラを変更してください。
	Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
		Call RunProcess()
	End Sub
	Private Sub MessageProcess(ByVal MessageID As Integer, ByVal MessageString As String)
		
		Dim msgret As Integer
		
		Select Case MessageID
			Case 1
				msgret = MsgBox("message", CInt("button"), "title")
			Case 2
				msgret = MsgBox("message", CInt("button"), "title")
			Case 3
				msgret = MsgBox("message", CInt("button"), "title")
			Case 4
				msgret = MsgBox("message", CInt("button"), "title")
		End Select
		
	End Sub
	
	''' <summary>
	''' Sets the status bar text for an ID. Unknown IDs leave the text as it was.
	''' </summary>
	Private Sub StatusbarMessage(ByVal MessageID As Integer)
		
		Select Case MessageID
			
			Case 0
				StatusBar1.Text = "処理を選択し、ファイルをドラッグ＆ドロップしてください"
			Case 1
				StatusBar1.Text = "追加するファイルがなければ、[実行]ボタンをクリックしてください"
			Case 2
				StatusBar1.Text = "追加するファイルがなければ、分割サイズを指定し[実行]ボタンをクリックしてください"
			Case 20
				StatusBar1.Text = "圧縮処理を開始しました"
			Case 21
				StatusBar1.Text = "圧縮処理を終了しました"
			Case 30
				StatusBar1.Text = "分割処理を開始しました"
			Case 31
				StatusBar1.Text = "圧縮処理を終了しました"
			Case 40
				StatusBar1.Text = "説明文の出力を開始しました"
			Case 41
				StatusBar1.Text = "説明文の出力を終了しました"
			Case 50
				StatusBar1.Text = "全ての処理を完了しました"
			Case Else
				
		End Select
		
	End Sub
	
	Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
		Call RadioButtonProcess()
	End Sub

	Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
		Call RadioButtonProcess()
	End Sub

	Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
		Call RadioButtonProcess()
	End Sub
	
	''' <summary>
	''' The split size, its label and the guide checkbox are enabled only in modes 2 and 3, the two
	''' modes that split.
	''' </summary>
	Private Sub RadioButtonProcess()
		
		Dim TmpFileName As String
		
		If RadioButton2.Checked = True Or RadioButton3.Checked = True Then
			Label2.Enabled = True
			ComboBox1.Enabled = True
			CheckBox1.Enabled = True
			
		Else
			Label2.Enabled = False
			ComboBox1.Enabled = False
			CheckBox1.Enabled = False
		End If
		
	End Sub

	Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem8.Click
		' The relative path resolves against the current directory and opens with the shell's
		' associated program.
		System.Diagnostics.Process.Start("./Doc/index.htm")
	End Sub

	Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem10.Click
		Dim ResistForm As New Resist
		ResistForm.Show()
	End Sub

End Class
