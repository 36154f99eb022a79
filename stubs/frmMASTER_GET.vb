' 外部ライブラリ frmMASTER_GET（マスタ検索画面）の代替（スタブ）。
Namespace frmMASTER_GET
    Public Class mfrmMASTER_GET
        Inherits System.Windows.Forms.Form

        Public mcnnMate As Npgsql.NpgsqlConnection
        Public mintInKaisya As Integer
        Public mintInMaster As Integer
        Public mintIn処理店舗 As Integer
        Public mblnInCond1_Flag As Boolean
        Public mlngInCond1_From As Long
        Public mlngInCond1_To As Long
        Public mstrInCond1_Name As String = ""
        Public mblnInCond2_Flag As Boolean
        Public mlngInCond2_From As Long
        Public mlngInCond2_To As Long
        Public mstrInCond2_Name As String = ""
        Public mblnOutFlag As Boolean
        Public mlngOutCD As Long
        Public mstrOutNM As String = ""
    End Class
End Namespace
