' Fills the shared summary-detail form gFrm集計明細 with the query settings for a sales report, taken
' from this form's From/To text boxes. XmlData is a plain group of string fields, one per screen
' or report item. sub集計明細_共通項目作成 first resets the target's extraction parameters with subPara_new.
' It then sets fixed options: data table 1, sales type, a minimized window, store and department
' grouping, six detail items and an index hint. After that it walks each condition whose ini flag
' is on. A From/To pair that still spans its full default range adds no condition, while a
' narrower pair sets blnWhereFlag with both bounds.
Imports cntFkeyPanel
Imports NnsTextBox
Imports cntHaedPanel
Imports System.Xml
Imports System.Data.OracleClient
Imports ActiveReports

Imports clsCommDB
Imports clsTENPO
Imports clsDBNRI
Imports clsBUNRI
Imports clsBUMON
Imports clsREGMF
Imports clsSYSTM
Imports clsTANTO
Imports clsSIIRE
Imports clsMAKER
Imports clsSYOHN
Imports clsKMF
Imports clsCLASS
Imports cls共通処理

Imports Frm集計明細

Partial Public Class mFrmMT1502
    Inherits System.Windows.Forms.Form


#Region "XML 項目パース定義"
    ''' <summary>
    ''' Every field is a String, so a new instance starts with all fields Nothing.
    ''' </summary>
    Public Structure XmlData
        Public Xml名称 As String
        Public Xmlタイトル As String
        Public Xml店舗 As String
        Public Xml年月 As String
        Public Xml日付 As String
        Public Xml大分類 As String
        Public Xml分類 As String
        Public Xml部門 As String
        Public Xml仕入先 As String
        Public Xmlメーカー As String
        Public Xml商品 As String
        Public Xml得意先 As String
        Public Xml担当者 As String
        Public Xmlクラス As String
        Public Xml委託 As String
        Public Xmlレポート As String
        Public Xmlレジ As String
        Public Xmlチェック1 As String
        Public Xmlチェック2 As String
        Public Xmlラジオ1 As String
        Public Xmlラジオ2 As String
        Public Xml帳票ヘッダーA As String
        Public Xml帳票ヘッダーB As String
        Public Xml帳票ヘッダーC As String
        Public Xml帳票ヘッダーD As String
        Public Xmlプリンター As String
    End Structure

#End Region

    ''' <summary>
    ''' 商品部集計共通項目作成
    ''' </summary>
    ''' <remarks></remarks>
#Region "商品部集計共通項目作成"
    ''' <summary>
    ''' gFrm集計明細 must already exist, since every step goes through the With block. subPara_new runs
    ''' first so that conditions from an earlier run are reset before new ones are set.
    ''' </summary>
    Private Sub sub集計明細_共通項目作成()
        With gFrm集計明細
            Call .subPara_new()        '抽出条件パラメータの初期化

            'データテーブルNO設定
            .gintDataTableNo = 1        '取得データテーブル

            .gintBaraType = 0           '0:売上 1:廃棄　（値引は描画によって）
            .gblnFrmDisp = True
            .gintTanaDate = 0      '0:通常　1:棚卸日指定
            .WindowState = FormWindowState.Minimized

            'レイアウトフラグ
            .gPara基本(pDantai.lngTenpo).intGroup = 0    '店舗部
            .gPara基本(pDantai.lngBumon).intGroup = 1    '部門部

            '明細項目を　セット
            .gPara明細(1).blnGetFlag = True                '明細項目取得
            .gPara明細(2).blnGetFlag = True                '明細項目取得
            .gPara明細(3).blnGetFlag = True                '明細項目取得
            .gPara明細(4).blnGetFlag = True                '明細項目取得
            .gPara明細(7).blnGetFlag = True                '明細項目取得
            .gPara明細(11).blnGetFlag = True               '明細項目取得

            'index利用ヒント句
            .gParaヒント(Frm集計明細.mFrm集計明細.use_Hinto.商品マスタ).strHinto = " /*+ INDEX(urtzm urtzm_idx_1) */ "

            '初期化ファイルの値をチェックする
            '2:処理店舗コード
            If gudt項目Data(pInitFile.処理店舗).mintFlag = pFlag.cFlag_ON Then
                ' If the ini store is 99999, the text boxes decide the range. Any other ini value
                ' pins From and To to that one store and ignores the text boxes, e.g. an ini value
                ' of 123 gives 123 to 123. If the store flag is off, neither branch runs and no
                ' store condition is set.
                If gintIni処理店舗 = 99999 Then
                    '入力値をチェック
                    If (CType(txt店舗From.Text, Integer) = 0) And (CType(txt店舗To.Text, Integer) = 99999) Then
                        '抽出条件の設定無し
                        GoTo step1
                    End If
                    ' Reached only when the typed range is narrower than 0 to 99999, e.g. 1 to 50
                    ' stores the condition 1..50.
                    .gPara基本(pDantai.lngTenpo).blnWhereFlag = True                                   '店舗　抽出条件指定
                    .gPara基本(pDantai.lngTenpo).lngFrom = CType(txt店舗From.Text, Integer)                      '開始店舗
                    .gPara基本(pDantai.lngTenpo).lngTo = CType(txt店舗To.Text, Integer)                          '終了店舗
                Else
                    .gPara基本(pDantai.lngTenpo).blnWhereFlag = True                                   '店舗　抽出条件指定
                    .gPara基本(pDantai.lngTenpo).lngFrom = gintIni処理店舗                                'ini値に設定
                    .gPara基本(pDantai.lngTenpo).lngTo = gintIni処理店舗                                'ini値に設定
                End If
            End If
step1:
            ' This is set on every call, after the store block and whatever the flags say; no
            ' bounds are given for it here.
            .gPara基本(pDantai.lngShohinbu).blnWhereFlag = True                                '商品部

            '大分類
            '3:抽出条件指定
            If gudt項目Data(pInitFile.大分類).mintFlag = pFlag.cFlag_ON Then
                '入力値をチェック
                If (CType(txt大分類From.Text, Integer) = 0) And (CType(txt大分類To.Text, Integer) = 9999) Then
                    '抽出条件の設定無し
                    GoTo step2
                End If
                ' Each block follows the same rule: the GoTo skips only these three assignments
                ' when From is 0 and To is that block's maximum, 9999 here. Because And evaluates
                ' both sides, both boxes are always converted, and empty or non-numeric text
                ' raises InvalidCastException.
                .gPara基本(Frm集計明細.mFrm集計明細.抽出条件.大分類).blnWhereFlag = True                                   '大分類　抽出条件指定
                .gPara基本(Frm集計明細.mFrm集計明細.抽出条件.大分類).lngFrom = CType(txt大分類From.Text, Integer)                      '開始大分類
                .gPara基本(Frm集計明細.mFrm集計明細.抽出条件.大分類).lngTo = CType(txt大分類To.Text, Integer)                          '終了大分類
            End If
step2:

            '分類
            '3:抽出条件指定
            If gudt項目Data(pInitFile.分類).mintFlag = pFlag.cFlag_ON Then
                '入力値をチェック
                If (CType(txt分類From.Text, Integer) = 0) And (CType(txt分類To.Text, Integer) = 9999) Then
                    '抽出条件の設定無し
                    GoTo step3
                End If
                ' Same 4-digit full range as 大分類, so 0 to 9999 leaves 分類 unrestricted.
                .gPara基本(Frm集計明細.mFrm集計明細.抽出条件.分類).blnWhereFlag = True                                      '分類　抽出条件指定
                .gPara基本(Frm集計明細.mFrm集計明細.抽出条件.分類).lngFrom = CType(txt分類From.Text, Integer)                         '開始分類
                .gPara基本(Frm集計明細.mFrm集計明細.抽出条件.分類).lngTo = CType(txt分類To.Text, Integer)                             '終了分類
            End If
step3:

            '部門
            '3:抽出条件指定
            If gudt項目Data(pInitFile.部門).mintFlag = pFlag.cFlag_ON Then
                '入力値をチェック
                If (CType(txt部門From.Text, Integer) = 0) And (CType(txt部門To.Text, Integer) = 9999) Then
                    '抽出条件の設定無し
                    GoTo step4
                End If
                ' 部門 also uses 9999 as its ceiling; e.g. 10 to 20 sets the department condition
                ' 10..20.
                .gPara基本(Frm集計明細.mFrm集計明細.抽出条件.部門).blnWhereFlag = True                                       '部門　抽出条件指定
                .gPara基本(Frm集計明細.mFrm集計明細.抽出条件.部門).lngFrom = CType(txt部門From.Text, Integer)                         '開始部門
                .gPara基本(Frm集計明細.mFrm集計明細.抽出条件.部門).lngTo = CType(txt部門To.Text, Integer)                             '終了部門
            End If
step4:

            '仕入先
            '3:抽出条件指定
            If gudt項目Data(pInitFile.仕入先).mintFlag = pFlag.cFlag_ON Then
                '入力値をチェック
                If (CType(txt仕入先From.Text, Integer) = 0) And (CType(txt仕入先To.Text, Integer) = 999999) Then
                    '抽出条件の設定無し
                    GoTo step5
                End If
                ' Supplier codes use a 6-digit ceiling, so only 0 to 999999 counts as no
                ' condition.
                .gPara基本(Frm集計明細.mFrm集計明細.抽出条件.仕入先).blnWhereFlag = True                                     '仕入先　抽出条件指定
                .gPara基本(Frm集計明細.mFrm集計明細.抽出条件.仕入先).lngFrom = CType(txt仕入先From.Text, Integer)                         '開始仕入先
                .gPara基本(Frm集計明細.mFrm集計明細.抽出条件.仕入先).lngTo = CType(txt仕入先To.Text, Integer)                             '終了仕入先
            End If
step5:

            'メーカー
            '3:抽出条件指定メーカー
            If gudt項目Data(pInitFile.ﾒｰｶｰ).mintFlag = pFlag.cFlag_ON Then
                '入力値をチェック
                If (CType(txtメーカーFrom.Text, Integer) = 0) And (CType(txtメーカーTo.Text, Integer) = 999999999) Then
                    '抽出条件の設定無し
                    GoTo step6
                End If
                ' The maker ceiling has nine digits, 999999999, which still fits in Integer.
                .gPara基本(Frm集計明細.mFrm集計明細.抽出条件.メーカー).blnWhereFlag = True                            '抽出条件
                .gPara基本(Frm集計明細.mFrm集計明細.抽出条件.メーカー).lngFrom = CType(txtメーカーFrom.Text, Integer)      '開始
                .gPara基本(Frm集計明細.mFrm集計明細.抽出条件.メーカー).lngTo = CType(txtメーカーTo.Text, Integer)          '終了
            End If
step6:

            '商品
            '3:抽出条件指定商品
            If gudt項目Data(pInitFile.商品).mintFlag = pFlag.cFlag_ON Then
                '入力値をチェック
                If (CType(txt商品From.Text, Int64) = 0) And (CType(txt商品To.Text, Int64) = 9999999999999) Then
                    '抽出条件の設定無し
                    GoTo step7
                End If
                ' Product and customer ceilings have 13 digits, beyond Integer's range, so these
                ' boxes are converted with Int64. An Integer conversion of 9999999999999 would
                ' overflow.
                .gPara基本(Frm集計明細.mFrm集計明細.抽出条件.商品).blnWhereFlag = True                              '抽出条件
                .gPara基本(Frm集計明細.mFrm集計明細.抽出条件.商品).lngFrom = CType(txt商品From.Text, Int64)          '開始
                .gPara基本(Frm集計明細.mFrm集計明細.抽出条件.商品).lngTo = CType(txt商品To.Text, Int64)              '終了
            End If
step7:

            '得意先
            '3:抽出条件指定得意先
            If gudt項目Data(pInitFile.得意先).mintFlag = pFlag.cFlag_ON Then
                '入力値をチェック
                If (CType(txt得意先From.Text, Int64) = 0) And (CType(txt得意先To.Text, Int64) = 9999999999999) Then
                    '抽出条件の設定無し
                    GoTo step8
                End If
                ' Uses the same Int64 conversion and 13-digit ceiling as 商品.
                .gPara基本(Frm集計明細.mFrm集計明細.抽出条件.得意先).blnWhereFlag = True                              '抽出条件
                .gPara基本(Frm集計明細.mFrm集計明細.抽出条件.得意先).lngFrom = CType(txt得意先From.Text, Int64)          '開始
                .gPara基本(Frm集計明細.mFrm集計明細.抽出条件.得意先).lngTo = CType(txt得意先To.Text, Int64)              '終了
            End If
step8:

            '担当者
            '3:抽出条件指定担当者
            If gudt項目Data(pInitFile.担当者).mintFlag = pFlag.cFlag_ON Then
                '入力値をチェック
                If (CType(txt担当者From.Text, Integer) = 0) And (CType(txt担当者To.Text, Integer) = 99999) Then
                    '抽出条件の設定無し
                    GoTo step9
                End If
                ' Staff codes use a 5-digit ceiling, 99999, unlike the 4-digit classification
                ' blocks.
                .gPara基本(Frm集計明細.mFrm集計明細.抽出条件.担当者).blnWhereFlag = True                                     '抽出条件
                .gPara基本(Frm集計明細.mFrm集計明細.抽出条件.担当者).lngFrom = CType(txt担当者From.Text, Integer)               '開始
                .gPara基本(Frm集計明細.mFrm集計明細.抽出条件.担当者).lngTo = CType(txt担当者To.Text, Integer)                   '終了
            End If
step9:

            'クラス
            '3:抽出条件指定クラス
            If gudt項目Data(pInitFile.ｸﾗｽ).mintFlag = pFlag.cFlag_ON Then
                '入力値をチェック
                If (CType(txtクラスFrom.Text, Integer) = 0) And (CType(txtクラスTo.Text, Integer) = 9999) Then
                    '抽出条件の設定無し
                    GoTo step10
                End If
                '抽出条件
                .gPara基本(Frm集計明細.mFrm集計明細.抽出条件.ｸﾗｽ).blnWhereFlag = True                             '抽出条件
                ' Class codes go up to 9999; e.g. 100 to 199 restricts the query to that class
                ' range.
                .gPara基本(Frm集計明細.mFrm集計明細.抽出条件.ｸﾗｽ).lngFrom = CType(txtクラスFrom.Text, Integer)         '開始
                .gPara基本(Frm集計明細.mFrm集計明細.抽出条件.ｸﾗｽ).lngTo = CType(txtクラスTo.Text, Integer)                        '終了
            End If
step10:

            '委託
            '3:抽出条件指定委託
            If gudt項目Data(pInitFile.委託).mintFlag = pFlag.cFlag_ON Then
                '入力値をチェック
                If (CType(txt委託From.Text, Integer) = 0) And (CType(txt委託To.Text, Integer) = 9) Then
                    '抽出条件の設定無し
                    GoTo step11
                End If
                '抽出条件
                .gPara基本(Frm集計明細.mFrm集計明細.抽出条件.委託区分).blnWhereFlag = True                                              '抽出条件
                ' 委託 has a single-digit range, so 0 to 9 means no condition, while 1 to 1 selects
                ' code 1 alone.
                .gPara基本(Frm集計明細.mFrm集計明細.抽出条件.委託区分).lngFrom = CType(txt委託From.Text, Integer)                               '開始
                .gPara基本(Frm集計明細.mFrm集計明細.抽出条件.委託区分).lngTo = CType(txt委託To.Text, Integer)                                     '終了
            End If
step11:

            'レポート
            '3:抽出条件指定レポートグループ
            If gudt項目Data(pInitFile.ﾚﾎﾟｰﾄｸﾞﾙｰﾌﾟ).mintFlag = pFlag.cFlag_ON Then
                '入力値をチェック
                If (CType(txtレポートFrom.Text, Integer) = 0) And (CType(txtレポートTo.Text, Integer) = 9999) Then
                    '抽出条件の設定無し
                    GoTo step12
                End If
                '抽出条件
                .gPara基本(Frm集計明細.mFrm集計明細.抽出条件.Reportグループ).blnWhereFlag = True                              '抽出条件
                ' Report groups use the 4-digit ceiling 9999, the same test as the classification
                ' blocks.
                .gPara基本(Frm集計明細.mFrm集計明細.抽出条件.Reportグループ).lngFrom = CType(txtレポートFrom.Text, Integer)         '開始
                .gPara基本(Frm集計明細.mFrm集計明細.抽出条件.Reportグループ).lngTo = CType(txtレポートTo.Text, Integer)         '終了
            End If
step12:

            'レジ
            '3:抽出条件指定レジグループ
            If gudt項目Data(pInitFile.ﾚｼﾞｸﾞﾙｰﾌﾟ).mintFlag = pFlag.cFlag_ON Then
                '入力値をチェック
                If (CType(txtレジFrom.Text, Integer) = 0) And (CType(txtレジTo.Text, Integer) = 9999) Then
                    '抽出条件の設定無し
                    GoTo step13
                End If
                '抽出条件
                .gPara基本(Frm集計明細.mFrm集計明細.抽出条件.Regｸﾞﾙｰﾌﾟ).blnWhereFlag = True                              '抽出条件
                ' Register groups follow the same 0 to 9999 rule as report groups.
                .gPara基本(Frm集計明細.mFrm集計明細.抽出条件.Regｸﾞﾙｰﾌﾟ).lngFrom = CType(txtレジFrom.Text, Integer)         '開始
                .gPara基本(Frm集計明細.mFrm集計明細.抽出条件.Regｸﾞﾙｰﾌﾟ).lngTo = CType(txtレジTo.Text, Integer)         '終了
            End If
' Every label sits just after its block's End If, so each GoTo skips only its own assignments.
' Nothing here runs a query; gFrm集計明細 is only filled.
step13:
        End With
    End Sub

#End Region


End Class
