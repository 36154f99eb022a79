' 外部ライブラリ clsSYOHN（商品マスタ）の代替（スタブ）。
Namespace clsSYOHN
    Public Class mclsSYOHN
        Inherits clsCommDB.mclsMaster

        Protected Overrides ReadOnly Property mstrTable As String
            Get
                Return "m_syohn"
            End Get
        End Property

        ''' <summary>分類・部門の範囲にある会社の商品の CD / NM で dt を置き換える（商品マスタに店舗の列はない）。</summary>
        Public Function FncSQL_DataTable_Get_条件(ByVal dt As DataTable, ByVal intTenpo As Integer, ByVal intBunriFrom As Integer, ByVal intBunriTo As Integer, ByVal intBumonFrom As Integer, ByVal intBumonTo As Integer) As Boolean
            dt.Clear()
            Using cmd As New Npgsql.NpgsqlCommand("SELECT cd AS ""CD"", nm AS ""NM"" FROM m_syohn WHERE kaisya = @kaisya" &
                    " AND bunri BETWEEN @bunriFrom AND @bunriTo AND bumon BETWEEN @bumonFrom AND @bumonTo ORDER BY cd", mcnnMate)
                cmd.Parameters.AddWithValue("kaisya", mintKAISYA)
                cmd.Parameters.AddWithValue("bunriFrom", intBunriFrom)
                cmd.Parameters.AddWithValue("bunriTo", intBunriTo)
                cmd.Parameters.AddWithValue("bumonFrom", intBumonFrom)
                cmd.Parameters.AddWithValue("bumonTo", intBumonTo)
                Using da As New Npgsql.NpgsqlDataAdapter(cmd)
                    da.Fill(dt)
                End Using
            End Using
            Return dt.Rows.Count > 0
        End Function
    End Class
End Namespace
