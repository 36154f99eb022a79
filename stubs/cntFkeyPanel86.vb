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

    ''' <summary>手前のフォームのファンクションキーパネルへメッセージを出す。</summary>
    Public Module CntFP
        Public mcntFPstrMsg As String = ""

        ''' <summary>mcntFPstrMsg を手前のフォーム（無ければ最後に開いたフォーム）のパネルのメッセージ行に出す。</summary>
        Public Sub cntsubFP_Disp(ByVal eType As ECodeType)
            Dim frmFront As Form = Form.ActiveForm
            If frmFront Is Nothing AndAlso Application.OpenForms.Count > 0 Then frmFront = Application.OpenForms(Application.OpenForms.Count - 1)
            Dim objPanel As cntFkeyPanel.cntFkeyPanel = fncPanel_Find(frmFront)
            If objPanel Is Nothing Then Exit Sub
            objPanel.mcntFPstrMsg = mcntFPstrMsg
            objPanel.cntsubFP_Disp(5)
        End Sub

        Private Function fncPanel_Find(ByVal objParent As Control) As cntFkeyPanel.cntFkeyPanel
            If objParent Is Nothing Then Return Nothing
            For Each objChild As Control In objParent.Controls
                If TypeOf objChild Is cntFkeyPanel.cntFkeyPanel Then Return CType(objChild, cntFkeyPanel.cntFkeyPanel)
                Dim objFound As cntFkeyPanel.cntFkeyPanel = fncPanel_Find(objChild)
                If objFound IsNot Nothing Then Return objFound
            Next
            Return Nothing
        End Function
    End Module
End Namespace
