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

        Public Sub subPara_new()
        End Sub
        Public Sub sub取得_new()
        End Sub
        Public Sub sub明細_new()
        End Sub
        Public Sub sub基本Group_new()
        End Sub
        Public Sub subGroup_new()
        End Sub
    End Class
End Namespace
