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

        ''' <summary>mudtBUMON(0) の会社・部門コードで名称と分類（mintGRUP）を得る。</summary>
        Public Function fnc部門_get() As Boolean
            With mudtBUMON(0)
                Return fncNM_GRUP_Get(.mintKAISYA, .mintCD, .mstrNM, .mintGRUP)
            End With
        End Function

        ''' <summary>
        ''' 集計表 dt に部門ごとの 0 の行を加える: blnItemTenpo なら店舗範囲の各店舗に、blnAllTenpo なら全店（店舗 99999）に。
        ''' 行には TENPO, BUMON, NAME, DBNRI（大分類）, BUNRI（分類）を入れ、数値の列は 0 とする。
        ''' </summary>
        Public Function FncBUMON_DataTable_Get(ByVal dt As DataTable, ByVal blnItemTenpo As Boolean, ByVal blnAllTenpo As Boolean, ByVal intTenpoFrom As Integer, ByVal intTenpoTo As Integer) As Boolean
            Dim dtbBumon As New DataTable
            Using cmd As New Npgsql.NpgsqlCommand("SELECT t.cd AS tenpo, b.cd, b.nm, COALESCE(bn.grup, 0) AS dbnri, b.grup AS bunri" &
                    " FROM m_bumon b LEFT JOIN m_bunri bn ON bn.kaisya = b.kaisya AND bn.cd = b.grup" &
                    " JOIN (SELECT cd FROM m_tenpo WHERE kaisya = @kaisya AND @item AND cd BETWEEN @from AND @to" &
                    " UNION ALL SELECT 99999 WHERE @all) t ON true WHERE b.kaisya = @kaisya ORDER BY 1, 2", mcnnMate)
                cmd.Parameters.AddWithValue("kaisya", mintKAISYA)
                cmd.Parameters.AddWithValue("item", blnItemTenpo)
                cmd.Parameters.AddWithValue("all", blnAllTenpo)
                cmd.Parameters.AddWithValue("from", intTenpoFrom)
                cmd.Parameters.AddWithValue("to", intTenpoTo)
                Using da As New Npgsql.NpgsqlDataAdapter(cmd)
                    da.Fill(dtbBumon)
                End Using
            End Using
            For Each drBumon As DataRow In dtbBumon.Rows
                Dim drNew As DataRow = dt.NewRow
                For Each col As DataColumn In dt.Columns
                    If col.DataType Is GetType(Decimal) Then drNew(col) = 0
                Next
                drNew("TENPO") = drBumon("tenpo")
                drNew("BUMON") = drBumon("cd")
                drNew("NAME") = drBumon("nm")
                drNew("DBNRI") = drBumon("dbnri")
                drNew("BUNRI") = drBumon("bunri")
                dt.Rows.Add(drNew)
            Next
            Return dtbBumon.Rows.Count > 0
        End Function
    End Class
End Namespace
