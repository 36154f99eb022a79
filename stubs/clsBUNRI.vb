' 外部ライブラリ clsBUNRI（分類マスタ）の代替（スタブ）。
Namespace clsBUNRI
    Public Class mclsBUNRI
        Inherits clsCommDB.mclsMaster

        Public Structure udtBUNRI
            Public mintKAISYA As Integer
            Public mintCD As Integer
            Public mstrNM As String
            Public mintGRUP As Integer
        End Structure

        Public mudtBUNRI(0) As udtBUNRI

        Protected Overrides ReadOnly Property mstrTable As String
            Get
                Return "m_bunri"
            End Get
        End Property

        Public Sub sub分類_Clear_All()
            mudtBUNRI(0) = New udtBUNRI With {.mstrNM = ""}
        End Sub

        ''' <summary>mudtBUNRI(0) の会社・分類コードで名称と大分類（mintGRUP）を得る。</summary>
        Public Function fnc分類_get() As Boolean
            With mudtBUNRI(0)
                Return fncNM_GRUP_Get(.mintKAISYA, .mintCD, .mstrNM, .mintGRUP)
            End With
        End Function
    End Class
End Namespace
