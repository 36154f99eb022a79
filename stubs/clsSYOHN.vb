' 外部ライブラリ clsSYOHN（商品マスタ）の代替（スタブ）。
Namespace clsSYOHN
    Public Class mclsSYOHN
        Inherits clsCommDB.mclsMaster

        Protected Overrides ReadOnly Property mstrTable As String
            Get
                Return "m_syohn"
            End Get
        End Property

        Public Function FncSQL_DataTable_Get_条件(ByVal dt As DataTable, ByVal intTenpo As Integer, ByVal intBunriFrom As Integer, ByVal intBunriTo As Integer, ByVal intBumonFrom As Integer, ByVal intBumonTo As Integer) As Boolean
            Return False
        End Function
    End Class
End Namespace
