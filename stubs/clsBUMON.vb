' 外部ライブラリ clsBUMON（部門マスタ）の代替（スタブ）。
Namespace clsBUMON
    Public Class mclsBUMON
        Inherits clsCommDB.mclsMaster

        Public Structure udtBUMON
            Public mintKAISYA As Integer
            Public mintCD As Integer
            Public mstrNM As String
            Public mintGRUP As Integer
        End Structure

        Public mudtBUMON(0) As udtBUMON

        Protected Overrides ReadOnly Property mstrTable As String
            Get
                Return "m_bumon"
            End Get
        End Property

        Public Sub sub部門_Clear_All()
            mudtBUMON(0) = New udtBUMON With {.mstrNM = ""}
        End Sub

        Public Function fnc部門_get() As Boolean
            Return False
        End Function

        Public Function FncBUMON_DataTable_Get(ByVal dt As DataTable, ByVal blnItemTenpo As Boolean, ByVal blnAllTenpo As Boolean, ByVal intTenpoFrom As Integer, ByVal intTenpoTo As Integer) As Boolean
            Return False
        End Function
    End Class
End Namespace
