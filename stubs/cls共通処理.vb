' 外部ライブラリ cls共通処理（パスワード入力画面）の代替（スタブ）。
Namespace cls共通処理
    Public Class mfrmPassWord
        Inherits System.Windows.Forms.Form

        Public mintPassWord As Integer
    End Class
End Namespace
