' 外部ライブラリ clsTANTO（担当者マスタ）の代替（スタブ）。
Namespace clsTANTO
    Public Class mclsTANTO
        Inherits clsCommDB.mclsMaster

        Public mlngCD As Long
        Public mintPassWord As Integer
        Public mstrTANTO_Name As String = ""

        Protected Overrides ReadOnly Property mstrTable As String
            Get
                Return "m_tanto"
            End Get
        End Property

        ''' <summary>会社 mintKAISYA の担当者 mlngCD を引き、名前とパスワードを得る。</summary>
        Public Function fncTANTO_Check() As Boolean
            Using cmd As New Npgsql.NpgsqlCommand("SELECT nm, password FROM m_tanto WHERE kaisya = @kaisya AND cd = @cd", mcnnMate)
                cmd.Parameters.AddWithValue("kaisya", mintKAISYA)
                cmd.Parameters.AddWithValue("cd", mlngCD)
                Using dr = cmd.ExecuteReader()
                    If Not dr.Read() Then Return False
                    mstrTANTO_Name = dr.GetString(0)
                    mintPassWord = dr.GetInt32(1)
                End Using
            End Using
            Return True
        End Function
    End Class
End Namespace
