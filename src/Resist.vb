' Checks a non-empty user name and three code fields against fixed values and, on a match, locks
' the inputs and saves a serial marker and the name to the application's registry settings. On
' load, the stored marker is read back, and a match restores the same locked, registered display.
' The marker string and setting keys must stay identical in both handlers, or a registration will
' not persist.
Partial Public Class Resist

	Public Sub New()
		MyBase.New()

		'この呼び出しは Windows フォーム デザイナで必要です。
		InitializeComponent()

	End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        'フォームを閉じる
        Me.Close()
    End Sub

    Private Sub press_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles press.Click
        'IDなどチェック
        If txbUsername.Text <> "" And txbIN1.Text = "7746" And txbIn2.Text = "0988" And txbIn3.Text = "9761" Then
            'Vectorからの有料登録者であることがわかる場合

            txbUsername.Enabled = False
            txbIN1.Enabled = False
            txbIn2.Enabled = False
            txbIn3.Enabled = False
            txbIN1.PasswordChar = "*"
            txbIn2.PasswordChar = "*"
            txbIn3.PasswordChar = "*"
            press.Enabled = False
            Label5.Text = "ユーザ登録済み"
            Label2.Text = ""
            '登録を行ったというフラグのためのレジストリ登録
            SaveSetting("Winsqu", "System", "ResistSerial", "fjdk-fjkui-783877")
            SaveSetting("Winsqu", "System", "ResistName", txbUsername.Text)

            MsgBox("ご登録、誠にありがとうございました。" & vbCrLf & "末永くお使いください。", MsgBoxStyle.MsgBoxSetForeground)
        Else
            'IDを正常に照合できなかった場合
            If txbUsername.Text = "" Then
                ' The name check runs first, so an empty name is reported even when the codes are
                ' also wrong.
                MsgBox("ユーザ名欄に入力してください。", MsgBoxStyle.MsgBoxSetForeground)

            Else
                MsgBox("パスワードが誤っています。再度入力を行ってください。", MsgBoxStyle.MsgBoxSetForeground)
            End If

        End If

    End Sub


    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        'HPへ移動
        System.Diagnostics.Process.Start("http://www.vector.co.jp")
    End Sub

    Private Sub Resist_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'フォームロード
        Dim x As String
        'すでに登録を行っているかどうかをレジストリから取得
        x = GetSetting("Winsqu", "System", "ResistSerial", 0)
        ' With no stored value, GetSetting returns the default 0 as "0", which never matches, so
        ' the form stays editable.
        If x = "fjdk-fjkui-783877" Then
            '登録を行っていた場合はすべてのボックスを使用できなくする
            txbUsername.Enabled = False
            txbUsername.Text = GetSetting("Winsqu", "System", "ResistName", 0)
            txbIN1.Enabled = False
            txbIn2.Enabled = False
            txbIn3.Enabled = False
            txbIN1.PasswordChar = "*"
            txbIn2.PasswordChar = "*"
            txbIn3.PasswordChar = "*"

            ' The entered codes are never saved, so these masked boxes get placeholder text
            ' instead.
            txbIN1.Text = "1234"
            txbIn2.Text = "1234"
            txbIn3.Text = "1234"

            press.Enabled = False
            Label5.Text = "ユーザ登録済み"
            Label2.Text = ""
        End If
    End Sub
End Class
