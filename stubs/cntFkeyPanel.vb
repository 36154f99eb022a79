' 外部ライブラリ cntFkeyPanel の代替（スタブ）。ファンクションキーパネルの、このプログラムが呼ぶ部分だけを持つ。
Namespace cntFkeyPanel
    Public Class cntFkeyPanel
        Inherits System.Windows.Forms.UserControl

        Public Event cntFkey_Down(ByVal e As Integer)
        Public Event cntFkey_Mouse(ByVal blnOn As Boolean, ByVal e As Integer)

        Public mcntFPintF_FUNC(24) As Boolean
        Public mcntFPstrL_NAME(24) As String
        Public mcntFPstrB_NAME(24) As String
        Public mcntFPcolBColor(24) As Color
        Public mcntFPcolFColor(24) As Color
        Public mcntFPstrMsg As String = ""
        Public mcntFPintPbar(1) As Integer

        Public Sub mcntFP_Init()
        End Sub

        Public Sub cntsubFP_Disp(ByVal intType As Integer)
        End Sub

        Public Sub cntFkey_Down_Chk(ByVal intKey As Integer)
            If intKey >= 0 AndAlso intKey <= 24 AndAlso mcntFPintF_FUNC(intKey) Then RaiseEvent cntFkey_Down(intKey)
        End Sub
    End Class
End Namespace
