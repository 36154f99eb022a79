' Designer-generated part of a Windows Forms form. It declares the form's labels and combo boxes,
' its private state and its integer constants, releases its component container on disposal, and
' starts the application by running a new instance. The constants number the screen items, give
' each item a From and To index, and name function keys, check boxes, radio buttons, headers and
' fixed control positions. An XmlSerializer for XmlData, a Shift_JIS encoding and a
' screen-definition XML path are set up when the instance is created.
Option Explicit On
Option Strict Off

Imports System.Xml
Imports System.Xml.Serialization
Imports System.Data.SqlClient
Imports System.Data.OracleClient
Imports System.Runtime.InteropServices
Imports System.ComponentModel
Imports System.Text
Imports cls共通処理
Imports clsCommDB
Imports clsSIIRE
Imports clsMAKER
Imports clsSYOHN
Imports clsTENPO
Imports clsDBNRI
Imports clsBUNRI
Imports clsBUMON
Imports clsREGMF
Imports clsKMF
Imports clsCLASS
Imports ActiveReports
Imports frmMASTER_GET
Imports cntFkeyPanel
Imports clsSYSTM
Imports clsTANTO

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class mFrmMT1502
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit Dispose call (disposing True), not from the
        ' finalizer, because other managed objects may already be gone during finalization.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs in both cases so the form's own window resources are released after
        ' its components.
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblクラスNmTo As System.Windows.Forms.Label
    Friend WithEvents lblクラスから As System.Windows.Forms.Label
    Friend WithEvents lblクラスNmFrom As System.Windows.Forms.Label
    Friend WithEvents lblクラス As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cboクラスTo As System.Windows.Forms.ComboBox
    Friend WithEvents cboクラスFrom As System.Windows.Forms.ComboBox
    Friend WithEvents lbl委託から As System.Windows.Forms.Label
    Friend WithEvents lbl委託 As System.Windows.Forms.Label
    Friend WithEvents lbl委託Note As System.Windows.Forms.Label
    Friend WithEvents lblクラスNote As System.Windows.Forms.Label
    Friend WithEvents lblレポートから As System.Windows.Forms.Label
    Friend WithEvents lblレポート As System.Windows.Forms.Label
    Friend WithEvents lblレポートNote As System.Windows.Forms.Label
    Friend WithEvents lblレジから As System.Windows.Forms.Label
    Friend WithEvents lblレジ As System.Windows.Forms.Label
    Friend WithEvents lblレジNote As System.Windows.Forms.Label

#Region "フィールド"
    ''' <summary>
    ''' VB array bounds are upper bounds, so this array has 61 flags, indices 0 to 60.
    ''' </summary>
    Public mbln有効(60) As Boolean
    Private mblnDBOpen As Boolean

    ''' <summary>
    ''' Instance field initializers run in declaration order, so this value is set before cntTextBox
    ''' below is sized from it. Placed after that array, the array would be sized from 0 and hold
    ''' one slot.
    ''' </summary>
    Private mintMax_項目 As Integer = C_レジT
    ''' <summary>
    ''' The path begins with a backslash, so it is a fragment to be appended to a folder rather than
    ''' a full path.
    ''' </summary>
    Private mstr画面定義_File As String = "\INI\MT1502_部門別売上日報.xml"
    Private mstrXml画面定義_File As String
    Private Shift_JIS As Encoding = Encoding.GetEncoding("Shift_JIS")
    Public mXml画面定義 As New XmlData
    Private serializer As XmlSerializer = New XmlSerializer(GetType(XmlData))

    ''' <summary>
    ''' The array is sized by mintMax_項目, so it holds C_レジT + 1 text boxes, indices 0 to C_レジT.
    ''' </summary>
    Private cntTextBox(mintMax_項目) As TextBox
    ''' <summary>
    ''' Indices 0 to 24: the function keys F1 to F24.
    ''' </summary>
    Private Fkey(24) As Boolean
    Private mblnChk_Cancel As Boolean
    Private mblnERR_On As Boolean
    Private mblnFButton_On As Boolean
    ''' <summary>
    ''' The field starts as a new empty Control rather than Nothing, so it can be read before any
    ''' control has been edited.
    ''' </summary>
    Private mconCONTROL As New Control           '編集中のコントロール

    Private mstrSQL As String                    'SQL文字列
    Private mstrSQL_Main As String               'SQL文字列・Main
    Private mstrSQL_Where As String              'SQL文字列・Where
    Private mstrSQL_Order As String              'SQL文字列・Order
    Private mstrCd As String                     'コード保存用
    Private mstrNm As String                     '名称保存用
    ''' <summary>
    ''' All three record counters are Decimal and start at zero for each new form instance.
    ''' </summary>
    Private mdecRec_Cnt As Decimal = 0           'レコード件数
    Private mdecRec_Cnt_M As Decimal = 0         'レコード件数・Max
    Private mdecRec_Cnt_T As Decimal = 0         'レコード件数・現在
    Private mintHomeFlag As Integer = 0
    Private mblnFromTo As Boolean                'From を To へ写す（Enter で有効）

    Private mTxtBox As NnsTextBox.NnsTextBox
    Private mintTag As Integer
    Private mstrCommand As String
#End Region

#Region "定数"
    'ボタン
    Const C_F終了 As Integer = 1
    Const C_F中止 As Integer = 3
    Const C_F印刷 As Integer = 5
    Const C_F即印刷 As Integer = 6
    Const C_FＰＤＦ As Integer = 7
    Const C_FＣＳＶ As Integer = 8
    Const C_F実行 As Integer = 12
    Const C_F担当 As Integer = 13
    Const C_F設定 As Integer = 17

    ' ＣＳＶラベル書込位置

    Const C_Top_A As Integer = 28

    Const C_Left_C As Integer = 355

    '項目
    Const C_店舗 As Integer = 1
    Const C_年月 As Integer = 2
    Const C_日付 As Integer = 3
    Const C_大分 As Integer = 4
    Const C_分類 As Integer = 5
    Const C_部門 As Integer = 6
    Const C_仕入先 As Integer = 7
    Const C_メーカー As Integer = 8
    Const C_商品 As Integer = 9
    Const C_得意先 As Integer = 10
    Const C_担当者 As Integer = 11
    Const C_クラス As Integer = 12
    Const C_委託 As Integer = 13
    Const C_レポート As Integer = 14
    Const C_レジ As Integer = 15

    'Fキー
    Const C_店舗F As Integer = 1
    Const C_年月F As Integer = 3
    Const C_日付F As Integer = 5
    Const C_大分F As Integer = 7
    Const C_分類F As Integer = 9
    Const C_部門F As Integer = 11
    Const C_仕入先F As Integer = 13
    Const C_メーカーF As Integer = 15
    Const C_商品F As Integer = 17
    Const C_得意先F As Integer = 19

    ''' <summary>
    ''' The same rule covers higher items: レポート is item 14, so its To index is 2 × 14 = 28.
    ''' </summary>
    Const C_店舗T As Integer = 2
    Const C_年月T As Integer = 4
    Const C_日付T As Integer = 6
    Const C_大分T As Integer = 8
    Const C_分類T As Integer = 10
    Const C_部門T As Integer = 12
    Const C_仕入先T As Integer = 14
    Const C_メーカーT As Integer = 16
    Const C_得意先T As Integer = 20
    Const C_レポートT As Integer = 28

    'チェック
    Const C_チェック1 As Integer = 1    'ＣＳＶ出力１枚目
    Const C_チェック2 As Integer = 2    'ＣＳＶ出力２枚目

    'ラジオボタン
    Const C_ラジオ1 As Integer = 1        '区分指定１
    Const C_ラジオ2 As Integer = 2        '区分指定２

    'ヘッダー
    Const C_ヘッダー1 As Integer = 1    '条件
    Const C_ヘッダー2 As Integer = 2    '基本
    Const C_ヘッダー3 As Integer = 3    'グラフ
    Const C_ヘッダー4 As Integer = 4    'ＣＳＶ

    '処理区分
    Const C_基本 As Integer = 0
    Const C_バラ As Integer = 1

    ''' <summary>
    ''' The calendar and combo box constants come in From/To pairs of horizontal positions. Each
    ''' pair shares one width and one height.
    ''' </summary>
    Const C_CalendarX_From As Integer = 535
    Const C_CalendarX_To As Integer = 768
    Const C_CalendarWidth As Integer = 136
    Const C_CalendarHeight As Integer = 145

    Const C_ComboBoxX_From As Integer = 333
    Const C_ComboBoxX_To As Integer = 568
    Const C_ComboBoxWidth_Org As Integer = 19
    Const C_ComboBoxHeight As Integer = 20

#End Region

#Region "New"
    ''' <summary>
    ''' 起動処理
    ''' </summary>
    ''' <remarks>
    '''   1: フィールドの初期化を行う
    ''' </remarks>
    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub
#End Region

#Region "Main"
    ''' <summary>
    ''' Windows Forms needs a single-threaded apartment on the UI thread for COM-based features such
    ''' as the clipboard and common dialogs.
    ''' </summary>
    <STAThread()> _
    Public Shared Sub Main()
        ' Application.Run shows the form and blocks in its message loop until the form closes.
        Application.Run(New mFrmMT1502)
    End Sub
#End Region

End Class
