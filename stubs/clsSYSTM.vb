' 外部ライブラリ clsSYSTM（システムマスタ）の代替（スタブ）。
Namespace clsSYSTM
    Public Class mclsSYSTM
        Public mcnnMate As Npgsql.NpgsqlConnection
        Public mobjcommDB As clsCommDB.mclsCommDB

        Public Structure udtSYSTM
            Public mintKAISYA As Integer
            Public mintHAJIME As Integer
            Public mintSIME As Integer
        End Structure

        Public mudtSYSTM(0) As udtSYSTM

        Public Sub subシステム_Clear_All()
            mudtSYSTM(0) = New udtSYSTM
        End Sub

        ''' <summary>会社 mudtSYSTM(0).mintKAISYA の期首月と締日を得る。</summary>
        Public Function fncシステム_get() As Boolean
            Using cmd As New Npgsql.NpgsqlCommand("SELECT hajime, sime FROM m_systm WHERE kaisya = @kaisya", mcnnMate)
                cmd.Parameters.AddWithValue("kaisya", mudtSYSTM(0).mintKAISYA)
                Using dr = cmd.ExecuteReader()
                    If Not dr.Read() Then Return False
                    mudtSYSTM(0).mintHAJIME = dr.GetInt32(0)
                    mudtSYSTM(0).mintSIME = dr.GetInt32(1)
                End Using
            End Using
            Return True
        End Function
    End Class
End Namespace
