Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document

''' <summary>
''' Sales analysis report. The layout is loaded from the embedded .rpx, and FetchData reads one
''' gdtbMain row per detail. Names and customer counts come from the global master tables, store
''' totals from gdtbTenpoTotal, and the subtotal percentages are computed in the three group
''' footers.
''' </summary>
Public Class RptMT1502_Out
    Inherits DataDynamics.ActiveReports.ActiveReport

    ''' <summary>
    ''' Index of the next gdtbMain row that FetchData reads. After each call it also equals the
    ''' number of rows already handed to the report, and row mintI - 1 is the row whose amounts the
    ''' next call adds to the subtotal sums. Nothing in the class sets it back to 0, so if
    ''' DataInitialize and FetchData ran again on the same object, the first fetch would return EOF.
    ''' </summary>
    Private mintI As Integer = 0     'データテーブル進行カウンタ
    ''' <summary>
    ''' Row counter for alternate shading. Starting at 1 leaves the first detail row unshaded and
    ''' shades every second row.
    ''' </summary>
    Private i As Integer = 1
    Private mintGyo As Integer       'ディテールデータカウント
    Private mintDataMax As Integer   'データテーブル件数
    ''' <summary>
    ''' Taken from gdtbMain.Rows.Count when the report object is created, so gdtbMain must already
    ''' be filled before New runs. Rows added later are never printed. FetchData stops after this
    ''' many rows, and it is also the progress bar maximum.
    ''' </summary>
    Private mintDitailMax As Integer = gdtbMain.Rows.Count  'ディテール明細 1頁最大件数
    Private mintMaxPage As Integer   '頁数加算時格納用
    Private mintPage As Integer      '頁数格納用
    Private mbln1LinePrint As Boolean
    ''' <summary>
    ''' Store code of the row FetchData handled one call earlier. The three footer handlers use it
    ''' as the gdtbTenpoTotal key. Take rows 0 and 1 of store 10 and row 2 of store 20: the third
    ''' call sets it to 10 (from row 1) while it loads row 2, so store 10's closing footers still
    ''' look up store 10.
    ''' </summary>
    Private mintTenpo As Integer
    ''' <summary>
    ''' Running sums of ZY_URKEI and M_YOSAN for the current BUNRI group. FetchData adds to them,
    ''' and GrpFBUNRI_Format divides by them and then sets both back to 0.
    ''' </summary>
    Private mdecBunri_ZyUrkei As Decimal
    Private mdecBunri_Yosan As Decimal
    ''' <summary>
    ''' The same running sums for the DBNRI level. Only GrpFDBNRI_Format reads and clears them.
    ''' </summary>
    Private mdecDbnri_ZyUrkei As Decimal
    Private mdecDbnri_Yosan As Decimal
    ''' <summary>
    ''' The same running sums for the store level, read and cleared only in GrpFTENPO_Format.
    ''' </summary>
    Private mdecTenpo_ZyUrkei As Decimal
    Private mdecTenpo_Yosan As Decimal

    ''' <summary>
    ''' Assigning a section to a WithEvents field hooks the Handles clauses below (Detail.Format and
    ''' the three footer Format events). These fields stay Nothing, and none of those handlers
    ''' fires, until InitializeReport sets them.
    ''' </summary>
    Private WithEvents ReportHeader As DataDynamics.ActiveReports.ReportHeader = Nothing
    Public WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader = Nothing
    Private WithEvents GrpHTENPO As DataDynamics.ActiveReports.GroupHeader = Nothing
    Private WithEvents GrpHDBNRI As DataDynamics.ActiveReports.GroupHeader = Nothing
    Private WithEvents GrpHBUNRI As DataDynamics.ActiveReports.GroupHeader = Nothing
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail = Nothing
    Private WithEvents GrpFBUNRI As DataDynamics.ActiveReports.GroupFooter = Nothing
    Private WithEvents GrpFDBNRI As DataDynamics.ActiveReports.GroupFooter = Nothing
    Private WithEvents GrpFTENPO As DataDynamics.ActiveReports.GroupFooter = Nothing
    Private WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter = Nothing
    Private WithEvents ReportFooter As DataDynamics.ActiveReports.ReportFooter = Nothing
    Private txtHead As DataDynamics.ActiveReports.TextBox
    Private lblDATE As DataDynamics.ActiveReports.Label
    Private Label1 As DataDynamics.ActiveReports.Label
    Private Label3 As DataDynamics.ActiveReports.Label
    Private Label4 As DataDynamics.ActiveReports.Label
    Private txtPGMID As DataDynamics.ActiveReports.TextBox
    Private txtVer As DataDynamics.ActiveReports.TextBox
    Private txtSEQ As DataDynamics.ActiveReports.TextBox
    Private txtPage As DataDynamics.ActiveReports.TextBox
    Private txtTotalPage As DataDynamics.ActiveReports.TextBox
    Private Label5 As DataDynamics.ActiveReports.Label
    Private Label6 As DataDynamics.ActiveReports.Label
    Private Line1 As DataDynamics.ActiveReports.Line
    Private Label19 As DataDynamics.ActiveReports.Label
    Private lblTENPOCD As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' The detail bookmark reads this label, but it belongs to PageHeader (index 15), not to
    ''' Detail. The bookmark's store name is therefore whatever text this page-header label holds
    ''' when the row formats.
    ''' </summary>
    Private lblTENPONM As DataDynamics.ActiveReports.Label
    Private lblH1 As DataDynamics.ActiveReports.Label
    Private lblH2 As DataDynamics.ActiveReports.Label
    Private lblH3 As DataDynamics.ActiveReports.Label
    Private lblH4 As DataDynamics.ActiveReports.Label
    Private lblH5 As DataDynamics.ActiveReports.Label
    Private lblH6 As DataDynamics.ActiveReports.Label
    Private lblH7 As DataDynamics.ActiveReports.Label
    Private lblH8 As DataDynamics.ActiveReports.Label
    Private lblH9 As DataDynamics.ActiveReports.Label
    Private lblH10 As DataDynamics.ActiveReports.Label
    Private lblH11 As DataDynamics.ActiveReports.Label
    Private lblH12 As DataDynamics.ActiveReports.Label
    Private lblH13 As DataDynamics.ActiveReports.Label
    Private lblH14 As DataDynamics.ActiveReports.Label
    Private lblH15 As DataDynamics.ActiveReports.Label
    Private lblH16 As DataDynamics.ActiveReports.Label
    Private lblH17 As DataDynamics.ActiveReports.Label
    Private lblH18 As DataDynamics.ActiveReports.Label
    Private lblH19 As DataDynamics.ActiveReports.Label
    Private lblH20 As DataDynamics.ActiveReports.Label
    Private lblH21 As DataDynamics.ActiveReports.Label
    Private lblH22 As DataDynamics.ActiveReports.Label
    Private lblH23 As DataDynamics.ActiveReports.Label
    Private lblH24 As DataDynamics.ActiveReports.Label
    Private lblH25 As DataDynamics.ActiveReports.Label
    Private lblH26 As DataDynamics.ActiveReports.Label
    Private lblH27 As DataDynamics.ActiveReports.Label
    Private lblH28 As DataDynamics.ActiveReports.Label
    Private lblH29 As DataDynamics.ActiveReports.Label
    Private lblH30 As DataDynamics.ActiveReports.Label
    Private lbl1 As DataDynamics.ActiveReports.Label
    Private lbl2 As DataDynamics.ActiveReports.Label
    Private lbl3 As DataDynamics.ActiveReports.Label
    Private lbl4 As DataDynamics.ActiveReports.Label
    Private lbl5 As DataDynamics.ActiveReports.Label
    Private lbl6 As DataDynamics.ActiveReports.Label
    Private lbl1Kara As DataDynamics.ActiveReports.Label
    Private lbl2Kara As DataDynamics.ActiveReports.Label
    Private lbl4Kara As DataDynamics.ActiveReports.Label
    Private lbl3Kara As DataDynamics.ActiveReports.Label
    Private lbl1From As DataDynamics.ActiveReports.Label
    Private lbl1To As DataDynamics.ActiveReports.Label
    Private lbl2From As DataDynamics.ActiveReports.Label
    Private lbl2To As DataDynamics.ActiveReports.Label
    Private lbl3From As DataDynamics.ActiveReports.Label
    Private lbl4From As DataDynamics.ActiveReports.Label
    Private lbl3To As DataDynamics.ActiveReports.Label
    Private lbl4To As DataDynamics.ActiveReports.Label
    Private lbl5Kara As DataDynamics.ActiveReports.Label
    Private lbl6Kara As DataDynamics.ActiveReports.Label
    Private lbl5From As DataDynamics.ActiveReports.Label
    Private lbl6From As DataDynamics.ActiveReports.Label
    Private lbl5To As DataDynamics.ActiveReports.Label
    Private lbl6To As DataDynamics.ActiveReports.Label
    Private lbl7 As DataDynamics.ActiveReports.Label
    Private lbl8 As DataDynamics.ActiveReports.Label
    Private lbl7Kara As DataDynamics.ActiveReports.Label
    Private lbl8Kara As DataDynamics.ActiveReports.Label
    Private lbl7From As DataDynamics.ActiveReports.Label
    Private lbl8From As DataDynamics.ActiveReports.Label
    Private lbl7To As DataDynamics.ActiveReports.Label
    Private lbl8To As DataDynamics.ActiveReports.Label
    Private lbl9 As DataDynamics.ActiveReports.Label
    Private lbl10 As DataDynamics.ActiveReports.Label
    Private lbl9Kara As DataDynamics.ActiveReports.Label
    Private lbl9From As DataDynamics.ActiveReports.Label
    Private lbl10From As DataDynamics.ActiveReports.Label
    Private lbl9To As DataDynamics.ActiveReports.Label
    Private lbl10To As DataDynamics.ActiveReports.Label
    Private lbl10Kara As DataDynamics.ActiveReports.Label
    Private LineHead As DataDynamics.ActiveReports.Line
    Private lbl12 As DataDynamics.ActiveReports.Label
    Private lbl11 As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' Detail_Format reads the text of lblTENPO, lblBUMON and lblBUMONNM from this group of detail
    ''' labels to build the store-and-department bookmark.
    ''' </summary>
    Private lblD_URKEI As DataDynamics.ActiveReports.Label
    Private lblBUMONNM As DataDynamics.ActiveReports.Label
    Private lblBUMON As DataDynamics.ActiveReports.Label
    Private lblTENPO As DataDynamics.ActiveReports.Label
    Private lblD_KOSU As DataDynamics.ActiveReports.Label
    Private lblD_KYAKU As DataDynamics.ActiveReports.Label
    Private lblD_NEBIKI As DataDynamics.ActiveReports.Label
    Private lblM_URKEI As DataDynamics.ActiveReports.Label
    Private lblM_KYAKU As DataDynamics.ActiveReports.Label
    Private lblM_NEBIKI As DataDynamics.ActiveReports.Label
    Private lblM_KOUSEI As DataDynamics.ActiveReports.Label
    Private lblM_ZENNEN As DataDynamics.ActiveReports.Label
    Private lblM_TASSEI As DataDynamics.ActiveReports.Label
    Private lblM_ARA_KIN As DataDynamics.ActiveReports.Label
    Private lblM_ZAIKO As DataDynamics.ActiveReports.Label
    Private lblM_ARA As DataDynamics.ActiveReports.Label
    Private lblM_ZAIKO_KOUSEI As DataDynamics.ActiveReports.Label
    Private Label As DataDynamics.ActiveReports.Label
    Private Label7 As DataDynamics.ActiveReports.Label
    Private Label8 As DataDynamics.ActiveReports.Label
    Private Label9 As DataDynamics.ActiveReports.Label
    Private lblBUNRINM As DataDynamics.ActiveReports.Label
    Private lblBUNRI As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' Of the GrpFBUNRI text boxes, txtM_URKEI_BUNRI, txtM_ARA_KIN_BUNRI and txtM_ZAIKO_BUNRI are
    ''' read back as numbers in GrpFBUNRI_Format. The KOUSEI, ZENNEN, TASSEI, ARA and ZAIKO_KOUSEI
    ''' boxes get their Text written there.
    ''' </summary>
    Private txtM_ZAIKO_KOUSEI_BUNRI As DataDynamics.ActiveReports.TextBox
    Private txtM_ZAIKO_BUNRI As DataDynamics.ActiveReports.TextBox
    Private txtM_ARA_BUNRI As DataDynamics.ActiveReports.TextBox
    Private txtM_ARA_KIN_BUNRI As DataDynamics.ActiveReports.TextBox
    Private txtM_TASSEI_BUNRI As DataDynamics.ActiveReports.TextBox
    Private txtM_ZENNEN_BUNRI As DataDynamics.ActiveReports.TextBox
    Private txtM_KOUSEI_BUNRI As DataDynamics.ActiveReports.TextBox
    Private txtM_NEBIKI_BUNRI As DataDynamics.ActiveReports.TextBox
    Private txtM_KYAKU_BUNRI As DataDynamics.ActiveReports.TextBox
    Private txtM_URKEI_BUNRI As DataDynamics.ActiveReports.TextBox
    Private txtD_NEBIKI_BUNRI As DataDynamics.ActiveReports.TextBox
    Private txtD_KYAKU_BUNRI As DataDynamics.ActiveReports.TextBox
    Private txtD_KOSU_BUNRI As DataDynamics.ActiveReports.TextBox
    Private txtD_URKEI_BUNRI As DataDynamics.ActiveReports.TextBox
    Private lblSUB_TOTAL As DataDynamics.ActiveReports.Label
    Private Line2 As DataDynamics.ActiveReports.Line
    Private lblDBNRINM As DataDynamics.ActiveReports.Label
    Private lblDBNRI As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' The DBNRI footer text boxes follow the same split: the URKEI, ARA_KIN and ZAIKO boxes are
    ''' parsed in GrpFDBNRI_Format, and the five percentage boxes are overwritten by it.
    ''' </summary>
    Private txtM_ZAIKO_KOUSEI_DBNRI As DataDynamics.ActiveReports.TextBox
    Private txtM_ZAIKO_DBNRI As DataDynamics.ActiveReports.TextBox
    Private txtM_ARA_DBNRI As DataDynamics.ActiveReports.TextBox
    Private txtM_ARA_KIN_DBNRI As DataDynamics.ActiveReports.TextBox
    Private txtM_TASSEI_DBNRI As DataDynamics.ActiveReports.TextBox
    Private txtM_ZENNEN_DBNRI As DataDynamics.ActiveReports.TextBox
    Private txtM_KOUSEI_DBNRI As DataDynamics.ActiveReports.TextBox
    Private txtM_NEBIKI_DBNRI As DataDynamics.ActiveReports.TextBox
    Private txtM_KYAKU_DBNRI As DataDynamics.ActiveReports.TextBox
    Private txtM_URKEI_DBNRI As DataDynamics.ActiveReports.TextBox
    Private txtD_NEBIKI_DBNRI As DataDynamics.ActiveReports.TextBox
    Private txtD_KYAKU_DBNRI As DataDynamics.ActiveReports.TextBox
    Private txtD_KOSU_DBNRI As DataDynamics.ActiveReports.TextBox
    Private txtD_URKEI_DBNRI As DataDynamics.ActiveReports.TextBox
    Private Label11 As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' The store footer boxes split the same way for GrpFTENPO_Format.
    ''' </summary>
    Private txtM_ZAIKO_TENPO As DataDynamics.ActiveReports.TextBox
    Private txtD_URKEI_TENPO As DataDynamics.ActiveReports.TextBox
    Private txtD_KOSU_TENPO As DataDynamics.ActiveReports.TextBox
    Private txtD_KYAKU_TENPO As DataDynamics.ActiveReports.TextBox
    Private txtD_NEBIKI_TENPO As DataDynamics.ActiveReports.TextBox
    Private txtM_URKEI_TENPO As DataDynamics.ActiveReports.TextBox
    Private txtM_KYAKU_TENPO As DataDynamics.ActiveReports.TextBox
    Private txtM_NEBIKI_TENPO As DataDynamics.ActiveReports.TextBox
    Private txtM_KOUSEI_TENPO As DataDynamics.ActiveReports.TextBox
    Private txtM_ZENNEN_TENPO As DataDynamics.ActiveReports.TextBox
    Private txtM_TASSEI_TENPO As DataDynamics.ActiveReports.TextBox
    Private txtM_ARA_KIN_TENPO As DataDynamics.ActiveReports.TextBox
    Private txtM_ARA_TENPO As DataDynamics.ActiveReports.TextBox
    Private txtM_ZAIKO_KOUSEI_TENPO As DataDynamics.ActiveReports.TextBox
    Private Label2 As DataDynamics.ActiveReports.Label
    Private Line4 As DataDynamics.ActiveReports.Line
    Private Line3 As DataDynamics.ActiveReports.Line

    ''' <summary>
    ''' The layout and control bindings are loaded here, so the report's sections exist before
    ''' DataInitialize runs.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        ' Field initializers, including mintDitailMax, have already run at this point, because VB
        ' runs them right after MyBase.New. InitializeReport must come before any code touches a
        ' section or control field, since all of them are Nothing until it binds them.
        InitializeReport()
        mintGyo = 0
    End Sub

    ''' <summary>
    ''' Loads the layout from the embedded resource named by the string, then binds the section and
    ''' control fields to what it loaded. It touches only the layout and these fields, not the data
    ''' counters or sums.
    ''' </summary>
    Public Sub InitializeReport()
        '==========================================================================================
        '   機能：初期設定
        '   引数：無し
        '   戻値：無し
        '==========================================================================================

        'レイアウト情報読み込み
        Me.LoadLayout(Me.GetType(), "MT1502.RptMT1502_Out.rpx")
        ' These section names must match the section names in the .rpx layout exactly, or the
        ' lookup finds no section and every later Controls access fails.
        Me.ReportHeader = CType(Me.Sections("ReportHeader"), DataDynamics.ActiveReports.ReportHeader)
        Me.PageHeader = CType(Me.Sections("PageHeader"), DataDynamics.ActiveReports.PageHeader)
        Me.GrpHTENPO = CType(Me.Sections("GrpHTENPO"), DataDynamics.ActiveReports.GroupHeader)
        Me.GrpHDBNRI = CType(Me.Sections("GrpHDBNRI"), DataDynamics.ActiveReports.GroupHeader)
        Me.GrpHBUNRI = CType(Me.Sections("GrpHBUNRI"), DataDynamics.ActiveReports.GroupHeader)
        Me.Detail = CType(Me.Sections("Detail"), DataDynamics.ActiveReports.Detail)
        Me.GrpFBUNRI = CType(Me.Sections("GrpFBUNRI"), DataDynamics.ActiveReports.GroupFooter)
        Me.GrpFDBNRI = CType(Me.Sections("GrpFDBNRI"), DataDynamics.ActiveReports.GroupFooter)
        Me.GrpFTENPO = CType(Me.Sections("GrpFTENPO"), DataDynamics.ActiveReports.GroupFooter)
        Me.PageFooter = CType(Me.Sections("PageFooter"), DataDynamics.ActiveReports.PageFooter)
        Me.ReportFooter = CType(Me.Sections("ReportFooter"), DataDynamics.ActiveReports.ReportFooter)
        ' Controls are bound by their position in the section's Controls list, not by name.
        ' Reordering, adding or removing controls in the .rpx layout shifts every later index, so
        ' a cast then fails or binds the wrong control.
        Me.txtHead = CType(Me.PageHeader.Controls(0), DataDynamics.ActiveReports.TextBox)
        Me.lblDATE = CType(Me.PageHeader.Controls(1), DataDynamics.ActiveReports.Label)
        Me.Label1 = CType(Me.PageHeader.Controls(2), DataDynamics.ActiveReports.Label)
        Me.Label3 = CType(Me.PageHeader.Controls(3), DataDynamics.ActiveReports.Label)
        Me.Label4 = CType(Me.PageHeader.Controls(4), DataDynamics.ActiveReports.Label)
        Me.txtPGMID = CType(Me.PageHeader.Controls(5), DataDynamics.ActiveReports.TextBox)
        Me.txtVer = CType(Me.PageHeader.Controls(6), DataDynamics.ActiveReports.TextBox)
        Me.txtSEQ = CType(Me.PageHeader.Controls(7), DataDynamics.ActiveReports.TextBox)
        Me.txtPage = CType(Me.PageHeader.Controls(8), DataDynamics.ActiveReports.TextBox)
        Me.txtTotalPage = CType(Me.PageHeader.Controls(9), DataDynamics.ActiveReports.TextBox)
        Me.Label5 = CType(Me.PageHeader.Controls(10), DataDynamics.ActiveReports.Label)
        Me.Label6 = CType(Me.PageHeader.Controls(11), DataDynamics.ActiveReports.Label)
        Me.Line1 = CType(Me.PageHeader.Controls(12), DataDynamics.ActiveReports.Line)
        Me.Label19 = CType(Me.PageHeader.Controls(13), DataDynamics.ActiveReports.Label)
        Me.lblTENPOCD = CType(Me.PageHeader.Controls(14), DataDynamics.ActiveReports.Label)
        Me.lblTENPONM = CType(Me.PageHeader.Controls(15), DataDynamics.ActiveReports.Label)
        ' lblH1 to lblH30 take indexes 16 to 45 in unbroken order. subヘッダー項目設定処理 writes heading
        ' text into them by number, so moving one label in the layout puts a heading on the wrong
        ' column.
        Me.lblH1 = CType(Me.PageHeader.Controls(16), DataDynamics.ActiveReports.Label)
        Me.lblH2 = CType(Me.PageHeader.Controls(17), DataDynamics.ActiveReports.Label)
        Me.lblH3 = CType(Me.PageHeader.Controls(18), DataDynamics.ActiveReports.Label)
        Me.lblH4 = CType(Me.PageHeader.Controls(19), DataDynamics.ActiveReports.Label)
        Me.lblH5 = CType(Me.PageHeader.Controls(20), DataDynamics.ActiveReports.Label)
        Me.lblH6 = CType(Me.PageHeader.Controls(21), DataDynamics.ActiveReports.Label)
        Me.lblH7 = CType(Me.PageHeader.Controls(22), DataDynamics.ActiveReports.Label)
        Me.lblH8 = CType(Me.PageHeader.Controls(23), DataDynamics.ActiveReports.Label)
        Me.lblH9 = CType(Me.PageHeader.Controls(24), DataDynamics.ActiveReports.Label)
        Me.lblH10 = CType(Me.PageHeader.Controls(25), DataDynamics.ActiveReports.Label)
        Me.lblH11 = CType(Me.PageHeader.Controls(26), DataDynamics.ActiveReports.Label)
        Me.lblH12 = CType(Me.PageHeader.Controls(27), DataDynamics.ActiveReports.Label)
        Me.lblH13 = CType(Me.PageHeader.Controls(28), DataDynamics.ActiveReports.Label)
        Me.lblH14 = CType(Me.PageHeader.Controls(29), DataDynamics.ActiveReports.Label)
        Me.lblH15 = CType(Me.PageHeader.Controls(30), DataDynamics.ActiveReports.Label)
        Me.lblH16 = CType(Me.PageHeader.Controls(31), DataDynamics.ActiveReports.Label)
        Me.lblH17 = CType(Me.PageHeader.Controls(32), DataDynamics.ActiveReports.Label)
        Me.lblH18 = CType(Me.PageHeader.Controls(33), DataDynamics.ActiveReports.Label)
        Me.lblH19 = CType(Me.PageHeader.Controls(34), DataDynamics.ActiveReports.Label)
        Me.lblH20 = CType(Me.PageHeader.Controls(35), DataDynamics.ActiveReports.Label)
        Me.lblH21 = CType(Me.PageHeader.Controls(36), DataDynamics.ActiveReports.Label)
        Me.lblH22 = CType(Me.PageHeader.Controls(37), DataDynamics.ActiveReports.Label)
        Me.lblH23 = CType(Me.PageHeader.Controls(38), DataDynamics.ActiveReports.Label)
        Me.lblH24 = CType(Me.PageHeader.Controls(39), DataDynamics.ActiveReports.Label)
        Me.lblH25 = CType(Me.PageHeader.Controls(40), DataDynamics.ActiveReports.Label)
        Me.lblH26 = CType(Me.PageHeader.Controls(41), DataDynamics.ActiveReports.Label)
        Me.lblH27 = CType(Me.PageHeader.Controls(42), DataDynamics.ActiveReports.Label)
        Me.lblH28 = CType(Me.PageHeader.Controls(43), DataDynamics.ActiveReports.Label)
        Me.lblH29 = CType(Me.PageHeader.Controls(44), DataDynamics.ActiveReports.Label)
        Me.lblH30 = CType(Me.PageHeader.Controls(45), DataDynamics.ActiveReports.Label)
        Me.lbl1 = CType(Me.PageHeader.Controls(46), DataDynamics.ActiveReports.Label)
        Me.lbl2 = CType(Me.PageHeader.Controls(47), DataDynamics.ActiveReports.Label)
        Me.lbl3 = CType(Me.PageHeader.Controls(48), DataDynamics.ActiveReports.Label)
        Me.lbl4 = CType(Me.PageHeader.Controls(49), DataDynamics.ActiveReports.Label)
        Me.lbl5 = CType(Me.PageHeader.Controls(50), DataDynamics.ActiveReports.Label)
        Me.lbl6 = CType(Me.PageHeader.Controls(51), DataDynamics.ActiveReports.Label)
        Me.lbl1Kara = CType(Me.PageHeader.Controls(52), DataDynamics.ActiveReports.Label)
        Me.lbl2Kara = CType(Me.PageHeader.Controls(53), DataDynamics.ActiveReports.Label)
        ' Here lbl4Kara comes at 54, before lbl3Kara at 55, and lbl4From sits between lbl3From and
        ' lbl3To. The indexes follow the control order stored in the layout, not the numbering in
        ' the names.
        Me.lbl4Kara = CType(Me.PageHeader.Controls(54), DataDynamics.ActiveReports.Label)
        Me.lbl3Kara = CType(Me.PageHeader.Controls(55), DataDynamics.ActiveReports.Label)
        Me.lbl1From = CType(Me.PageHeader.Controls(56), DataDynamics.ActiveReports.Label)
        Me.lbl1To = CType(Me.PageHeader.Controls(57), DataDynamics.ActiveReports.Label)
        Me.lbl2From = CType(Me.PageHeader.Controls(58), DataDynamics.ActiveReports.Label)
        Me.lbl2To = CType(Me.PageHeader.Controls(59), DataDynamics.ActiveReports.Label)
        Me.lbl3From = CType(Me.PageHeader.Controls(60), DataDynamics.ActiveReports.Label)
        Me.lbl4From = CType(Me.PageHeader.Controls(61), DataDynamics.ActiveReports.Label)
        Me.lbl3To = CType(Me.PageHeader.Controls(62), DataDynamics.ActiveReports.Label)
        Me.lbl4To = CType(Me.PageHeader.Controls(63), DataDynamics.ActiveReports.Label)
        Me.lbl5Kara = CType(Me.PageHeader.Controls(64), DataDynamics.ActiveReports.Label)
        Me.lbl6Kara = CType(Me.PageHeader.Controls(65), DataDynamics.ActiveReports.Label)
        Me.lbl5From = CType(Me.PageHeader.Controls(66), DataDynamics.ActiveReports.Label)
        Me.lbl6From = CType(Me.PageHeader.Controls(67), DataDynamics.ActiveReports.Label)
        Me.lbl5To = CType(Me.PageHeader.Controls(68), DataDynamics.ActiveReports.Label)
        Me.lbl6To = CType(Me.PageHeader.Controls(69), DataDynamics.ActiveReports.Label)
        Me.lbl7 = CType(Me.PageHeader.Controls(70), DataDynamics.ActiveReports.Label)
        Me.lbl8 = CType(Me.PageHeader.Controls(71), DataDynamics.ActiveReports.Label)
        Me.lbl7Kara = CType(Me.PageHeader.Controls(72), DataDynamics.ActiveReports.Label)
        Me.lbl8Kara = CType(Me.PageHeader.Controls(73), DataDynamics.ActiveReports.Label)
        Me.lbl7From = CType(Me.PageHeader.Controls(74), DataDynamics.ActiveReports.Label)
        Me.lbl8From = CType(Me.PageHeader.Controls(75), DataDynamics.ActiveReports.Label)
        Me.lbl7To = CType(Me.PageHeader.Controls(76), DataDynamics.ActiveReports.Label)
        Me.lbl8To = CType(Me.PageHeader.Controls(77), DataDynamics.ActiveReports.Label)
        Me.lbl9 = CType(Me.PageHeader.Controls(78), DataDynamics.ActiveReports.Label)
        Me.lbl10 = CType(Me.PageHeader.Controls(79), DataDynamics.ActiveReports.Label)
        Me.lbl9Kara = CType(Me.PageHeader.Controls(80), DataDynamics.ActiveReports.Label)
        Me.lbl9From = CType(Me.PageHeader.Controls(81), DataDynamics.ActiveReports.Label)
        Me.lbl10From = CType(Me.PageHeader.Controls(82), DataDynamics.ActiveReports.Label)
        Me.lbl9To = CType(Me.PageHeader.Controls(83), DataDynamics.ActiveReports.Label)
        Me.lbl10To = CType(Me.PageHeader.Controls(84), DataDynamics.ActiveReports.Label)
        Me.lbl10Kara = CType(Me.PageHeader.Controls(85), DataDynamics.ActiveReports.Label)
        Me.LineHead = CType(Me.PageHeader.Controls(86), DataDynamics.ActiveReports.Line)
        Me.lbl12 = CType(Me.PageHeader.Controls(87), DataDynamics.ActiveReports.Label)
        Me.lbl11 = CType(Me.PageHeader.Controls(88), DataDynamics.ActiveReports.Label)
        ' Detail controls take indexes 0 to 20. lblBUMONNM (1), lblBUMON (2) and lblTENPO (3) feed
        ' the bookmark text in Detail_Format.
        Me.lblD_URKEI = CType(Me.Detail.Controls(0), DataDynamics.ActiveReports.Label)
        Me.lblBUMONNM = CType(Me.Detail.Controls(1), DataDynamics.ActiveReports.Label)
        Me.lblBUMON = CType(Me.Detail.Controls(2), DataDynamics.ActiveReports.Label)
        Me.lblTENPO = CType(Me.Detail.Controls(3), DataDynamics.ActiveReports.Label)
        Me.lblD_KOSU = CType(Me.Detail.Controls(4), DataDynamics.ActiveReports.Label)
        Me.lblD_KYAKU = CType(Me.Detail.Controls(5), DataDynamics.ActiveReports.Label)
        Me.lblD_NEBIKI = CType(Me.Detail.Controls(6), DataDynamics.ActiveReports.Label)
        Me.lblM_URKEI = CType(Me.Detail.Controls(7), DataDynamics.ActiveReports.Label)
        Me.lblM_KYAKU = CType(Me.Detail.Controls(8), DataDynamics.ActiveReports.Label)
        Me.lblM_NEBIKI = CType(Me.Detail.Controls(9), DataDynamics.ActiveReports.Label)
        Me.lblM_KOUSEI = CType(Me.Detail.Controls(10), DataDynamics.ActiveReports.Label)
        Me.lblM_ZENNEN = CType(Me.Detail.Controls(11), DataDynamics.ActiveReports.Label)
        Me.lblM_TASSEI = CType(Me.Detail.Controls(12), DataDynamics.ActiveReports.Label)
        Me.lblM_ARA_KIN = CType(Me.Detail.Controls(13), DataDynamics.ActiveReports.Label)
        Me.lblM_ZAIKO = CType(Me.Detail.Controls(14), DataDynamics.ActiveReports.Label)
        Me.lblM_ARA = CType(Me.Detail.Controls(15), DataDynamics.ActiveReports.Label)
        Me.lblM_ZAIKO_KOUSEI = CType(Me.Detail.Controls(16), DataDynamics.ActiveReports.Label)
        Me.Label = CType(Me.Detail.Controls(17), DataDynamics.ActiveReports.Label)
        Me.Label7 = CType(Me.Detail.Controls(18), DataDynamics.ActiveReports.Label)
        Me.Label8 = CType(Me.Detail.Controls(19), DataDynamics.ActiveReports.Label)
        Me.Label9 = CType(Me.Detail.Controls(20), DataDynamics.ActiveReports.Label)
        ' lblBUNRINM (0) and lblBUNRI (1) feed the category bookmark. txtM_URKEI_BUNRI (11),
        ' txtM_ARA_KIN_BUNRI (5) and txtM_ZAIKO_BUNRI (3) are the totals GrpFBUNRI_Format parses,
        ' so binding a different control at those indexes changes the percentages.
        Me.lblBUNRINM = CType(Me.GrpFBUNRI.Controls(0), DataDynamics.ActiveReports.Label)
        Me.lblBUNRI = CType(Me.GrpFBUNRI.Controls(1), DataDynamics.ActiveReports.Label)
        Me.txtM_ZAIKO_KOUSEI_BUNRI = CType(Me.GrpFBUNRI.Controls(2), DataDynamics.ActiveReports.TextBox)
        Me.txtM_ZAIKO_BUNRI = CType(Me.GrpFBUNRI.Controls(3), DataDynamics.ActiveReports.TextBox)
        Me.txtM_ARA_BUNRI = CType(Me.GrpFBUNRI.Controls(4), DataDynamics.ActiveReports.TextBox)
        Me.txtM_ARA_KIN_BUNRI = CType(Me.GrpFBUNRI.Controls(5), DataDynamics.ActiveReports.TextBox)
        Me.txtM_TASSEI_BUNRI = CType(Me.GrpFBUNRI.Controls(6), DataDynamics.ActiveReports.TextBox)
        Me.txtM_ZENNEN_BUNRI = CType(Me.GrpFBUNRI.Controls(7), DataDynamics.ActiveReports.TextBox)
        Me.txtM_KOUSEI_BUNRI = CType(Me.GrpFBUNRI.Controls(8), DataDynamics.ActiveReports.TextBox)
        Me.txtM_NEBIKI_BUNRI = CType(Me.GrpFBUNRI.Controls(9), DataDynamics.ActiveReports.TextBox)
        Me.txtM_KYAKU_BUNRI = CType(Me.GrpFBUNRI.Controls(10), DataDynamics.ActiveReports.TextBox)
        Me.txtM_URKEI_BUNRI = CType(Me.GrpFBUNRI.Controls(11), DataDynamics.ActiveReports.TextBox)
        Me.txtD_NEBIKI_BUNRI = CType(Me.GrpFBUNRI.Controls(12), DataDynamics.ActiveReports.TextBox)
        Me.txtD_KYAKU_BUNRI = CType(Me.GrpFBUNRI.Controls(13), DataDynamics.ActiveReports.TextBox)
        Me.txtD_KOSU_BUNRI = CType(Me.GrpFBUNRI.Controls(14), DataDynamics.ActiveReports.TextBox)
        Me.txtD_URKEI_BUNRI = CType(Me.GrpFBUNRI.Controls(15), DataDynamics.ActiveReports.TextBox)
        Me.lblSUB_TOTAL = CType(Me.GrpFBUNRI.Controls(16), DataDynamics.ActiveReports.Label)
        ' Line2 (index 17) is the category separator that sub検索条件設定処理 can hide.
        Me.Line2 = CType(Me.GrpFBUNRI.Controls(17), DataDynamics.ActiveReports.Line)
        Me.lblDBNRINM = CType(Me.GrpFDBNRI.Controls(0), DataDynamics.ActiveReports.Label)
        Me.lblDBNRI = CType(Me.GrpFDBNRI.Controls(1), DataDynamics.ActiveReports.Label)
        Me.txtM_ZAIKO_KOUSEI_DBNRI = CType(Me.GrpFDBNRI.Controls(2), DataDynamics.ActiveReports.TextBox)
        Me.txtM_ZAIKO_DBNRI = CType(Me.GrpFDBNRI.Controls(3), DataDynamics.ActiveReports.TextBox)
        Me.txtM_ARA_DBNRI = CType(Me.GrpFDBNRI.Controls(4), DataDynamics.ActiveReports.TextBox)
        Me.txtM_ARA_KIN_DBNRI = CType(Me.GrpFDBNRI.Controls(5), DataDynamics.ActiveReports.TextBox)
        Me.txtM_TASSEI_DBNRI = CType(Me.GrpFDBNRI.Controls(6), DataDynamics.ActiveReports.TextBox)
        Me.txtM_ZENNEN_DBNRI = CType(Me.GrpFDBNRI.Controls(7), DataDynamics.ActiveReports.TextBox)
        Me.txtM_KOUSEI_DBNRI = CType(Me.GrpFDBNRI.Controls(8), DataDynamics.ActiveReports.TextBox)
        Me.txtM_NEBIKI_DBNRI = CType(Me.GrpFDBNRI.Controls(9), DataDynamics.ActiveReports.TextBox)
        Me.txtM_KYAKU_DBNRI = CType(Me.GrpFDBNRI.Controls(10), DataDynamics.ActiveReports.TextBox)
        Me.txtM_URKEI_DBNRI = CType(Me.GrpFDBNRI.Controls(11), DataDynamics.ActiveReports.TextBox)
        Me.txtD_NEBIKI_DBNRI = CType(Me.GrpFDBNRI.Controls(12), DataDynamics.ActiveReports.TextBox)
        Me.txtD_KYAKU_DBNRI = CType(Me.GrpFDBNRI.Controls(13), DataDynamics.ActiveReports.TextBox)
        Me.txtD_KOSU_DBNRI = CType(Me.GrpFDBNRI.Controls(14), DataDynamics.ActiveReports.TextBox)
        Me.txtD_URKEI_DBNRI = CType(Me.GrpFDBNRI.Controls(15), DataDynamics.ActiveReports.TextBox)
        Me.Label11 = CType(Me.GrpFDBNRI.Controls(16), DataDynamics.ActiveReports.Label)
        ' The store footer starts straight with its text boxes at index 0. Unlike the other two
        ' footers, it binds no code or name label.
        Me.txtM_ZAIKO_TENPO = CType(Me.GrpFTENPO.Controls(0), DataDynamics.ActiveReports.TextBox)
        Me.txtD_URKEI_TENPO = CType(Me.GrpFTENPO.Controls(1), DataDynamics.ActiveReports.TextBox)
        Me.txtD_KOSU_TENPO = CType(Me.GrpFTENPO.Controls(2), DataDynamics.ActiveReports.TextBox)
        Me.txtD_KYAKU_TENPO = CType(Me.GrpFTENPO.Controls(3), DataDynamics.ActiveReports.TextBox)
        Me.txtD_NEBIKI_TENPO = CType(Me.GrpFTENPO.Controls(4), DataDynamics.ActiveReports.TextBox)
        Me.txtM_URKEI_TENPO = CType(Me.GrpFTENPO.Controls(5), DataDynamics.ActiveReports.TextBox)
        Me.txtM_KYAKU_TENPO = CType(Me.GrpFTENPO.Controls(6), DataDynamics.ActiveReports.TextBox)
        Me.txtM_NEBIKI_TENPO = CType(Me.GrpFTENPO.Controls(7), DataDynamics.ActiveReports.TextBox)
        Me.txtM_KOUSEI_TENPO = CType(Me.GrpFTENPO.Controls(8), DataDynamics.ActiveReports.TextBox)
        Me.txtM_ZENNEN_TENPO = CType(Me.GrpFTENPO.Controls(9), DataDynamics.ActiveReports.TextBox)
        Me.txtM_TASSEI_TENPO = CType(Me.GrpFTENPO.Controls(10), DataDynamics.ActiveReports.TextBox)
        Me.txtM_ARA_KIN_TENPO = CType(Me.GrpFTENPO.Controls(11), DataDynamics.ActiveReports.TextBox)
        Me.txtM_ARA_TENPO = CType(Me.GrpFTENPO.Controls(12), DataDynamics.ActiveReports.TextBox)
        Me.txtM_ZAIKO_KOUSEI_TENPO = CType(Me.GrpFTENPO.Controls(13), DataDynamics.ActiveReports.TextBox)
        Me.Label2 = CType(Me.GrpFTENPO.Controls(14), DataDynamics.ActiveReports.Label)
        Me.Line4 = CType(Me.GrpFTENPO.Controls(15), DataDynamics.ActiveReports.Line)
        Me.Line3 = CType(Me.GrpFTENPO.Controls(16), DataDynamics.ActiveReports.Line)
    End Sub

    ''' <summary>
    ''' Runs once, before the first FetchData. It sets the header and footer captions and the footer
    ''' visibility, registers every field name, and zeroes the group sums. It then fills the values
    ''' that stay the same on every row and tells the progress display how many rows to expect.
    ''' </summary>
    Private Sub RptMT1502_Out_DataInitialize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.DataInitialize
        '==========================================================================================
        '   機能：初期設定
        '   引数：無し
        '   戻値：無し
        '==========================================================================================

        Call sub検索条件設定処理()
        ' The lblH texts are written only here, so every page repeats the same headings.
        Call subヘッダー項目設定処理()
        '小計項目設定　★

        If gudt項目Data(pInitFile.大分類).mintFlag = pFlag.cFlag_ON Then
            ' When the flag is not ON, the DBNRI footer keeps the Visible value the layout loaded.
            ' FetchData tests the same flag before filling DBNRI and DBNRINM.
            Me.GrpFDBNRI.Visible = True
        End If
        ' The category and store footers are made visible on every run, whatever the layout says.
        Me.GrpFBUNRI.Visible = True
        Me.GrpFTENPO.Visible = True

        ' The fields are added here, before the first FetchData. Each name must match a DataField
        ' in the layout for its value to print.
        Fields.Add("PGMID")             'プログラムID
        Fields.Add("VER")               'バージョン
        Fields.Add("SEQ")               '処理通番
        Fields.Add("DATE")              '印字時間
        Fields.Add("TITLE")
        Fields.Add("TENPO")

        ' Both keys are formatted with "###0" on every row, whatever the DBNRI flag, so they hold
        ' a value even when DBNRI itself stays unset.
        Fields.Add("BUNRI_KEY")
        Fields.Add("DBNRI_KEY")

        Fields.Add("TENPOCD")
        Fields.Add("TENPONM")

        Fields.Add("BUMON")
        Fields.Add("BUMONNM")
        Fields.Add("BUNRI")
        Fields.Add("BUNRINM")
        Fields.Add("DBNRI")
        Fields.Add("DBNRINM")
        Fields.Add("D_URKEI")
        Fields.Add("D_KOSU")
        Fields.Add("D_KYAKU")
        Fields.Add("D_NEBIKI")
        Fields.Add("M_URKEI")
        Fields.Add("M_KYAKU")
        Fields.Add("M_NEBIKI")
        Fields.Add("M_KOUSEI")
        Fields.Add("M_ZENNEN")
        Fields.Add("M_TASSEI")
        Fields.Add("M_ARA_KIN")
        Fields.Add("M_ARA")
        Fields.Add("M_ZAIKO")
        Fields.Add("M_ZAIKO_KOUSEI")

        ' FetchData assigns none of the *_DBNRI, *_BUNRI or *_TENPO percentage fields. The footer
        ' handlers write those percentages straight into the footer text boxes' Text.
        Fields.Add("M_KOUSEI_DBNRI")
        Fields.Add("M_ZENNEN_DBNRI")
        Fields.Add("M_TASSEI_DBNRI")
        Fields.Add("M_ARA_DBNRI")
        Fields.Add("M_ZAIKO_KOUSEI_DBNRI")

        Fields.Add("M_KOUSEI_BUNRI")
        Fields.Add("M_ZENNEN_BUNRI")
        Fields.Add("M_TASSEI_BUNRI")
        Fields.Add("M_ARA_BUNRI")
        Fields.Add("M_ZAIKO_KOUSEI_BUNRI")

        Fields.Add("M_KOUSEI_TENPO")
        Fields.Add("M_ZENNEN_TENPO")
        Fields.Add("M_TASSEI_TENPO")
        Fields.Add("M_ARA_TENPO")
        Fields.Add("M_ZAIKO_KOUSEI_TENPO")

        '変数初期化
        mdecBunri_ZyUrkei = 0
        ' The sums must start at 0 before the first FetchData, because FetchData only adds to them
        ' and each footer clears only its own level.
        mdecBunri_Yosan = 0
        mdecDbnri_ZyUrkei = 0
        mdecDbnri_Yosan = 0
        mdecTenpo_ZyUrkei = 0
        mdecTenpo_Yosan = 0

        mintPage = 0       '現在頁数
        mintGyo = 0        '現在行数
        mbln1LinePrint = True

        ' FetchData never writes PGMID, VER, SEQ or DATE, so the values set once here are the ones
        ' every row and page carries.
        Fields("PGMID").Value = gstrPGMID                               'プログラムID
        Fields("VER").Value = gstrVER                                   'バージョン
        ' The "#######0" format prints at least one digit, so a sequence of 0 shows as "0".
        Fields("SEQ").Value = Format(gobjCommDB.mintPrintSEQ_999, "#######0")           '処理通番
        ' Now is read a single time, so all pages show the same print time. yyyy, MM, dd, HH, mm
        ' and ss are replaced by the date parts and the 24-hour clock, and the kanji around them
        ' print as written.
        Fields("DATE").Value = Format(Now, "印字日時 : yyyy年MM月dd日 HH:mm:ss") '印字時間

        '進捗ステータス画面のバー最大値設定
        gcntFP.mcntFPintPbar(0) = mintDitailMax

    End Sub

    ''' <summary>
    ''' Called by the report engine for each row, and each call works in a fixed order. It adds the
    ''' previous row's prior-year sales and budget to the three level sums and returns EOF when no
    ''' rows remain. Otherwise it copies row mintI of gdtbMain into Fields with number formats,
    ''' master-table names and four row percentages, then advances mintI.
    ''' </summary>
    Private Sub RptMT1502_Out_FetchData(ByVal sender As System.Object, ByVal eArgs As DataDynamics.ActiveReports.ActiveReport.FetchEventArgs) Handles Me.FetchData
        '==========================================================================================
        '   機能：明細項目設定
        '   引数：無し
        '   戻値：無し
        '==========================================================================================

        ' The upper bound 3 gives four elements, indexes 0 to 3, one for each key column of
        ' gdtbKyaku.
        Dim objNewUserKeyK(3) As Object
        ' Each single-column key gets its own one-element array (upper bound 0) for Rows.Find
        ' against gdtbBumon, gdtbBunri, gdtbDbnri and gdtbTenpo. Each of those tables needs a
        ' one-column primary key for Find to work.
        Dim objNewUserKey(0) As Object
        Dim objNewUserKey_D1(0) As Object
        Dim objNewUserKey_D2(0) As Object
        Dim objNewUserKey_D3(0) As Object
        Dim udrBumon As DataRow
        Dim udrBunri As DataRow
        Dim udrDbnri As DataRow
        Dim udrTenpo As DataRow
        Dim udrKyaku As DataRow
        Dim objFindTENPO(0) As Object


        ' A group's footers print only after the next row has been fetched (or EOF returned), so
        ' the previous row is taken in here. mintTenpo is then the store of the group the footers
        ' close, and each level's prior-year sales and budget cover only that group's rows.
        If mintI > 0 Then
            ' Trace with rows 0 and 1 in category A and row 2 in B. Call 1 loads row 0 and adds
            ' nothing. Call 2 adds row 0 and loads row 1. Call 3 adds row 1 and loads row 2, so
            ' A's footer sees rows 0 and 1. Call 4 adds row 2 and returns EOF, so B's footer sees
            ' row 2.
            Dim drPrev As DataRow = gdtbMain.Rows(mintI - 1)
            ' CInt needs TENPO to hold a value convertible to Integer.
            mintTenpo = CInt(drPrev("TENPO"))
            ' The same prior-year and budget amounts go into all three levels at once; only their
            ' reset points differ. ZY_URKEI and M_YOSAN must be numeric and non-null for CDec to
            ' succeed.
            mdecBunri_ZyUrkei = mdecBunri_ZyUrkei + CDec(drPrev("ZY_URKEI"))
            mdecBunri_Yosan = mdecBunri_Yosan + CDec(drPrev("M_YOSAN"))

            mdecDbnri_ZyUrkei = mdecDbnri_ZyUrkei + CDec(drPrev("ZY_URKEI"))
            mdecDbnri_Yosan = mdecDbnri_Yosan + CDec(drPrev("M_YOSAN"))

            mdecTenpo_ZyUrkei = mdecTenpo_ZyUrkei + CDec(drPrev("ZY_URKEI"))
            mdecTenpo_Yosan = mdecTenpo_Yosan + CDec(drPrev("M_YOSAN"))
        End If

        ' Ends the data once every row up to mintDitailMax - 1 has been read. With zero rows, the
        ' first call already returns EOF and no detail prints.
        If mintI > (mintDitailMax - 1) Then
            ' The accumulation above runs before this exit, so the EOF call still adds the final
            ' row. Placing the check first would leave the last row out of every level's sums.
            eArgs.EOF = True
            Exit Sub
        End If

        ' Rows are printed in gdtbMain's own row order. No sorting happens here.
        Dim dr As DataRow = gdtbMain.Rows(mintI)


        '【店番号】
        Fields("TENPO").Value = Format(dr("TENPO"), "####0")
        '【タイトル】
        Fields("TITLE").Value = gHeaderTitle
        '【分類細別キー】
        Fields("BUNRI_KEY").Value = Format(dr("BUNRI"), "###0")
        '【分類細別キー】
        Fields("DBNRI_KEY").Value = Format(dr("DBNRI"), "###0")

        ' The display text drops leading zeros ("###0" turns 7 into "7"). The Find key below uses
        ' the raw value converted with CInt.
        Fields("BUMON").Value = Format(dr("BUMON"), "###0")
        objNewUserKey(0) = CInt(dr("BUMON"))

        'DataRowの取込
        udrBumon = gdtbBumon.Rows.Find(objNewUserKey)

        If udrBumon Is Nothing Then
            With gobjCommDB
                ' When the code has no master row, the name comes from message 87. If FncGET_MSG
                ' returns False, the name field is left unchanged from the previous row.
                If .FncGET_MSG(87, 87) = True Then
                    Fields("BUMONNM").Value = .mstrMsg_1
                End If
            End With
        Else
            ' The name is taken from the master row's NM column as it stands.
            Fields("BUMONNM").Value = udrBumon.Item("NM")
        End If


        ' The category code is shown and looked up exactly like the department code above.
        Fields("BUNRI").Value = Format(dr("BUNRI"), "###0")
        objNewUserKey_D1(0) = CInt(dr("BUNRI"))

        'DataRowの取込
        udrBunri = gdtbBunri.Rows.Find(objNewUserKey_D1)

        ' A category code without a master row gets the same message-87 text as a missing
        ' department, again only when FncGET_MSG returns True.
        If udrBunri Is Nothing Then
            With gobjCommDB
                If .FncGET_MSG(87, 87) = True Then
                    Fields("BUNRINM").Value = .mstrMsg_1
                End If
            End With
        Else
            Fields("BUNRINM").Value = udrBunri.Item("NM")
        End If

        ' The DBNRI code and name are filled only when item 4's flag is 1, the same condition that
        ' shows the DBNRI footer in DataInitialize. DBNRI_KEY above is set for every row
        ' regardless.
        If gudt項目Data(pInitFile.大分類).mintFlag = pFlag.cFlag_ON Then
            ' When the flag is not ON, nothing in this class assigns DBNRI or DBNRINM.
            Fields("DBNRI").Value = Format(dr("DBNRI"), "###0")
            objNewUserKey_D2(0) = CInt(dr("DBNRI"))

            'DataRowの取込
            udrDbnri = gdtbDbnri.Rows.Find(objNewUserKey_D2)

            ' A DBNRI code missing from gdtbDbnri falls back to the same message text.
            If udrDbnri Is Nothing Then
                With gobjCommDB
                    If .FncGET_MSG(87, 87) = True Then
                        Fields("DBNRINM").Value = .mstrMsg_1
                    End If
                End With
            Else
                Fields("DBNRINM").Value = udrDbnri.Item("NM")
            End If
        End If

        ' TENPOCD carries the same formatted store code as TENPO at the top of this method.
        Fields("TENPOCD").Value = Format(dr("TENPO"), "####0")
        objNewUserKey_D3(0) = CInt(dr("TENPO"))

        'DataRowの取込
        udrTenpo = gdtbTenpo.Rows.Find(objNewUserKey_D3)

        If udrTenpo Is Nothing Then
            With gobjCommDB
                If .FncGET_MSG(87, 87) = True Then
                    Fields("TENPONM").Value = .mstrMsg_1
                End If
            End With
        Else
            ' gdtbTenpo supplies the store name. The later ratio lookups use gdtbTenpoTotal with
            ' the same store value.
            Fields("TENPONM").Value = udrTenpo.Item("NM")
        End If

        ' "###,###,##0" groups thousands and always keeps one digit, so 1234567 prints "1,234,567"
        ' and 0 prints "0".
        Fields("D_URKEI").Value = Format(dr("D_URKEI"), "###,###,##0")

        Fields("D_KOSU").Value = Format(dr("D_KOSU"), "###,##0")

        ' The lookup key for gdtbKyaku is store, 0, 0, department in this order. The table's
        ' primary key must have exactly four columns in that order, or Find throws. When no row
        ' matches, customers print as 0.
        objNewUserKeyK(0) = dr("TENPO")
        ' Because positions 1 and 2 are always 0, only gdtbKyaku rows with 0 in those two key
        ' columns can match.
        objNewUserKeyK(1) = 0
        objNewUserKeyK(2) = 0
        objNewUserKeyK(3) = dr("BUMON")

        'DataRowの取込
        udrKyaku = gdtbKyaku.Rows.Find(objNewUserKeyK)

        If udrKyaku Is Nothing Then
            ' A store and department pair with no gdtbKyaku row prints "0" rather than a blank.
            ' The monthly count below does the same.
            Fields("D_KYAKU").Value = Format(0, "###,##0")
        Else
            ' The daily customer count comes from gdtbKyaku, not from gdtbMain.
            Fields("D_KYAKU").Value = Format(udrKyaku.Item("D_KYAKU"), "###,##0")
        End If

        Fields("D_NEBIKI").Value = Format(dr("D_NEBIKI"), "###,###,##0")

        ' Only the displayed text is formatted. The percentage tests below read dr("M_URKEI")
        ' again, so the formatting never feeds the arithmetic.
        Fields("M_URKEI").Value = Format(dr("M_URKEI"), "##,###,###,##0")

        ' This builds the same key as for D_KYAKU, so this Find returns the same row. Only the
        ' column read differs.
        objNewUserKeyK(0) = dr("TENPO")
        objNewUserKeyK(1) = 0
        objNewUserKeyK(2) = 0
        objNewUserKeyK(3) = dr("BUMON")

        'DataRowの取込
        udrKyaku = gdtbKyaku.Rows.Find(objNewUserKeyK)

        If udrKyaku Is Nothing Then
            Fields("M_KYAKU").Value = Format(0, "#,###,##0")
        Else
            ' The monthly customer count comes from the same gdtbKyaku row as the daily count.
            Fields("M_KYAKU").Value = Format(udrKyaku.Item("M_KYAKU"), "#,###,##0")
        End If

        Fields("M_NEBIKI").Value = Format(dr("M_NEBIKI"), "####,###,##0")
        '変換テーブル用
        objFindTENPO(0) = dr("TENPO")
        'DataRowの取込
        udrTenpo = gdtbTenpoTotal.Rows.Find(objFindTENPO)
        'M_構成比
        If udrTenpo Is Nothing Then
            ' Without a store total row there is nothing to divide by, so the share prints as
            ' 0.00%.
            Fields("M_KOUSEI").Value = Format(0, "###0.00") & "%"
        Else
            ' Share of the store's monthly sales. For 250,000 against a store total of 1,000,000
            ' this gives 25.00%. A missing store total, or a zero on either side, prints 0.00%
            ' instead of dividing.
            If CDec(dr("M_URKEI")) = 0 Or CDec(udrTenpo.Item("M_URKEI")) = 0 Then
                ' VB's Or evaluates both operands, so both CDec conversions run even when the
                ' first is 0, and a non-numeric value on either side throws.
                Fields("M_KOUSEI").Value = Format(0, "###0.00") & "%"
            Else
                ' udrTenpo now holds the gdtbTenpoTotal row, replacing the gdtbTenpo row used for
                ' TENPONM. The result is rounded to two decimals: 1 out of 3 gives 33.33%.
                Fields("M_KOUSEI").Value = Format(CDec(dr("M_URKEI")) / CDec(udrTenpo.Item("M_URKEI")) * 100, "###0.00") & "%"
            End If

        End If

        ' Only exact zeros are tested here. A negative value divides normally, so -50 against a
        ' prior year of 100 prints -50.00%.
        If CDec(dr("M_URKEI")) = 0 Or CDec(dr("ZY_URKEI")) = 0 Then
            Fields("M_ZENNEN").Value = Format(0, "###0.00") & "%"
        Else
            ' This is the ratio of this year to last year, not a difference. 110 against 100 gives
            ' 110.00%. Zero on either side prints 0.00%.
            Fields("M_ZENNEN").Value = Format(CDec(dr("M_URKEI")) / CDec(dr("ZY_URKEI")) * 100, "###0.00") & "%"
        End If


        ' As with the other ratios, only zero is tested, so sales of -30 against a budget of 120
        ' print -25.00%.
        If CDec(dr("M_URKEI")) = 0 Or CDec(dr("M_YOSAN")) = 0 Then
            Fields("M_TASSEI").Value = Format(0, "###0.00") & "%"
        Else
            ' Budget achievement. 90 against a budget of 120 gives 75.00%. A zero budget prints
            ' 0.00% rather than dividing by zero.
            Fields("M_TASSEI").Value = Format(CDec(dr("M_URKEI")) / CDec(dr("M_YOSAN")) * 100, "###0.00") & "%"
        End If

        ' The gross margin amount is printed as a number, and its raw value is reused for the
        ' margin rate below.
        Fields("M_ARA_KIN").Value = Format(dr("M_ARA_KIN"), "##,###,###,##0")

        ' A negative margin passes the zero test: -60 on sales of 1,200 prints -5.00%.
        If CDec(dr("M_ARA_KIN")) = 0 Or CDec(dr("M_URKEI")) = 0 Then
            Fields("M_ARA").Value = Format(0, "###0.00") & "%"
        Else
            ' Gross margin rate. A margin of 300 on sales of 1,200 gives 25.00%. Zero margin or
            ' zero sales prints 0.00%.
            Fields("M_ARA").Value = Format((CDec(dr("M_ARA_KIN")) / CDec(dr("M_URKEI"))) * 100, "###0.00") & "%"
        End If

        ' The inventory amount's raw value is divided by the store total below.
        Fields("M_ZAIKO").Value = Format(dr("M_ZAIKO"), "##,###,###,##0")

        'M_在庫構成比
        objFindTENPO(0) = dr("TENPO")
        'DataRowの取込
        udrTenpo = gdtbTenpoTotal.Rows.Find(objFindTENPO)

        ' The lookup repeats with the same store value, so it finds the same gdtbTenpoTotal row
        ' used for M_KOUSEI.
        If udrTenpo Is Nothing Then
            Fields("M_ZAIKO_KOUSEI").Value = Format(0, "###0.00") & "%"
        Else
            If CDec(dr("M_ZAIKO")) = 0 Or CDec(udrTenpo.Item("M_ZAIKO")) = 0 Then
                Fields("M_ZAIKO_KOUSEI").Value = Format(0, "###0.00") & "%"
            Else
                ' Share of the store's inventory. 40 against a store total of 200 gives 20.00%. A
                ' missing store row, or a zero on either side, prints 0.00%.
                Fields("M_ZAIKO_KOUSEI").Value = Format(CDec(dr("M_ZAIKO")) / CDec(udrTenpo.Item("M_ZAIKO")) * 100, "###0.00") & "%"
            End If

        End If

        ' The index advances only after every field of this row is set. The progress bar then
        ' shows mintI rows done, which reaches mintDitailMax on the last row.
        mintI = mintI + 1
        ' mcntFPintPbar(1) gets the number of rows done, measured against the maximum that
        ' DataInitialize set at index 0.
        gcntFP.mcntFPintPbar(1) = mintI                          '進捗ステータス画面のバー値設定
        gcntFP.cntsubFP_Disp(6)
        ' Signals that a row is ready. Every path reaching here has set the detail fields for row
        ' mintI - 1.
        eArgs.EOF = False     'データ取込

    End Sub


    ''' <summary>
    ''' Runs as each detail row is laid out. It adds an optional bookmark and sets the row's
    ''' background from the running counter i.
    ''' </summary>
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        ' gintRbnFlag1 controls only the bookmark here; the shading below runs either way.
        If gintRbnFlag1 = 1 Then
            ' The backslash splits the bookmark into a store level and a department level under
            ' it. Bookmarks are added only when gintRbnFlag1 is 1.
            Me.Detail.AddBookmark("(店舗：" & Me.lblTENPO.Text & ")" & Me.lblTENPONM.Text & "\" & "(部門：" & Me.lblBUMON.Text & ")" & Me.lblBUMONNM.Text & ")")

        End If

        ' Even counts get Gainsboro, odd counts Color.Empty.
        If i Mod 2 = 0 Then
            Me.Detail.BackColor = System.Drawing.Color.Gainsboro
        Else
            Me.Detail.BackColor = System.Drawing.Color.Empty
        End If

        ' i is never reset per group or per page, so the stripe pattern runs on across group and
        ' page breaks.
        i = i + 1

    End Sub
    ''' <summary>
    ''' Copies the 30 heading names from entry 1 of gudt帳票ヘッダー項目Data into lblH1 to lblH30. The local
    ''' i declared here hides the field i, so the shading counter is untouched.
    ''' </summary>
    Private Sub subヘッダー項目設定処理()
        'textbox(0は使用しない)に対応
        Dim i As Integer = 1

        ' Every label reads the same entry, index 1; only the member number changes from label to
        ' label.
        Me.lblH1.Text = gudt帳票ヘッダー項目Data(i).mstrHeaderNm1
        Me.lblH2.Text = gudt帳票ヘッダー項目Data(i).mstrHeaderNm2
        Me.lblH3.Text = gudt帳票ヘッダー項目Data(i).mstrHeaderNm3
        Me.lblH4.Text = gudt帳票ヘッダー項目Data(i).mstrHeaderNm4
        Me.lblH5.Text = gudt帳票ヘッダー項目Data(i).mstrHeaderNm5
        Me.lblH6.Text = gudt帳票ヘッダー項目Data(i).mstrHeaderNm6
        Me.lblH7.Text = gudt帳票ヘッダー項目Data(i).mstrHeaderNm7
        Me.lblH8.Text = gudt帳票ヘッダー項目Data(i).mstrHeaderNm8
        Me.lblH9.Text = gudt帳票ヘッダー項目Data(i).mstrHeaderNm9
        Me.lblH10.Text = gudt帳票ヘッダー項目Data(i).mstrHeaderNm10
        Me.lblH11.Text = gudt帳票ヘッダー項目Data(i).mstrHeaderNm11
        Me.lblH12.Text = gudt帳票ヘッダー項目Data(i).mstrHeaderNm12
        Me.lblH13.Text = gudt帳票ヘッダー項目Data(i).mstrHeaderNm13
        Me.lblH14.Text = gudt帳票ヘッダー項目Data(i).mstrHeaderNm14
        Me.lblH15.Text = gudt帳票ヘッダー項目Data(i).mstrHeaderNm15
        Me.lblH16.Text = gudt帳票ヘッダー項目Data(i).mstrHeaderNm16
        Me.lblH17.Text = gudt帳票ヘッダー項目Data(i).mstrHeaderNm17
        Me.lblH18.Text = gudt帳票ヘッダー項目Data(i).mstrHeaderNm18
        Me.lblH19.Text = gudt帳票ヘッダー項目Data(i).mstrHeaderNm19
        Me.lblH20.Text = gudt帳票ヘッダー項目Data(i).mstrHeaderNm20
        Me.lblH21.Text = gudt帳票ヘッダー項目Data(i).mstrHeaderNm21
        Me.lblH22.Text = gudt帳票ヘッダー項目Data(i).mstrHeaderNm22
        Me.lblH23.Text = gudt帳票ヘッダー項目Data(i).mstrHeaderNm23
        Me.lblH24.Text = gudt帳票ヘッダー項目Data(i).mstrHeaderNm24
        Me.lblH25.Text = gudt帳票ヘッダー項目Data(i).mstrHeaderNm25
        Me.lblH26.Text = gudt帳票ヘッダー項目Data(i).mstrHeaderNm26
        Me.lblH27.Text = gudt帳票ヘッダー項目Data(i).mstrHeaderNm27
        Me.lblH28.Text = gudt帳票ヘッダー項目Data(i).mstrHeaderNm28
        Me.lblH29.Text = gudt帳票ヘッダー項目Data(i).mstrHeaderNm29
        Me.lblH30.Text = gudt帳票ヘッダー項目Data(i).mstrHeaderNm30

    End Sub
    ''' <summary>
    ''' Sets the category footer caption and, for one combination of the bookmark options, hides the
    ''' detail rows.
    ''' </summary>
    Private Sub sub検索条件設定処理()

        ' The category footer label is fixed here rather than taken from the header item data.
        Me.lblSUB_TOTAL.Text = "分類計"

        ' With only the category bookmark option chosen, the detail rows and the category
        ' separator line are hidden, so only the subtotal lines print.
        If gintRbnFlag1 <> 1 AndAlso gintRbnFlag2 = 1 Then
            ' Any other combination, including both flags at 1, leaves Detail and Line2 as the
            ' layout loaded them.
            Me.Detail.Visible = False
            Me.Line2.Visible = False
        End If

    End Sub
    ''' <summary>
    ''' Runs as each BUNRI group closes. By then FetchData has added the group's rows to
    ''' mdecBunri_ZyUrkei and mdecBunri_Yosan and set mintTenpo to their store. The handler divides
    ''' the footer's summed text boxes by those sums and by the store's gdtbTenpoTotal row, then
    ''' clears the two sums.
    ''' </summary>
    Private Sub GrpFBUNRI_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrpFBUNRI.Format
        Dim objNewUserKeyT(0) As Object
        Dim udrTenpo As DataRow
        ' The bookmark takes the store code from the detail label lblTENPO and the name from the
        ' page-header label lblTENPONM, using whatever text they hold when this footer formats.
        If gintRbnFlag2 = 1 Then
            ' The category bookmark nests under the store level in the same way and is added only
            ' when gintRbnFlag2 is 1.
            Me.GrpFBUNRI.AddBookmark("(店舗：" & Me.lblTENPO.Text & ")" & Me.lblTENPONM.Text & "\" & "(ｸﾞﾙｰﾌﾟ：" & Me.lblBUNRI.Text & ")" & Me.lblBUNRINM.Text & ")")
        End If

        '変換テーブル用
        objNewUserKeyT(0) = mintTenpo
        'DataRowの取込
        udrTenpo = gdtbTenpoTotal.Rows.Find(objNewUserKeyT)
        'M_構成比
        If udrTenpo Is Nothing Then
            ' With no gdtbTenpoTotal row for mintTenpo, both the sales share here and the
            ' inventory share below print 0.00%.
            Me.txtM_KOUSEI_BUNRI.Text = Format(0, "###0.00") & "%"
        Else
            ' The subtotal is read back from the footer textbox's own text. The text must already
            ' hold the summed value and parse as a number under the current culture when Format
            ' runs, or CDec throws.
            If CDec(Me.txtM_URKEI_BUNRI.Text) = 0 Or CDec(udrTenpo.Item("M_URKEI")) = 0 Then
                Me.txtM_KOUSEI_BUNRI.Text = Format(0, "###0.00") & "%"
            Else
                ' The category's monthly sales are divided by the store total for mintTenpo. For
                ' 150,000 out of 600,000 this gives 25.00%.
                Me.txtM_KOUSEI_BUNRI.Text = Format(CDec(Me.txtM_URKEI_BUNRI.Text) / CDec(udrTenpo.Item("M_URKEI")) * 100, "###0.00") & "%"
            End If
        End If

        ' This divides sums, not averages of row percentages. For rows 100/80 and 50/70 it gives
        ' 150/150 = 100.00%, while averaging the row results 125.00% and 71.43% would give 98.21%.
        If CDec(Me.txtM_URKEI_BUNRI.Text) = 0 Or mdecBunri_ZyUrkei = 0 Then
            Me.txtM_ZENNEN_BUNRI.Text = Format(0, "###0.00") & "%"
        Else
            ' The numerator comes from the footer text box and the denominator from the FetchData
            ' sum. The result is meaningful only when both cover the same rows of the group.
            Me.txtM_ZENNEN_BUNRI.Text = Format(CDec(Me.txtM_URKEI_BUNRI.Text) / mdecBunri_ZyUrkei * 100, "###0.00") & "%"
        End If

        If CDec(Me.txtM_URKEI_BUNRI.Text) = 0 Or mdecBunri_Yosan = 0 Then
            Me.txtM_TASSEI_BUNRI.Text = Format(0, "###0.00") & "%"
        Else
            ' Achievement uses the budget summed over this category's rows. 90,000 against 100,000
            ' gives 90.00%.
            Me.txtM_TASSEI_BUNRI.Text = Format(CDec(Me.txtM_URKEI_BUNRI.Text) / mdecBunri_Yosan * 100, "###0.00") & "%"
        End If


        ' A zero margin or a zero sales subtotal prints 0.00%. Both text boxes must parse as
        ' numbers, because Or converts both.
        If CDec(Me.txtM_ARA_KIN_BUNRI.Text) = 0 Or CDec(Me.txtM_URKEI_BUNRI.Text) = 0 Then
            Me.txtM_ARA_BUNRI.Text = Format(0, "###0.00") & "%"
        Else
            ' Margin is recomputed from the subtotal amounts, not averaged from the rows. 30,000
            ' on 120,000 gives 25.00%.
            Me.txtM_ARA_BUNRI.Text = Format((CDec(Me.txtM_ARA_KIN_BUNRI.Text) / CDec(Me.txtM_URKEI_BUNRI.Text)) * 100, "###0.00") & "%"
        End If

        'M_在庫構成比
        objNewUserKeyT(0) = mintTenpo
        'DataRowの取込
        udrTenpo = gdtbTenpoTotal.Rows.Find(objNewUserKeyT)

        ' The lookup runs again with the same mintTenpo, so it finds the same row as the sales
        ' share above.
        If udrTenpo Is Nothing Then
            Me.txtM_ZAIKO_KOUSEI_BUNRI.Text = Format(0, "###0.00") & "%"
        Else
            If CDec(Me.txtM_ZAIKO_BUNRI.Text) = 0 Or CDec(udrTenpo.Item("M_ZAIKO")) = 0 Then
                Me.txtM_ZAIKO_KOUSEI_BUNRI.Text = Format(0, "###0.00") & "%"
            Else
                ' A category inventory of 50,000 against a store total of 400,000 gives 12.50%.
                Me.txtM_ZAIKO_KOUSEI_BUNRI.Text = Format(CDec(Me.txtM_ZAIKO_BUNRI.Text) / CDec(udrTenpo.Item("M_ZAIKO")) * 100, "###0.00") & "%"
            End If
        End If

        ' Clearing here makes the next category start from zero. Without it, category ratios would
        ' keep adding up earlier categories' prior-year sales and budget.
        mdecBunri_ZyUrkei = 0
        mdecBunri_Yosan = 0

    End Sub

    ''' <summary>
    ''' Computes the same five ratios as the category footer, for the DBNRI group. Sales and
    ''' inventory shares divide by gdtbTenpoTotal for mintTenpo, the prior-year and budget ratios
    ''' divide by the DBNRI sums, and the margin uses the footer's own totals. The DBNRI sums are
    ''' then cleared.
    ''' </summary>
    Private Sub GrpFDBNRI_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrpFDBNRI.Format

        Dim objNewUserKeyT(0) As Object
        Dim udrTenpo As DataRow
        '変換テーブル用
        objNewUserKeyT(0) = mintTenpo
        'DataRowの取込
        udrTenpo = gdtbTenpoTotal.Rows.Find(objNewUserKeyT)
        'M_構成比
        If udrTenpo Is Nothing Then
            Me.txtM_KOUSEI_DBNRI.Text = Format(0, "###0.00") & "%"
        Else
            If CDec(Me.txtM_URKEI_DBNRI.Text) = 0 Or CDec(udrTenpo.Item("M_URKEI")) = 0 Then
                Me.txtM_KOUSEI_DBNRI.Text = Format(0, "###0.00") & "%"
            Else
                ' 200,000 out of a store total of 800,000 prints 25.00%.
                Me.txtM_KOUSEI_DBNRI.Text = Format(CDec(Me.txtM_URKEI_DBNRI.Text) / CDec(udrTenpo.Item("M_URKEI")) * 100, "###0.00") & "%"
            End If
        End If

        ' Same rule as for the category: the ratio of summed sales to summed prior-year sales,
        ' with zero on either side printing 0.00%.
        If CDec(Me.txtM_URKEI_DBNRI.Text) = 0 Or mdecDbnri_ZyUrkei = 0 Then
            Me.txtM_ZENNEN_DBNRI.Text = Format(0, "###0.00") & "%"
        Else
            Me.txtM_ZENNEN_DBNRI.Text = Format(CDec(Me.txtM_URKEI_DBNRI.Text) / mdecDbnri_ZyUrkei * 100, "###0.00") & "%"
        End If


        If CDec(Me.txtM_URKEI_DBNRI.Text) = 0 Or mdecDbnri_Yosan = 0 Then
            Me.txtM_TASSEI_DBNRI.Text = Format(0, "###0.00") & "%"
        Else
            ' 45,000 against a summed budget of 60,000 prints 75.00%.
            Me.txtM_TASSEI_DBNRI.Text = Format(CDec(Me.txtM_URKEI_DBNRI.Text) / mdecDbnri_Yosan * 100, "###0.00") & "%"
        End If


        If CDec(Me.txtM_ARA_KIN_DBNRI.Text) = 0 Or CDec(Me.txtM_URKEI_DBNRI.Text) = 0 Then
            Me.txtM_ARA_DBNRI.Text = Format(0, "###0.00") & "%"
        Else
            ' Recomputed from the DBNRI totals: a margin of 12,000 on 48,000 prints 25.00%.
            Me.txtM_ARA_DBNRI.Text = Format((CDec(Me.txtM_ARA_KIN_DBNRI.Text) / CDec(Me.txtM_URKEI_DBNRI.Text)) * 100, "###0.00") & "%"
        End If

        'M_在庫構成比
        objNewUserKeyT(0) = mintTenpo
        'DataRowの取込
        udrTenpo = gdtbTenpoTotal.Rows.Find(objNewUserKeyT)

        If udrTenpo Is Nothing Then
            Me.txtM_ZAIKO_KOUSEI_DBNRI.Text = Format(0, "###0.00") & "%"
        Else
            If CDec(Me.txtM_ZAIKO_DBNRI.Text) = 0 Or CDec(udrTenpo.Item("M_ZAIKO")) = 0 Then
                Me.txtM_ZAIKO_KOUSEI_DBNRI.Text = Format(0, "###0.00") & "%"
            Else
                ' 30,000 of a store inventory of 240,000 prints 12.50%.
                Me.txtM_ZAIKO_KOUSEI_DBNRI.Text = Format(CDec(Me.txtM_ZAIKO_DBNRI.Text) / CDec(udrTenpo.Item("M_ZAIKO")) * 100, "###0.00") & "%"
            End If

        End If

        ' Cleared after use so the next DBNRI group's ratios cover only its own rows.
        mdecDbnri_ZyUrkei = 0
        mdecDbnri_Yosan = 0

    End Sub

    ''' <summary>
    ''' Computes the same five ratios at store level, using mintTenpo and the mdecTenpo sums, and
    ''' clears those sums at the end.
    ''' </summary>
    Private Sub GrpFTENPO_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrpFTENPO.Format

        Dim objNewUserKeyT(0) As Object
        Dim udrTenpo As DataRow

        '変換テーブル用
        objNewUserKeyT(0) = mintTenpo
        'DataRowの取込
        udrTenpo = gdtbTenpoTotal.Rows.Find(objNewUserKeyT)
        'M_構成比
        If udrTenpo Is Nothing Then
            Me.txtM_KOUSEI_TENPO.Text = Format(0, "###0.00") & "%"
        Else
            ' When the footer's monthly sales equal gdtbTenpoTotal's M_URKEI for the store, the
            ' share prints 100.00%.
            If CDec(Me.txtM_URKEI_TENPO.Text) = 0 Or CDec(udrTenpo.Item("M_URKEI")) = 0 Then
                Me.txtM_KOUSEI_TENPO.Text = Format(0, "###0.00") & "%"
            Else
                ' The store subtotal is divided by the gdtbTenpoTotal row for the same store.
                Me.txtM_KOUSEI_TENPO.Text = Format(CDec(Me.txtM_URKEI_TENPO.Text) / CDec(udrTenpo.Item("M_URKEI")) * 100, "###0.00") & "%"
            End If
        End If

        ' The store's prior-year sum covers the rows of this store only. Zero on
        ' either side prints 0.00%.
        If CDec(Me.txtM_URKEI_TENPO.Text) = 0 Or mdecTenpo_ZyUrkei = 0 Then
            Me.txtM_ZENNEN_TENPO.Text = Format(0, "###0.00") & "%"
        Else
            ' 1,100,000 against a prior-year sum of 1,000,000 prints 110.00%.
            Me.txtM_ZENNEN_TENPO.Text = Format(CDec(Me.txtM_URKEI_TENPO.Text) / mdecTenpo_ZyUrkei * 100, "###0.00") & "%"
        End If


        If CDec(Me.txtM_URKEI_TENPO.Text) = 0 Or mdecTenpo_Yosan = 0 Then
            Me.txtM_TASSEI_TENPO.Text = Format(0, "###0.00") & "%"
        Else
            ' 900,000 against a summed budget of 1,000,000 prints 90.00%.
            Me.txtM_TASSEI_TENPO.Text = Format(CDec(Me.txtM_URKEI_TENPO.Text) / mdecTenpo_Yosan * 100, "###0.00") & "%"
        End If


        If CDec(Me.txtM_ARA_KIN_TENPO.Text) = 0 Or CDec(Me.txtM_URKEI_TENPO.Text) = 0 Then
            Me.txtM_ARA_TENPO.Text = Format(0, "###0.00") & "%"
        Else
            ' A margin of 250,000 on sales of 1,000,000 prints 25.00%.
            Me.txtM_ARA_TENPO.Text = Format((CDec(Me.txtM_ARA_KIN_TENPO.Text) / CDec(Me.txtM_URKEI_TENPO.Text)) * 100, "###0.00") & "%"
        End If

        'M_在庫構成比
        objNewUserKeyT(0) = mintTenpo
        'DataRowの取込
        udrTenpo = gdtbTenpoTotal.Rows.Find(objNewUserKeyT)

        If udrTenpo Is Nothing Then
            Me.txtM_ZAIKO_KOUSEI_TENPO.Text = Format(0, "###0.00") & "%"
        Else
            If CDec(Me.txtM_ZAIKO_TENPO.Text) = 0 Or CDec(udrTenpo.Item("M_ZAIKO")) = 0 Then
                Me.txtM_ZAIKO_KOUSEI_TENPO.Text = Format(0, "###0.00") & "%"
            Else
                ' Like the sales share, this prints 100.00% when the footer's inventory equals the
                ' store total's M_ZAIKO.
                Me.txtM_ZAIKO_KOUSEI_TENPO.Text = Format(CDec(Me.txtM_ZAIKO_TENPO.Text) / CDec(udrTenpo.Item("M_ZAIKO")) * 100, "###0.00") & "%"
            End If
        End If

        ' Cleared after use so the next store's ratios cover only its own rows.
        mdecTenpo_ZyUrkei = 0
        mdecTenpo_Yosan = 0

    End Sub

End Class
