Partial Class Form1
#Region "Windows フォーム デザイナで生成されたコード "
	'Windows フォーム デザイナで必要です。
	Private components As System.ComponentModel.IContainer

	Public ToolTip1 As System.Windows.Forms.ToolTip
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
	Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
	Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
	Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
	Friend WithEvents MenuItem13 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem12 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem11 As System.Windows.Forms.MenuItem
	Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
	Friend WithEvents MenuItem10 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem9 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
	Public WithEvents Combo2 As System.Windows.Forms.ComboBox
	Public WithEvents Combo1 As System.Windows.Forms.ComboBox
	Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
	Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
	Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
	Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
	Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
	Friend WithEvents StatusBar1 As System.Windows.Forms.StatusBar
	Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
	Friend WithEvents Panel1 As System.Windows.Forms.Panel
	Friend WithEvents ListView1 As System.Windows.Forms.ListView
	Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
	Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
	Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
	Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
	Friend WithEvents Button1 As System.Windows.Forms.Button
	Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
	Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
	Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
	Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
	Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
	Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem

	'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub

	'注意：以下のプロシージャは Windows フォーム デザイナで必要です。
	'Windows フォーム デザイナを使用して変更できます。  
	'コード エディタを使って変更しないでください。
	Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Form1))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.Label2 = New System.Windows.Forms.Label
		Me.GroupBox2 = New System.Windows.Forms.GroupBox
		Me.RadioButton3 = New System.Windows.Forms.RadioButton
		Me.RadioButton2 = New System.Windows.Forms.RadioButton
		Me.RadioButton1 = New System.Windows.Forms.RadioButton
		Me.MenuItem13 = New System.Windows.Forms.MenuItem
		Me.MenuItem12 = New System.Windows.Forms.MenuItem
		Me.MenuItem11 = New System.Windows.Forms.MenuItem
		Me.ContextMenu1 = New System.Windows.Forms.ContextMenu
		Me.MenuItem10 = New System.Windows.Forms.MenuItem
		Me.MenuItem9 = New System.Windows.Forms.MenuItem
		Me.MenuItem8 = New System.Windows.Forms.MenuItem
		Me.Combo2 = New System.Windows.Forms.ComboBox
		Me.Combo1 = New System.Windows.Forms.ComboBox
		Me.MenuItem7 = New System.Windows.Forms.MenuItem
		Me.ComboBox1 = New System.Windows.Forms.ComboBox
		Me.CheckBox1 = New System.Windows.Forms.CheckBox
		Me.MenuItem6 = New System.Windows.Forms.MenuItem
		Me.CheckBox2 = New System.Windows.Forms.CheckBox
		Me.StatusBar1 = New System.Windows.Forms.StatusBar
		Me.MenuItem5 = New System.Windows.Forms.MenuItem
		Me.Panel1 = New System.Windows.Forms.Panel
		Me.ListView1 = New System.Windows.Forms.ListView
		Me.CheckBox5 = New System.Windows.Forms.CheckBox
		Me.MenuItem4 = New System.Windows.Forms.MenuItem
		Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
		Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
		Me.Button1 = New System.Windows.Forms.Button
		Me.MenuItem3 = New System.Windows.Forms.MenuItem
		Me.ImageList1 = New System.Windows.Forms.ImageList
		Me.MainMenu1 = New System.Windows.Forms.MainMenu
		Me.MenuItem1 = New System.Windows.Forms.MenuItem
		Me.GroupBox1 = New System.Windows.Forms.GroupBox
		Me.MenuItem2 = New System.Windows.Forms.MenuItem
		Me.GroupBox2.SuspendLayout()
		Me.Panel1.SuspendLayout()
		Me.SuspendLayout()
		'
		'Label2
		'
		Me.Label2.BackColor = System.Drawing.Color.Transparent
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Enabled = False
		Me.Label2.ForeColor = System.Drawing.Color.Black
		Me.Label2.Location = New System.Drawing.Point(256, 24)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(112, 24)
		Me.Label2.TabIndex = 13
		Me.Label2.Text = "分割サイズ"
		Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'GroupBox2
		'
		Me.GroupBox2.Controls.Add(Me.RadioButton3)
		Me.GroupBox2.Controls.Add(Me.RadioButton2)
		Me.GroupBox2.Controls.Add(Me.RadioButton1)
		Me.GroupBox2.Location = New System.Drawing.Point(24, 16)
		Me.GroupBox2.Name = "GroupBox2"
		Me.GroupBox2.Size = New System.Drawing.Size(208, 40)
		Me.GroupBox2.TabIndex = 10
		Me.GroupBox2.TabStop = False
		Me.GroupBox2.Text = "処理の選択"
		'
		'RadioButton3
		'
		Me.RadioButton3.Appearance = System.Windows.Forms.Appearance.Button
		Me.RadioButton3.BackColor = System.Drawing.Color.Transparent
		Me.RadioButton3.Cursor = System.Windows.Forms.Cursors.Default
		Me.RadioButton3.ForeColor = System.Drawing.Color.Black
		Me.RadioButton3.Location = New System.Drawing.Point(144, 16)
		Me.RadioButton3.Name = "RadioButton3"
		Me.RadioButton3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.RadioButton3.Size = New System.Drawing.Size(56, 16)
		Me.RadioButton3.TabIndex = 0
		Me.RadioButton3.TabStop = True
		Me.RadioButton3.Text = "分割"
		Me.RadioButton3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'RadioButton2
		'
		Me.RadioButton2.Appearance = System.Windows.Forms.Appearance.Button
		Me.RadioButton2.BackColor = System.Drawing.Color.Transparent
		Me.RadioButton2.Cursor = System.Windows.Forms.Cursors.Default
		Me.RadioButton2.ForeColor = System.Drawing.Color.Black
		Me.RadioButton2.Location = New System.Drawing.Point(72, 16)
		Me.RadioButton2.Name = "RadioButton2"
		Me.RadioButton2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.RadioButton2.Size = New System.Drawing.Size(56, 16)
		Me.RadioButton2.TabIndex = 0
		Me.RadioButton2.TabStop = True
		Me.RadioButton2.Text = "同時"
		Me.RadioButton2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'RadioButton1
		'
		Me.RadioButton1.Appearance = System.Windows.Forms.Appearance.Button
		Me.RadioButton1.BackColor = System.Drawing.Color.Transparent
		Me.RadioButton1.Cursor = System.Windows.Forms.Cursors.Default
		Me.RadioButton1.ForeColor = System.Drawing.Color.Black
		Me.RadioButton1.Location = New System.Drawing.Point(8, 16)
		Me.RadioButton1.Name = "RadioButton1"
		Me.RadioButton1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.RadioButton1.Size = New System.Drawing.Size(56, 16)
		Me.RadioButton1.TabIndex = 0
		Me.RadioButton1.TabStop = True
		Me.RadioButton1.Text = "個別"
		Me.RadioButton1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'MenuItem13
		'
		Me.MenuItem13.Index = 3
		Me.MenuItem13.Text = "全て除去(&A)"
		'
		'MenuItem12
		'
		Me.MenuItem12.Index = 2
		Me.MenuItem12.Text = "圧縮プロパティ(&R)"
		'
		'MenuItem11
		'
		Me.MenuItem11.Index = 1
		Me.MenuItem11.Text = "除去(&D)"
		'
		'ContextMenu1
		'
		Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem13, Me.MenuItem12, Me.MenuItem11, Me.MenuItem10, Me.MenuItem9, Me.MenuItem8, Me.MenuItem7})
		'
		'MenuItem10
		'
		Me.MenuItem10.Index = 0
		Me.MenuItem10.Text = "ユーザ登録(&U)"
		'
		'MenuItem9
		'
		Me.MenuItem9.Index = 6
		Me.MenuItem9.Text = "バージョン情報(&V)"
		'
		'MenuItem8
		'
		Me.MenuItem8.Index = 5
		Me.MenuItem8.Text = "取扱説明書(&M)"
		'
		'Combo2
		'
		Me.Combo2.BackColor = System.Drawing.Color.Cyan
		Me.Combo2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Combo2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.Combo2.ForeColor = System.Drawing.Color.Black
		Me.Combo2.Location = New System.Drawing.Point(8, 432)
		Me.Combo2.Name = "Combo2"
		Me.Combo2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Combo2.Size = New System.Drawing.Size(160, 23)
		Me.Combo2.TabIndex = 15
		Me.ToolTip1.SetToolTip(Me.Combo2, "圧縮のアルゴリズムを変更します")
		'
		'Combo1
		'
		Me.Combo1.BackColor = System.Drawing.Color.Cyan
		Me.Combo1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Combo1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.Combo1.ForeColor = System.Drawing.Color.Black
		Me.Combo1.Location = New System.Drawing.Point(176, 432)
		Me.Combo1.Name = "Combo1"
		Me.Combo1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Combo1.Size = New System.Drawing.Size(112, 23)
		Me.Combo1.TabIndex = 14
		'
		'MenuItem7
		'
		Me.MenuItem7.Index = 4
		Me.MenuItem7.Text = "-"
		'
		'ComboBox1
		'
		Me.ComboBox1.BackColor = System.Drawing.Color.Cyan
		Me.ComboBox1.Cursor = System.Windows.Forms.Cursors.Default
		Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.ComboBox1.Enabled = False
		Me.ComboBox1.Items.AddRange(New Object() {"1.00MB", "1.44MB(フロッピーディスク)", "2.00MB", "128MB(MOディスク)", "320MB(MOディスク)", "640MB(MOディスク)", "650MB(CD-R)", "700MB(CD-R)"})
		Me.ComboBox1.ForeColor = System.Drawing.Color.Black
		Me.ComboBox1.Location = New System.Drawing.Point(376, 24)
		Me.ComboBox1.Name = "ComboBox1"
		Me.ComboBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ComboBox1.Size = New System.Drawing.Size(112, 23)
		Me.ComboBox1.TabIndex = 16
		'
		'CheckBox1
		'
		Me.CheckBox1.BackColor = System.Drawing.Color.Transparent
		Me.CheckBox1.Cursor = System.Windows.Forms.Cursors.Default
		Me.CheckBox1.Enabled = False
		Me.CheckBox1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CheckBox1.Location = New System.Drawing.Point(504, 20)
		Me.CheckBox1.Name = "CheckBox1"
		Me.CheckBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CheckBox1.Size = New System.Drawing.Size(104, 32)
		Me.CheckBox1.TabIndex = 17
		Me.CheckBox1.Text = "説明文の作成"
		'
		'MenuItem6
		'
		Me.MenuItem6.Index = 1
		Me.MenuItem6.Text = "環境設定(&O)"
		'
		'CheckBox2
		'
		Me.CheckBox2.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.CheckBox2.Location = New System.Drawing.Point(104, 20)
		Me.CheckBox2.Name = "CheckBox2"
		Me.CheckBox2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CheckBox2.Size = New System.Drawing.Size(104, 32)
		Me.CheckBox2.TabIndex = 17
		Me.CheckBox2.Text = "説明文の作成"
		'
		'StatusBar1
		'
		Me.StatusBar1.Location = New System.Drawing.Point(0, 434)
		Me.StatusBar1.Name = "StatusBar1"
		Me.StatusBar1.Size = New System.Drawing.Size(688, 24)
		Me.StatusBar1.TabIndex = 19
		'
		'MenuItem5
		'
		Me.MenuItem5.Index = 4
		Me.MenuItem5.Text = "-"
		'
		'Panel1
		'
		Me.Panel1.AllowDrop = True
		Me.Panel1.BackColor = System.Drawing.SystemColors.Window
		Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Panel1.Controls.Add(Me.ListView1)
		Me.Panel1.ForeColor = System.Drawing.Color.Black
		Me.Panel1.Location = New System.Drawing.Point(8, 72)
		Me.Panel1.Name = "Panel1"
		Me.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Panel1.Size = New System.Drawing.Size(664, 352)
		Me.Panel1.TabIndex = 18
		'
		'ListView1
		'
		Me.ListView1.ContextMenu = Me.ContextMenu1
		Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader2, Me.ColumnHeader3})
		Me.ListView1.Cursor = System.Windows.Forms.Cursors.Default
		Me.ListView1.Dock = System.Windows.Forms.DockStyle.Fill
		Me.ListView1.ForeColor = System.Drawing.Color.Black
		Me.ListView1.Location = New System.Drawing.Point(0, 0)
		Me.ListView1.Name = "ListView1"
		Me.ListView1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ListView1.Size = New System.Drawing.Size(662, 350)
		Me.ListView1.SmallImageList = Me.ImageList1
		Me.ListView1.TabIndex = 0
		Me.ListView1.View = System.Windows.Forms.View.Details
		'
		'CheckBox5
		'
		Me.CheckBox5.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.CheckBox5.Location = New System.Drawing.Point(104, 20)
		Me.CheckBox5.Name = "CheckBox5"
		Me.CheckBox5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CheckBox5.Size = New System.Drawing.Size(104, 32)
		Me.CheckBox5.TabIndex = 17
		Me.CheckBox5.Text = "説明文の作成"
		'
		'MenuItem4
		'
		Me.MenuItem4.Index = 5
		Me.MenuItem4.Text = "実行(&B)"
		'
		'ColumnHeader2
		'
		Me.ColumnHeader2.Text = "ファイル名"
		Me.ColumnHeader2.Width = 200
		'
		'ColumnHeader3
		'
		Me.ColumnHeader3.Text = "サイズ"
		Me.ColumnHeader3.Width = 100
		'
		'Button1
		'
		Me.Button1.BackColor = System.Drawing.Color.Cyan
		Me.Button1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Button1.Location = New System.Drawing.Point(600, 432)
		Me.Button1.Name = "Button1"
		Me.Button1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Button1.Size = New System.Drawing.Size(72, 24)
		Me.Button1.TabIndex = 7
		Me.Button1.Text = "実行"
		'
		'MenuItem3
		'
		Me.MenuItem3.Index = 2
		Me.MenuItem3.Text = "-"
		'
		'ImageList1
		'
		Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
		Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
		Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
		'
		'MainMenu1
		'
		Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1})
		'
		'MenuItem1
		'
		Me.MenuItem1.Index = 0
		Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem4, Me.MenuItem5, Me.MenuItem6, Me.MenuItem3, Me.MenuItem2})
		Me.MenuItem1.Text = "設定(&F)"
		'
		'GroupBox1
		'
		Me.GroupBox1.Location = New System.Drawing.Point(0, -10)
		Me.GroupBox1.Name = "GroupBox1"
		Me.GroupBox1.Size = New System.Drawing.Size(344, 64)
		Me.GroupBox1.TabIndex = 8
		Me.GroupBox1.TabStop = False
		'
		'MenuItem2
		'
		Me.MenuItem2.Index = 2
		Me.MenuItem2.Text = "終了(&X)"
		'
		'Form1
		'
		Me.AllowDrop = True
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(688, 488)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.GroupBox2)
		Me.Controls.Add(Me.ComboBox1)
		Me.Controls.Add(Me.CheckBox1)
		Me.Controls.Add(Me.CheckBox2)
		Me.Controls.Add(Me.StatusBar1)
		Me.Controls.Add(Me.Panel1)
		Me.Controls.Add(Me.CheckBox5)
		Me.Controls.Add(Me.Button1)
		Me.Controls.Add(Me.Combo1)
		Me.Controls.Add(Me.GroupBox1)
		Me.Controls.Add(Me.Combo2)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MaximizeBox = False
		Me.Menu = Me.MainMenu1
		Me.MinimizeBox = False
		Me.Name = "Form1"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.WindowsDefaultBounds
		Me.Text = "WinPress v1.0A"
		Me.GroupBox2.ResumeLayout(False)
		Me.Panel1.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
#End Region
End Class
