' 外部ライブラリ Frm集計明細（集計エンジン）の代替（スタブ）。
Namespace Frm集計明細
    Public Enum pDantai
        lngTenpo = 3
        lngBumon = 6
        lngShohinbu = 16
    End Enum

    Public Class mFrm集計明細
        Inherits System.Windows.Forms.Form

        Public Enum 抽出条件
            大分類 = 4
            分類 = 5
            部門 = 6
            仕入先 = 7
            メーカー = 8
            商品 = 9
            得意先 = 10
            担当者 = 11
            ｸﾗｽ = 12
            委託区分 = 13
            Reportグループ = 14
            Regｸﾞﾙｰﾌﾟ = 15
        End Enum

        Public Enum use_Hinto
            商品マスタ = 1
        End Enum

        Public Structure udtPara基本
            Public blnWhereFlag As Boolean
            Public lngFrom As Long
            Public lngTo As Long
            Public intGroup As Integer
        End Structure

        Public Structure udtPara取得
            Public blnGetFlag As Boolean
            Public intTotal41 As Integer
        End Structure

        Public Structure udtPara明細
            Public blnGetFlag As Boolean
        End Structure

        Public Structure udtParaヒント
            Public strHinto As String
        End Structure

        Public gcnnMate As Npgsql.NpgsqlConnection
        Public gPara基本(20) As udtPara基本
        Public gPara取得(60) As udtPara取得
        Public gPara明細(20) As udtPara明細
        Public gParaヒント(5) As udtParaヒント
        Public gintDataTableNo As Integer
        Public gintBaraType As Integer
        Public gblnFrmDisp As Boolean
        Public gintTanaDate As Integer
        Public gudtOutTable_1 As New DataTable

        ''' <summary>gPara基本 の添字ごとの絞込み列（1 日付, 3 店舗, 4 大分類, 5 分類, 6 部門, 7～15 抽出条件）。
        ''' 16 商品部はこの表に列がないので絞り込まない。</summary>
        Private Shared ReadOnly mstr絞込列() As String = {"", "x.hiduke", "", "x.tenpo", "bn.grup", "bm.grup", "x.bumon",
            "x.siire", "x.maker", "x.syohn", "x.kmf", "x.tanto", "x.class", "x.itaku", "x.report", "x.regi"}
        ''' <summary>グループ化できる添字（3～6）の出力列名</summary>
        Private Shared ReadOnly mstrGroup列() As String = {"", "", "", "GTENPO", "GDBNRI", "GBUNRI", "GBUMON"}
        ''' <summary>取得項目: gPara取得 の添字, 出力列, 表, 集計式</summary>
        Private Shared ReadOnly mobj取得項目(,) As Object = {
            {51, "URIALL_KOSU", "t_uriage", "SUM(x.kosu)"}, {51, "URIALL_URKEI", "t_uriage", "SUM(x.urkei)"},
            {51, "URIALL_UNEBIK", "t_uriage", "SUM(x.unebik)"}, {51, "URIALL_SORI", "t_uriage", "SUM(x.sori)"},
            {39, "KYAKU_KSUU", "t_uriage", "COUNT(DISTINCT (x.tenpo, x.hiduke, x.receipt))"},
            {27, "YOS_B_URKEI", "t_yosan", "SUM(x.urkei)"},
            {1, "SZAI_TA_DKEI", "t_zaiko", "SUM(x.szai_ta)"}, {8, "SSIR_DKEI", "t_zaiko", "SUM(x.ssir)"},
            {10, "SIDO_DKEI", "t_zaiko", "SUM(x.sido)"}, {11, "SURI_DKEI", "t_zaiko", "SUM(x.suri)"}}

        Public Sub New()
            subPara_new()
        End Sub

        ''' <summary>抽出条件・グループ・取得項目・明細項目をすべて初期化する。</summary>
        Public Sub subPara_new()
            Array.Clear(gPara基本, 0, gPara基本.Length)
            subGroup_new()
            sub取得_new()
            sub明細_new()
        End Sub
        Public Sub sub取得_new()
            Array.Clear(gPara取得, 0, gPara取得.Length)
        End Sub
        Public Sub sub明細_new()
            Array.Clear(gPara明細, 0, gPara明細.Length)
        End Sub
        ''' <summary>グループ化の指定を外す（intGroup -1 = グループ化しない）。</summary>
        Public Sub sub基本Group_new()
            For i As Integer = 0 To gPara基本.Length - 1
                gPara基本(i).intGroup = -1
            Next
        End Sub
        Public Sub subGroup_new()
            sub基本Group_new()
        End Sub

        ''' <summary>
        ''' 画面は出さずに、設定された日付範囲・絞込み・グループ・取得項目で一つの SQL を実行し、
        ''' gudtOutTable_1 を結果に置き換える。表（売上・予算・在庫）ごとにグループ単位で集計してから
        ''' 合わせるので、互いの行が重複して数えられることはない。絞込みはその列を持つ表にだけ掛ける
        ''' （予算・在庫が持つのは店舗・日付・部門と、部門から引く分類・大分類）。
        ''' </summary>
        Public Shadows Function ShowDialog() As DialogResult
            Dim lstGroup As New List(Of Integer)
            For i As Integer = 3 To 6
                If gPara基本(i).intGroup >= 0 Then lstGroup.Add(i)
            Next
            lstGroup.Sort(Function(a, b) gPara基本(a).intGroup.CompareTo(gPara基本(b).intGroup))
            Dim strGroup As String = String.Join(", ", lstGroup.Select(Function(i) """" & mstrGroup列(i) & """"))

            Dim lstItem As New List(Of Integer)
            For j As Integer = 0 To mobj取得項目.GetUpperBound(0)
                If gPara取得(CInt(mobj取得項目(j, 0))).blnGetFlag Then lstItem.Add(j)
            Next
            gudtOutTable_1 = New DataTable
            If lstItem.Count = 0 Then Return DialogResult.OK

            Using cmd As New Npgsql.NpgsqlCommand("", gcnnMate)
                Dim lstPart As New List(Of String)
                For Each strTable As String In lstItem.Select(Function(j) CStr(mobj取得項目(j, 2))).Distinct()
                    Dim sb As New System.Text.StringBuilder("SELECT ")
                    For Each i As Integer In lstGroup
                        sb.Append("COALESCE(" & mstr絞込列(i) & ", 0) AS """ & mstrGroup列(i) & """, ")
                    Next
                    sb.Append(String.Join(", ", lstItem.Select(Function(j) If(CStr(mobj取得項目(j, 2)) = strTable, CStr(mobj取得項目(j, 3)), "0") &
                                                                 "::numeric AS """ & CStr(mobj取得項目(j, 1)) & """")))
                    sb.Append(" FROM " & strTable & " x LEFT JOIN m_bumon bm ON bm.kaisya = x.kaisya AND bm.cd = x.bumon" &
                              " LEFT JOIN m_bunri bn ON bn.kaisya = bm.kaisya AND bn.cd = bm.grup WHERE x.hiduke BETWEEN @f1 AND @t1")
                    For i As Integer = 3 To mstr絞込列.Length - 1
                        If gPara基本(i).blnWhereFlag And (strTable = "t_uriage" Or i <= 6) Then
                            sb.Append(" AND " & mstr絞込列(i) & " BETWEEN @f" & i & " AND @t" & i)
                        End If
                    Next
                    If lstGroup.Count > 0 Then sb.Append(" GROUP BY " & String.Join(", ", lstGroup.Select(Function(i) "COALESCE(" & mstr絞込列(i) & ", 0)")))
                    lstPart.Add(sb.Append(" HAVING COUNT(*) > 0").ToString)
                Next
                For i As Integer = 1 To mstr絞込列.Length - 1
                    cmd.Parameters.AddWithValue("f" & i, gPara基本(i).lngFrom)
                    cmd.Parameters.AddWithValue("t" & i, gPara基本(i).lngTo)
                Next
                cmd.CommandText = "SELECT " & If(strGroup = "", "", strGroup & ", ") &
                    String.Join(", ", lstItem.Select(Function(j) "COALESCE(SUM(q.""" & CStr(mobj取得項目(j, 1)) & """), 0) AS """ & CStr(mobj取得項目(j, 1)) & """")) &
                    " FROM (" & String.Join(" UNION ALL ", lstPart) & ") q" & If(strGroup = "", "", " GROUP BY " & strGroup & " ORDER BY " & strGroup)
                Using da As New Npgsql.NpgsqlDataAdapter(cmd)
                    da.Fill(gudtOutTable_1)
                End Using
            End Using
            ' 画面を出していないので閉じる処理は要らない（Close は未表示のフォームを破棄してしまう）。
            Return DialogResult.OK
        End Function
    End Class
End Namespace
