''' <summary>
''' MT1502 部門別売上日報 共通モジュール。各画面・帳票が共有するグローバル変数、構造体、列挙体を持つ。
''' </summary>
Module ModMT1502_Main

#Region "列挙体"
    ''' <summary>項目番号（開始）</summary>
    Public Enum gudtKmFr
        店舗 = 1
        仕入先 = 7
        商品 = 9
        委託 = 13
    End Enum

    ''' <summary>項目番号（終了）</summary>
    Public Enum gudtKmTo
        店舗 = 1
        仕入先 = 7
        商品 = 9
        委託 = 13
    End Enum

    ''' <summary>画面定義の項目番号</summary>
    Public Enum pInitFile
        処理店舗 = 1
        大分類 = 4
        分類 = 5
        部門 = 6
        仕入先 = 7
        ﾒｰｶｰ = 8
        商品 = 9
        得意先 = 10
        担当者 = 11
        ｸﾗｽ = 12
        委託 = 13
        ﾚﾎﾟｰﾄｸﾞﾙｰﾌﾟ = 14
        ﾚｼﾞｸﾞﾙｰﾌﾟ = 15
    End Enum

    ''' <summary>画面定義のフラグ値</summary>
    Public Enum pFlag
        ''' <summary>
        ''' mintFlag values of gudt項目Data entries are compared with cFlag_OFF. For an item set to
        ''' it, the product lookup sends a fixed 0 to 9999 range instead of reading that item's text
        ''' boxes.
        ''' </summary>
        cFlag_OFF = 0
        cFlag_ON = 1
    End Enum
#End Region

#Region "構造体"
    ''' <summary>画面定義の範囲項目（0:タイトル 1〜15:各項目）</summary>
    Public Structure udt項目Data
        Public mstrName As String
        Public mintFlag As Integer
        Public mintKey As Integer
        ''' <summary>
        ''' mintPosX and mintPosY place the month calendar for the year-month and date items. The
        ''' left edge adds C_Left_B for the From box or C_Left_E for the To box.
        ''' </summary>
        Public mintPosX As Integer
        Public mintPosY As Integer
        Public mintIndex As Integer
        Public mintTabStop As Integer
        ''' <summary>
        ''' Decides what the Home key opens. 900 shows the month calendar. Values below 900 go to
        ''' the lookup dialog as its master kind, and 101 also limits that lookup by the category
        ''' and department ranges. subタグ処理 opens nothing when this is 0 or less.
        ''' </summary>
        Public mintHome As Integer
        Public mintOrder As Integer
        Public mintNoteFlag As Integer
        Public mstrNoteContents As String
        ''' <summary>
        ''' 0 means the item is a single value rather than a range. After a calendar pick the To box
        ''' is filled from From, and product lookups use the From value for both ends.
        ''' </summary>
        Public mintToTxtFlag As Integer
        Public mlngInitFrom As Long
        Public mlngInitTo As Long
        Public mintNnsMaxByte As Integer
        ''' <summary>
        ''' 1 copies a code and name picked for the From box into the To box and its label too.
        ''' </summary>
        Public mintCopyFlag As Integer
        Public mstrMemo1 As String
        Public mstrMemo2 As String
    End Structure

    ''' <summary>画面定義のチェックボックス・ラジオボタン群</summary>
    Public Structure udtボックス項目Data
        Public mintFlag As Integer
        Public mstrGbxNm As String
        Public mintLocationX As Integer
        Public mintLocationY As Integer
        Public mintSizeWidth As Integer
        Public mintSizeHeight As Integer
        ''' <summary>
        ''' Each of the six check entries carries its own flag, X, Y and text. The location and size
        ''' fields above place the enclosing group box.
        ''' </summary>
        Public mblnchkNm1Flag As Boolean
        Public mintchkNm1_X As Integer
        Public mintchkNm1_Y As Integer
        Public mstrchkNm1 As String
        Public mblnchkNm2Flag As Boolean
        Public mintchkNm2_X As Integer
        Public mintchkNm2_Y As Integer
        Public mstrchkNm2 As String
        Public mblnchkNm3Flag As Boolean
        Public mintchkNm3_X As Integer
        Public mintchkNm3_Y As Integer
        Public mstrchkNm3 As String
        Public mblnchkNm4Flag As Boolean
        Public mintchkNm4_X As Integer
        Public mintchkNm4_Y As Integer
        Public mstrchkNm4 As String
        Public mblnchkNm5Flag As Boolean
        Public mintchkNm5_X As Integer
        Public mintchkNm5_Y As Integer
        Public mstrchkNm5 As String
        Public mblnchkNm6Flag As Boolean
        Public mintchkNm6_X As Integer
        Public mintchkNm6_Y As Integer
        Public mstrchkNm6 As String
    End Structure

    ''' <summary>帳票ヘッダー（列見出し 1〜30）</summary>
    Public Structure udt帳票ヘッダー項目Data
        ''' <summary>
        ''' Holds thirty column headings per entry. gudt帳票ヘッダー項目Data holds five such entries,
        ''' indexes 0 to 4.
        ''' </summary>
        Public mstrHeaderNm1 As String
        Public mstrHeaderNm2 As String
        Public mstrHeaderNm3 As String
        Public mstrHeaderNm4 As String
        Public mstrHeaderNm5 As String
        Public mstrHeaderNm6 As String
        Public mstrHeaderNm7 As String
        Public mstrHeaderNm8 As String
        Public mstrHeaderNm9 As String
        Public mstrHeaderNm10 As String
        Public mstrHeaderNm11 As String
        Public mstrHeaderNm12 As String
        Public mstrHeaderNm13 As String
        Public mstrHeaderNm14 As String
        Public mstrHeaderNm15 As String
        Public mstrHeaderNm16 As String
        Public mstrHeaderNm17 As String
        Public mstrHeaderNm18 As String
        Public mstrHeaderNm19 As String
        Public mstrHeaderNm20 As String
        Public mstrHeaderNm21 As String
        Public mstrHeaderNm22 As String
        Public mstrHeaderNm23 As String
        Public mstrHeaderNm24 As String
        Public mstrHeaderNm25 As String
        Public mstrHeaderNm26 As String
        Public mstrHeaderNm27 As String
        Public mstrHeaderNm28 As String
        Public mstrHeaderNm29 As String
        Public mstrHeaderNm30 As String
    End Structure

    ''' <summary>コマンドライン項目</summary>
    Public Structure udtCommandData
        Public mstrConnand As String
    End Structure

    ''' <summary>集計明細の１行分</summary>
    Public Structure udtItemData
        ''' <summary>
        ''' One summary row: store, major category, category and department codes, followed by
        ''' Decimal quantity and amount totals.
        ''' </summary>
        Public intTENPO As Integer
        Public intDbnri As Integer
        Public intbunri As Integer
        Public intBumon As Integer
        Public decKosu As Decimal
        Public decUrkei As Decimal
        Public decNebiki As Decimal
        Public decAra_Kin As Decimal
        Public decYosan As Decimal
        Public decZennenUri As Decimal
        Public decKyaku As Decimal
        Public decSzai_Ta_Dkei As Decimal
        Public decSsir_Dkei As Decimal
        Public decSido_Dkei As Decimal
        Public decSUri_Dkei As Decimal
    End Structure
#End Region

#Region "共通オブジェクト"
    ''' <summary>
    ''' Created once and shared by every form and report in the program. The CSV export uses
    ''' gobjCommDB both for message texts and for writing each line.
    ''' </summary>
    Public gobjCommDB As New clsCommDB.mclsCommDB
    Public gobjTenpo As New clsTENPO.mclsTENPO
    Public gobjDbnri As New clsDBNRI.mclsDBNRI
    Public gobjBunri As New clsBUNRI.mclsBUNRI
    Public gobjBumon As New clsBUMON.mclsBUMON
    Public gobjTanto As New clsTANTO.mclsTANTO
    Public gobjSiire As New clsSIIRE.mclsSIIRE
    Public gobjMaker As New clsMAKER.mclsMAKER
    Public gobjSyohn As New clsSYOHN.mclsSYOHN
    Public gobjKmf As New clsKMF.mclsKMF
    Public gobjClass As New clsCLASS.mclsCLASS
    Public gobjRegmf As New clsREGMF.mclsREGMF
    Public gobjSystm As New clsSYSTM.mclsSYSTM
    ''' <summary>
    ''' A single lookup dialog is reused for every Home-key search. Its filter fields therefore have
    ''' to be reset before each ShowDialog, or a previous search's limits stay in place.
    ''' </summary>
    Public gFrmMs_Get As New frmMASTER_GET.mfrmMASTER_GET
    Public gFrm集計明細 As New Frm集計明細.mFrm集計明細
    Public gobj日付管理 As New DORRIVAN_CLS.cls日付管理
    Public gobjPassWord As New cls共通処理.mfrmPassWord
    ''' <summary>画面が自分で開く前の、閉じた接続</summary>
    Public mcnnMate As New Npgsql.NpgsqlConnection
    ''' <summary>帳票から進捗を表示するファンクションパネル</summary>
    Public gcntFP As cntFkeyPanel.cntFkeyPanel
    ''' <summary>
    ''' Set to the processing-type label's handle at the start of every function-key action.
    ''' </summary>
    Public gHandle As IntPtr
#End Region

#Region "ワークテーブル"
    ''' <summary>
    ''' Rebuilt by subMainDataTable_Set with the primary key TENPO then BUMON, so Rows.Find on it
    ''' needs both values in that order.
    ''' </summary>
    Public gdtbMain As New DataTable
    ''' <summary>
    ''' Searched with a four-part key (store, 0, 0, department) for the daily and monthly customer
    ''' counts D_KYAKU and M_KYAKU. A missing row writes 0.
    ''' </summary>
    Public gdtbKyaku As New DataTable
    ''' <summary>
    ''' Store totals keyed by store code alone. Its M_URKEI and M_ZAIKO are the divisors for the
    ''' sales-share and stock-share percentages.
    ''' </summary>
    Public gdtbTenpoTotal As New DataTable
    ''' <summary>
    ''' Name tables are searched with a one-column key, and their NM column supplies the name
    ''' written after a code. A missing row writes message 87 instead.
    ''' </summary>
    Public gdtbTenpo As New DataTable
    Public gdtbDbnri As New DataTable
    Public gdtbBunri As New DataTable
    Public gdtbBumon As New DataTable
    Public gdtbSiire As New DataTable
    Public gdtbMaker As New DataTable
    Public gdtbSyohn As New DataTable
    Public gdtbKmf As New DataTable
    Public gdtbTanto As New DataTable
    Public gdtbClass As New DataTable
#End Region

#Region "共通設定ファイルの値"
    ''' <summary>
    ''' Passed to the lookup dialog as the company code on every master search.
    ''' </summary>
    Public gintIni会社 As Integer
    Public gintIni店舗 As Integer
    Public gstrIni名称 As String
    Public gintIni端末 As Integer
    Public gstrIni端末名称 As String
    Public glngIni担当者 As Long
    Public gintInt複数起動 As Integer
    Public gstrIniオラクル As String
    Public gstrIniCSV_READ_PATH As String
    Public gstrIniCSV_READ_PATHLast As String
    Public gintIniCSV_READ_Last As Integer
    Public gstrIniCSV_WRITE_PATH As String
    Public gstrIniCSV_WRITE_PATHLast As String
    Public gintIniCSV_WRITE_Last As Integer
    Public gstrIniEXCEL_PATH As String
    Public gstrIniPDF_PATH As String
    Public gstrIniLOG_PATH As String
    Public gstrIniLOG As String
    Public gintIni端末Level As Integer
    Public gintIni担当Level As Integer
    Public gintIniメンテMode As Integer
    Public gblnIni実行chk As Boolean
    Public gintIniSuperPassWord As Integer
    Public gintIniPrintNo As Integer
    Public gintIni検索 As Integer
    ''' <summary>
    ''' The product lookup checks for 99999. When the store item also has a To box, From and To
    ''' stores must then be equal. Any other value uses the From store directly.
    ''' </summary>
    Public gintIni処理店舗 As Integer
    Public gstrIniプリンター As String
    ''' <summary>
    ''' 1 to 7 select Sunday to Saturday as the calendar's first day. Any other value leaves the
    ''' calendar's setting as it was.
    ''' </summary>
    Public gintIni週開始曜日 As Integer
#End Region

#Region "プログラム情報"
    ''' <summary>
    ''' Passed to the CSV writer with every line written.
    ''' </summary>
    Public gstrPGMID As String = "MT1502"
    Public gstrVER As String = "1.0.0"
    Public gstrName As String = "部門別売上日報"
    Public gHeaderTitle As String = ""
    Public gstrPrinterNm As String = ""
    Public gstrAPL_PATH As String = ""
    ''' <summary>
    ''' An eight-digit year-month-day number. Formatting with 0000/00/00 puts slashes after the
    ''' fourth and sixth digits, and the result is the fallback when a date box cannot be read.
    ''' </summary>
    Public gintSTART_Date As Integer
    Public gintSTART_Time As Integer
    Public gint期首 As Integer
    Public gint締日 As Integer
    ''' <summary>1:表示 2:即印字 3:ＰＤＦ</summary>
    Public gintPrintType As Integer
    ''' <summary>
    ''' All four are cleared at the start of every function-key action, then at most one is set to 1
    ''' from the checked radio button. The CSV export writes department columns for flag 1 and
    ''' category columns for flag 2.
    ''' </summary>
    Public gintRbnFlag1 As Integer
    Public gintRbnFlag2 As Integer
    Public gintRbnFlag3 As Integer
    Public gintRbnFlag4 As Integer
    Public gblnItemTenpo As Boolean
    Public gblnAllTenpo As Boolean
#End Region

#Region "ファンクションキーの色"
    ''' <summary>
    ''' Background and text colours for the function keys, paired by output kind: display, immediate
    ''' print, PDF and CSV.
    ''' </summary>
    Public gcolB表示 As Color = Color.LightSkyBlue
    Public gcolF表示 As Color = Color.Black
    Public gcolB即印字 As Color = Color.LightGreen
    Public gcolF即印字 As Color = Color.Black
    Public gcolBＰＤＦ As Color = Color.Khaki
    Public gcolFＰＤＦ As Color = Color.Black
    Public gcolBＣＳＶ As Color = Color.Plum
    Public gcolFＣＳＶ As Color = Color.Black
#End Region

#Region "画面定義"
    ''' <summary>
    ''' Index 0 is the title and 1 to 15 are the items. When the active control's tag matches no
    ''' item, subタグ処理 reads index 0, so entry 0's mintHome decides that case.
    ''' </summary>
    Public gudt項目Data(15) As udt項目Data
    ''' <summary>
    ''' An upper bound of 2 gives three groups each for check boxes and radio buttons.
    ''' </summary>
    Public gudtチェックボックス項目Data(2) As udtボックス項目Data
    Public gudtラジオボックス項目Data(2) As udtボックス項目Data
    Public gudt帳票ヘッダー項目Data(4) As udt帳票ヘッダー項目Data
    ''' <summary>
    ''' Six command-line entries, indexes 0 to 5.
    ''' </summary>
    Public gudtCommandData(5) As udtCommandData
    Public gItemData As udtItemData
#End Region

End Module
