' 外部マスタクラス群（clsTENPO ほか）の代替（スタブ）が共通に使う基底クラス。会社のマスタから CD / NM を読む。
Namespace clsCommDB
    Public MustInherit Class mclsMaster
        Public mcnnMate As Npgsql.NpgsqlConnection
        Public mobjcommDB As mclsCommDB
        Public mintKAISYA As Integer

        ''' <summary>マスタのテーブル名</summary>
        Protected MustOverride ReadOnly Property mstrTable As String

        ''' <summary>会社のマスタの CD / NM を dt に読み込む。</summary>
        Public Function fncSQL_DataTable_Index_Get(ByVal dt As DataTable) As Boolean
            Using cmd As New Npgsql.NpgsqlCommand("SELECT cd AS ""CD"", nm AS ""NM"" FROM " & mstrTable & " WHERE kaisya = @kaisya ORDER BY cd", mcnnMate)
                cmd.Parameters.AddWithValue("kaisya", mintKAISYA)
                Using da As New Npgsql.NpgsqlDataAdapter(cmd)
                    da.Fill(dt)
                End Using
            End Using
            Return dt.Rows.Count > 0
        End Function

        ''' <summary>会社 intKaisya のコード intCD の名称と上位コード（grup）を得る。見つかれば True。</summary>
        Protected Function fncNM_GRUP_Get(ByVal intKaisya As Integer, ByVal intCD As Integer, ByRef strNM As String, ByRef intGRUP As Integer) As Boolean
            Using cmd As New Npgsql.NpgsqlCommand("SELECT nm, grup FROM " & mstrTable & " WHERE kaisya = @kaisya AND cd = @cd", mcnnMate)
                cmd.Parameters.AddWithValue("kaisya", intKaisya)
                cmd.Parameters.AddWithValue("cd", intCD)
                Using dr = cmd.ExecuteReader()
                    If Not dr.Read() Then Return False
                    strNM = dr.GetString(0)
                    intGRUP = dr.GetInt32(1)
                End Using
            End Using
            Return True
        End Function
    End Class
End Namespace
