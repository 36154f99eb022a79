' 外部ライブラリ cntHaedPanel の代替（スタブ）。画面上部のヘッダーパネルの、このプログラムが呼ぶ部分だけを持つ。
Namespace cntHaedPanel
    Public Class cntHeadPanel
        Inherits System.Windows.Forms.UserControl

        Public mcntHP_NAME(11) As String

        Public Sub mcntHP_Init()
        End Sub

        Public Sub mcntHP_Disp()
        End Sub
    End Class
End Namespace
