' 外部ライブラリ cntFkeyPanel86 の代替（スタブ）。ファンクションキーパネル（小型）と、手前のフォームのパネルへ書く CntFP / CntCommon モジュール。
Namespace cntFkeyPanel86
    Public Class cntFkeyPanel86
        Inherits cntFkeyPanel.cntFkeyPanel
    End Class

    Public Module CntCommon
        Public Enum ECodeType
            E999 = 999
        End Enum
    End Module

    Public Module CntFP
        Public mcntFPstrMsg As String = ""

        Public Sub cntsubFP_Disp(ByVal eType As ECodeType)
        End Sub
    End Module
End Namespace
