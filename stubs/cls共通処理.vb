' 外部ライブラリ cls共通処理（パスワード入力画面）の代替（スタブ）。
Namespace cls共通処理
    ''' <summary>
    ''' パスワード入力画面（モーダル）。数字だけを受け付け、OK または Enter で mintPassWord に入力値
    ''' （空や数値でなければ 0）を入れて閉じる。表示のたびに前回の入力を消す。
    ''' </summary>
    Public Class mfrmPassWord
        Inherits System.Windows.Forms.Form

        Public mintPassWord As Integer

        Private WithEvents txtPassWord As New TextBox
        Private WithEvents btnOK As New Button
        Private lblPassWord As New Label

        Public Sub New()
            Me.Text = "パスワード入力"
            Me.FormBorderStyle = FormBorderStyle.FixedDialog
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.ShowInTaskbar = False
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.ClientSize = New Size(280, 90)

            lblPassWord.Text = "パスワード"
            lblPassWord.SetBounds(12, 18, 80, 20)
            txtPassWord.SetBounds(100, 15, 160, 20)
            txtPassWord.PasswordChar = "*"c
            txtPassWord.MaxLength = 9
            btnOK.Text = "OK"
            btnOK.SetBounds(185, 52, 75, 25)

            Me.Controls.AddRange(New Control() {lblPassWord, txtPassWord, btnOK})
            Me.AcceptButton = btnOK
        End Sub

        '表示のたびに前回の入力を消す
        Protected Overrides Sub OnVisibleChanged(ByVal e As EventArgs)
            If Me.Visible Then
                mintPassWord = 0
                txtPassWord.Text = ""
                Me.ActiveControl = txtPassWord
            End If
            MyBase.OnVisibleChanged(e)
        End Sub

        '数字以外は受け付けない
        Private Sub txtPassWord_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtPassWord.KeyPress
            If Not Char.IsDigit(e.KeyChar) AndAlso e.KeyChar <> ControlChars.Back Then e.Handled = True
        End Sub

        Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
            Integer.TryParse(txtPassWord.Text, mintPassWord)     '空や数値でなければ 0
            Me.Close()
        End Sub
    End Class
End Namespace
