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

        Public Function fnc分類_get() As Boolean
            Return False
        End Function
    End Class
End Namespace
