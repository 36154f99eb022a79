' Builds the screen of this form from an XML screen-definition file and fills the shared global
' tables that describe its input items, option boxes and report headers. subXml_画面定義_Read
' deserializes the file into mXml画面定義, or first writes a default file through subXML_NoFile, and
' then hands off to subXml_to_項目Data, which splits each comma-separated row and copies its fields
' into the gudt arrays. The Shown handler registers the From/To text boxes in cntTextBox, hooks
' their focus events, and sets up the header and function-key panels. It reads the printer name
' from mXml画面定義, so that object must be filled before the form is shown.
Option Strict Off
Option Explicit On

Imports System.Xml.Serialization
Imports MT1502.ModMT1502_Main
Imports System.IO

Partial Public Class mFrmMT1502
    Inherits System.Windows.Forms.Form

    'エラー時のコントロール設定値

    '各項目領域定数（Start=============================）
    Private Const C_担当者F As Integer = 21
    ''' <summary>
    ''' These constants are plain slot numbers that follow the same odd From and even To pattern.
    ''' </summary>
    Private Const C_クラスF As Integer = 23
    Private Const C_委託F As Integer = 25
    Private Const C_レポートF As Integer = 27
    Private Const C_レジF As Integer = 29

    ''' <summary>
    ''' To-side slots, each one above its From partner (担当者 uses 21 and 22). Every index must be
    ''' unique within 1 to mintMax_項目, or one box replaces another in cntTextBox and the replaced
    ''' box never gets its focus handlers.
    ''' </summary>
    Private Const C_商品T As Integer = 18
    Private Const C_担当者T As Integer = 22
    Private Const C_クラスT As Integer = 24
    Private Const C_委託T As Integer = 26
    Private Const C_レジT As Integer = 30

	''' <summary>
	''' All assignments must come before the loop below, because the loop dereferences cntTextBox(i)
	''' for every slot from 1 to mintMax_項目, and a slot left empty would fail at AddHandler.
	''' </summary>
	Private Sub FrmMT1502_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        '項目をコントロールに設定
        cntTextBox(C_店舗F) = txt店舗From
        cntTextBox(C_年月F) = txt年月From
        cntTextBox(C_日付F) = txt日付From
        cntTextBox(C_大分F) = txt大分類From
        cntTextBox(C_分類F) = txt分類From
        cntTextBox(C_部門F) = txt部門From
        cntTextBox(C_仕入先F) = txt仕入先From
        cntTextBox(C_メーカーF) = txtメーカーFrom
        cntTextBox(C_商品F) = txt商品From
        cntTextBox(C_得意先F) = txt得意先From
        cntTextBox(C_担当者F) = txt担当者From
        cntTextBox(C_クラスF) = txtクラスFrom
        cntTextBox(C_委託F) = txt委託From
        cntTextBox(C_レポートF) = txtレポートFrom
        cntTextBox(C_レジF) = txtレジFrom
        cntTextBox(C_店舗T) = txt店舗To
        cntTextBox(C_年月T) = txt年月To
        cntTextBox(C_日付T) = txt日付To
        cntTextBox(C_大分T) = txt大分類To
        cntTextBox(C_分類T) = txt分類To
        cntTextBox(C_部門T) = txt部門To
        cntTextBox(C_仕入先T) = txt仕入先To
        cntTextBox(C_メーカーT) = txtメーカーTo
        cntTextBox(C_商品T) = txt商品To
        cntTextBox(C_得意先T) = txt得意先To
        cntTextBox(C_担当者T) = txt担当者To
        cntTextBox(C_クラスT) = txtクラスTo
        cntTextBox(C_委託T) = txt委託To
        cntTextBox(C_レポートT) = txtレポートTo
        cntTextBox(C_レジT) = txtレジTo
        'GOT、LEAVE定義
        For i As Integer = 1 To mintMax_項目
            ' Every box shares the same two handlers, so the slot number saved in Tag is the only
            ' way the handlers can tell which item fired.
            AddHandler cntTextBox(i).Leave, AddressOf subTextBox_Leave
            AddHandler cntTextBox(i).GotFocus, AddressOf subTextBox_GotFocus
            cntTextBox(i).Tag = i
        Next

        '*************************
        Me.Text = gstrPGMID & Replace(gHeaderTitle, "　", "")
        '*************************
        'コントロール(ヘッダーパネル)の初期設定
        CntHP.mcntHP_Init()
        '*************************
        'コントロール(ファンクションパネル)の初期設定
        CntFP.mcntFP_Init()
        '*************************
        'ヘッダータイトル
        CntHP.mcntHP_NAME(0) = gHeaderTitle
        CntHP.mcntHP_NAME(1) = gstrName
        CntHP.mcntHP_NAME(2) = gstrVER
        '*************************
        '店舗コード
        CntHP.mcntHP_NAME(3) = "店舗番号" & ":"
        ' The "00000" format pads to five digits, so store 12 is shown as "00012"; the terminal
        ' and staff numbers are padded the same way.
        CntHP.mcntHP_NAME(4) = Format(gintIni店舗, "00000")
        CntHP.mcntHP_NAME(5) = "端末番号" & ":"
        CntHP.mcntHP_NAME(6) = Format(gintIni端末, "00000")

        CntHP.mcntHP_NAME(7) = "担当者" & ":"
        CntHP.mcntHP_NAME(8) = Format(glngIni担当者, "00000")

        '*************************
        'プリンター(総務デバイス名)
        ''*************************
        If Len(mXml画面定義.Xmlプリンター.Trim) > 0 Then
            CntHP.mcntHP_NAME(11) = mXml画面定義.Xmlプリンター
        End If

        CntHP.mcntHP_Disp()

        'コントロール(ファンクション)の初期設定
        '初期(１行目のファンクション表示)
        CntFP.mcntFPintF_FUNC(0) = True
        '終了(F1)
        CntFP.mcntFPintF_FUNC(C_F終了) = True
        CntFP.mcntFPstrL_NAME(C_F終了) = "F1"
        CntFP.mcntFPstrB_NAME(C_F終了) = "終了"
        CntFP.mcntFPcolBColor(C_F終了) = Color.LightCoral
        CntFP.mcntFPcolFColor(C_F終了) = Color.Black
        'ESC(F3)
        CntFP.mcntFPintF_FUNC(C_F中止) = False
        CntFP.mcntFPstrL_NAME(C_F中止) = "F3"
        CntFP.mcntFPstrB_NAME(C_F中止) = "中止"
        CntFP.mcntFPcolBColor(C_F中止) = Color.LightPink
        CntFP.mcntFPcolFColor(C_F中止) = Color.Red
        '表示(F5)
        CntFP.mcntFPintF_FUNC(C_F印刷) = True
        CntFP.mcntFPstrL_NAME(C_F印刷) = "F5"
        CntFP.mcntFPstrB_NAME(C_F印刷) = "表示"
        CntFP.mcntFPcolBColor(C_F印刷) = gcolB表示
        CntFP.mcntFPcolFColor(C_F印刷) = gcolF表示
        '即印字(F6)
        CntFP.mcntFPintF_FUNC(C_F即印刷) = True
        CntFP.mcntFPstrL_NAME(C_F即印刷) = "F6"
        CntFP.mcntFPstrB_NAME(C_F即印刷) = "即印字"
        CntFP.mcntFPcolBColor(C_F即印刷) = gcolB即印字
        CntFP.mcntFPcolFColor(C_F即印刷) = gcolF即印字
        'ＰＤＦ(F7)
        CntFP.mcntFPintF_FUNC(C_FＰＤＦ) = True
        CntFP.mcntFPstrL_NAME(C_FＰＤＦ) = "F7"
        CntFP.mcntFPstrB_NAME(C_FＰＤＦ) = "ＰＤＦ"
        CntFP.mcntFPcolBColor(C_FＰＤＦ) = gcolBＰＤＦ
        CntFP.mcntFPcolFColor(C_FＰＤＦ) = gcolFＰＤＦ
        'ＣＳＶ(F8)
        CntFP.mcntFPintF_FUNC(C_FＣＳＶ) = True
        CntFP.mcntFPstrL_NAME(C_FＣＳＶ) = "F8"
        CntFP.mcntFPstrB_NAME(C_FＣＳＶ) = "ＣＳＶ"
        CntFP.mcntFPcolBColor(C_FＣＳＶ) = gcolBＣＳＶ
        CntFP.mcntFPcolFColor(C_FＣＳＶ) = gcolFＣＳＶ

        ' The 担当者 and 設定 keys reuse the F1 and F5 labels with a trailing space and start disabled,
        ' so at start only 終了 and 表示 are live on those keys.
        CntFP.mcntFPintF_FUNC(C_F担当) = False
        CntFP.mcntFPstrL_NAME(C_F担当) = "F1 "
        CntFP.mcntFPstrB_NAME(C_F担当) = "担当者"
        CntFP.mcntFPcolBColor(C_F担当) = Color.LightGray
        CntFP.mcntFPcolFColor(C_F担当) = Color.Black

        CntFP.mcntFPintF_FUNC(C_F設定) = False
        CntFP.mcntFPstrL_NAME(C_F設定) = "F5 "
        CntFP.mcntFPstrB_NAME(C_F設定) = "設定"
        CntFP.mcntFPcolBColor(C_F設定) = Color.LightGray
        CntFP.mcntFPcolFColor(C_F設定) = Color.Black

        'ファンクションバックアップ
        For i As Integer = 1 To 24
            Fkey(i) = CntFP.mcntFPintF_FUNC(i)
        Next

        CntFP.cntsubFP_Disp(1)

        mblnChk_Cancel = False

        ' The staff number is written again and the header redrawn after sub担当者変更, so the panel
        ' shows the state left by that call.
        CntHP.mcntHP_NAME(8) = Format(glngIni担当者, "00000")
        Call sub担当者変更(glngIni担当者, False)
        CntHP.mcntHP_Disp()

        'メモラベル設定
        Call sub画面初期化()

    End Sub

    '*************************************************************************************
    '機能　　：　ファンクションの設定処理
    '
    '*************************************************************************************
    Private Sub subFkey_Function()
        ' Restores the enable flags saved in Shown and redraws the first row. It gives the
        ' intended result only after Shown has filled Fkey.
        For i As Integer = 1 To 24
            CntFP.mcntFPintF_FUNC(i) = Fkey(i)
        Next

        CntFP.cntsubFP_Disp(1)
    End Sub

    '*************************************************************************************
    '機能　　：　ＧＯＴフォーカス処理
    '引数　　：　[I/ ]
    '戻り値　：　なし
    '*************************************************************************************
    Private Sub subTextBox_GotFocus(ByVal sender As Object, ByVal e As EventArgs)
        Dim intI As Integer

        ' Tag holds the slot number stored in Shown. Only boxes registered there have this
        ' handler, so the conversion always finds an Integer.
        intI = CType(CType(sender, TextBox).Tag, Integer)

        subメモ設定(intI)

    End Sub

    '*************************************************************************************
    '機能　　：　lostフォーカス処理
    '引数　　：　[I/ ]
    '戻り値　：　なし
    '*************************************************************************************
    Private Sub subTextBox_Leave(ByVal sender As Object, ByVal e As EventArgs)

        ' Clears the item memo that subメモ設定 showed on focus, and records the control that is
        ' active at the moment of leaving in mconCONTROL.
        lblMemo1.Text = ""
        mconCONTROL = Me.ActiveControl
    End Sub

    '*************************************************************************************
    '機能　　：　Xml画面定義Data作成
    '引数　　：　[I/ ]
    '戻り値　：　なし
    '*************************************************************************************
    Private Sub subXml_画面定義_Read()
        ' Plain concatenation with no separator added, so gstrAPL_PATH must already end with a
        ' path separator.
        mstrXml画面定義_File = gstrAPL_PATH & mstr画面定義_File

        If File.Exists(mstrXml画面定義_File) = True Then
            ' Shift_JIS matches the encoding subXML_NoFile writes with, so Japanese text in the
            ' defaults round-trips.
            Dim reader As New System.IO.StreamReader(mstrXml画面定義_File, Shift_JIS)
            Try
                ' Deserialize returns Object, and Option Strict Off lets it be assigned to the
                ' typed field without a cast. Conversion runs only when deserialization succeeds.
                mXml画面定義 = serializer.Deserialize(reader)
                reader.Close()
                subXml_to_項目Data()
            Catch ex As Exception
                With gobjCommDB
                    ' Message 90/90 is shown only when gobjCommDB finds it. The form closes either
                    ' way, and no item data is converted for a file that could not be read.
                    If .FncGET_MSG(90, 90) = True Then
                        MsgBox(.mstrMsg_1)
                    End If
                End With
                reader.Close()
                Me.Close()
            End Try
        Else
            'Xmlファイルを作成する
            subXML_NoFile()
            subXml_to_項目Data()

        End If

    End Sub

    '*************************************************************************************
    '機能　　：　外部Xmlファイルを作成
    '
    '*************************************************************************************
    Private Sub subXML_NoFile()

        ' Column names for the item rows below. After Split, the leading "Dummy" field takes index
        ' 0, so real columns start at index 1.
        mXml画面定義.Xml名称 = "Dummy,Name           ,Flag,Key,PosX,PosY,Inde,Tabs,Home,Order,Note,NoteContents          ,ToTxtFlag,InitFrom,     InitTo       ,NnsMaxByte,CopyFlag,Memo1                                                      ,Meno2             ,"

        ' Numeric columns are zero-padded fixed-width text. In the title row only the Memo1 column
        ' carries content, the report title.
        mXml画面定義.Xmlタイトル = "Dummy,           ,0001,000,0000,0000,0000,0000,0999,00000,0000,                      ,000000000,0000000000000,0000000000000,0000000000,00000000,部 門 別 売 上 一 覧 表                                    ,                  ,"

        ' Worked example for 店舗: Flag 0001, Key 001, PosX 0220, PosY 0124, InitTo 0000000099999
        ' and NnsMaxByte 0000000005. The five-byte limit matches the five-digit upper bound 99999
        ' given in the memo.
        mXml画面定義.Xml店舗 = "Dummy,店舗コード*:   ,0001,001,0220,0124,0001,0001,0003,00001,0000,店舗                  ,000000001,0000000000000,0000000099999,0000000005,00000001,店舗を設定してください。　０－９９９９９                   ,                  ,"

        mXml画面定義.Xml年月 = "Dummy,基準年月*:     ,0000,002,0220,0176,0002,0001,0900,00000,0002,年月                  ,000000001,0000000000000,0000000999999,0000000008,00000000,年月を設定してください。                                   ,                  ,"

        mXml画面定義.Xml日付 = "Dummy,基準日付*:     ,0001,003,0220,0202,0003,0001,0900,00000,0002,日付                  ,000000001,0000000000000,0000099999999,0000000008,00000000,日付を設定してください。                                   ,                  ,"

        mXml画面定義.Xml大分類 = "Dummy,大分類*:     ,0001,004,0220,0234,0004,0001,0007,00000,0000,大分類                ,000000001,0000000000000,0000000009999,0000000004,00000001,大分類を設定してください。　０－９９９９                   ,                  ,"

        mXml画面定義.Xml分類 = "Dummy,分類*:         ,0001,005,0220,0286,0005,0001,0006,00000,0000,分類                  ,000000001,0000000000000,0000000009999,0000000004,00000001,分類を設定してください。　０－９９９９                     ,                  ,"

        mXml画面定義.Xml部門 = "Dummy,部門*:         ,0001,006,0220,0336,0006,0001,0005,00001,0000,部門                  ,000000001,0000000000000,0000000009999,0000000004,00000001,部門を設定してください。　０－９９９９                     ,                  ,"

        mXml画面定義.Xml仕入先 = "Dummy,仕入先*:     ,0000,007,0220,0386,0007,0001,0008,00001,0000,仕入先                ,000000001,0000000000000,0000000999999,0000000006,00000001,仕入先を設定してください。　０－９９９９９９               ,                  ,"

        mXml画面定義.Xmlメーカー = "Dummy,メーカー*: ,0000,008,0220,0442,0008,0001,0009,00001,0000,メーカー              ,000000001,0000000000000,0000999999999,0000000009,00000001,メーカーを設定してください。　０－９９９９９９９９９       ,                  ,"

        mXml画面定義.Xml商品 = "Dummy,商品*:         ,0000,009,0220,0498,0009,0001,0101,00001,0000,商品　　              ,000000001,0000000000000,0999999999999,0000000013,00000001,商品を設定してください。　０－９９９９９９９９９           ,                  ,"

        mXml画面定義.Xml得意先 = "Dummy,得意先*:     ,0000,010,0220,0554,0010,0001,0022,00001,0000,得意先　              ,000000001,0000000000000,0999999999999,0000000013,00000001,得意先を設定してください。　０－９９９９９９９９９         ,                  ,"

        mXml画面定義.Xml担当者 = "Dummy,担当者*:   　,0000,011,0220,0234,0011,0001,0014,00001,0000,担当者　　            ,000000001,0000000000000,0000000099999,0000000005,00000001,担当者を設定してください。　０－９９９９９９９９９         ,                  ,"

        mXml画面定義.Xmlクラス = "Dummy,クラス*:   　,0000,012,0220,0498,0014,0001,0023,00001,0000,クラス　　            ,000000001,0000000000000,0000000009999,0000000004,00000001,クラスを設定してください。　０－９９９９                   ,                  ,"

        mXml画面定義.Xml委託 = "Dummy,委託   :     　,0000,013,0220,0554,0013,0001,0999,00001,0000,委託　　　            ,000000001,0000000000000,0000000000009,0000000001,00000001,委託を設定してください。　０－９  　　               　　　,                  ,"

        mXml画面定義.Xmlレポート = "Dummy,レポート : ,0000,014,0220,0582,0012,0001,0999,00001,0000,レポート　            ,000000001,0000000000000,0000000009999,0000000004,00000001,レポート番号を設定してください。　０－９９９９  　　       ,                  ,"

        mXml画面定義.Xmlレジ = "Dummy,レジ番号 :     ,0000,015,0220,0480,0012,0001,0999,00001,0000,レジ番号　            ,000000001,0000000000000,0000000009999,0000000004,00000001,レジ番号を設定してください。　０－９９９９  　　      　　 ,                  ,"

        ' Check-box rows use their own layout. After Dummy come a flag, a caption and four
        ' numbers, then six groups of four values, each ending in a label.
        mXml画面定義.Xmlチェック1 = "Dummy,1,プリント店舗,220,410,590,062,1,152,024,個別店舗,1,388,024,店舗合計,0,588,024,box3    ,0,788,024,box4    ,0,588,024,box5    ,0,588,024,box6    ,"
        mXml画面定義.Xmlチェック2 = "Dummy,0,プリント店舗,222,400,590,062,1,152,024,個別店舗,1,388,024,店舗合計,0,588,024,box3    ,0,788,024,box4    ,0,588,024,box5    ,0,588,024,box6    ,"

        mXml画面定義.Xmlラジオ1 = "　Dummy,1,プリント明細,220,480,590,062,1,152,024,部門別  ,1,388,024,分類別  ,0,588,024,box3    ,0,788,024,box4    ,0,588,024,box5    ,0,588,024,box6    ,"
        ' This radio row carries six options, each given as a flag, two numbers and a label.
        mXml画面定義.Xmlラジオ2 = "　Dummy,0,期間指定    ,220,114,220,300,1,060,040,日 次   ,1,060,080,週      ,1,060,120,月　次  ,1,060,160,４半期  ,1,060,200,年　次  ,1,060,240,期間指定,"

        ' 日売上, 週売上 and 月売上 sit at fields 7, 11 and 15, the same fields that hold 前年比 in row C, so
        ' each label falls above the last column of one four-column group.
        mXml画面定義.Xml帳票ヘッダーA = "Dummy,    ,        ,         ,        ,        ,      ,日売上,        ,        ,      ,週売上,        ,        ,      ,月売上,,,,,,,,,,,,,,,,,"
        mXml画面定義.Xml帳票ヘッダーB = "Dummy,    ,        ,         ,        ,        ,      ,      ,        ,        ,      ,      ,        ,        ,      ,      ,,,,,,,,,,,,,,,,,"
        mXml画面定義.Xml帳票ヘッダーC = "Dummy,部門,部門名称,         ,売上数量,売上金額,構成比,前年比,売上数量,売上金額,構成比,前年比,売上数量,売上金額,構成比,前年比,,,,,,,,,,,,,,,,,"
        mXml画面定義.Xml帳票ヘッダーD = "Dummy,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,"

        ' An empty name makes the Shown handler keep the header's initial printer text.
        mXml画面定義.Xmlプリンター = ""

        ' False means overwrite, so any damaged file that led here is replaced in full.
        Dim writer As New System.IO.StreamWriter(mstrXml画面定義_File, False, Shift_JIS)
        serializer.Serialize(writer, mXml画面定義)
        writer.Close()

    End Sub

    '*************************************************************************************
    '機能　　：　Xml画面定義Data項目変換
    '
    '*************************************************************************************
    Private Sub subXml_to_項目Data()

        ' Set before row 0, the title row, is converted.
        gudt項目Data(0).mintHome = 14

        Dim strTemp() As String
        ' Item rows map in order to gudt項目Data 0 to 15 (title, 店舗, … , レジ). Check, radio and
        ' header rows use their own 1-based indexes.
        strTemp = Split(mXml画面定義.Xmlタイトル, ",")
        sub各項目定義変換処理(strTemp, 0)

        strTemp = Split(mXml画面定義.Xml店舗, ",")
        sub各項目定義変換処理(strTemp, 1)

        strTemp = Split(mXml画面定義.Xml年月, ",")
        sub各項目定義変換処理(strTemp, 2)

        strTemp = Split(mXml画面定義.Xml日付, ",")
        sub各項目定義変換処理(strTemp, 3)

        strTemp = Split(mXml画面定義.Xml大分類, ",")
        sub各項目定義変換処理(strTemp, 4)

        strTemp = Split(mXml画面定義.Xml分類, ",")
        sub各項目定義変換処理(strTemp, 5)

        strTemp = Split(mXml画面定義.Xml部門, ",")
        sub各項目定義変換処理(strTemp, 6)

        strTemp = Split(mXml画面定義.Xml仕入先, ",")
        sub各項目定義変換処理(strTemp, 7)

        strTemp = Split(mXml画面定義.Xmlメーカー, ",")
        sub各項目定義変換処理(strTemp, 8)

        strTemp = Split(mXml画面定義.Xml商品, ",")
        sub各項目定義変換処理(strTemp, 9)

        strTemp = Split(mXml画面定義.Xml得意先, ",")
        sub各項目定義変換処理(strTemp, 10)

        strTemp = Split(mXml画面定義.Xml担当者, ",")
        sub各項目定義変換処理(strTemp, 11)

        strTemp = Split(mXml画面定義.Xmlクラス, ",")
        sub各項目定義変換処理(strTemp, 12)

        strTemp = Split(mXml画面定義.Xml委託, ",")
        sub各項目定義変換処理(strTemp, 13)

        strTemp = Split(mXml画面定義.Xmlレポート, ",")
        sub各項目定義変換処理(strTemp, 14)

        strTemp = Split(mXml画面定義.Xmlレジ, ",")
        sub各項目定義変換処理(strTemp, 15)

        strTemp = Split(mXml画面定義.Xmlチェック1, ",")
        subチェックボックス定義変換処理(strTemp, 1)

        strTemp = Split(mXml画面定義.Xmlチェック2, ",")
        subチェックボックス定義変換処理(strTemp, 2)


        strTemp = Split(mXml画面定義.Xmlラジオ1, ",")
        subラジオボックス定義変換処理(strTemp, 1)

        strTemp = Split(mXml画面定義.Xmlラジオ2, ",")
        subラジオボックス定義変換処理(strTemp, 2)


        strTemp = Split(mXml画面定義.Xml帳票ヘッダーA, ",")
        sub帳票ヘッダー項目定義変換処理(strTemp, 1)

        strTemp = Split(mXml画面定義.Xml帳票ヘッダーB, ",")
        sub帳票ヘッダー項目定義変換処理(strTemp, 2)

        strTemp = Split(mXml画面定義.Xml帳票ヘッダーC, ",")
        sub帳票ヘッダー項目定義変換処理(strTemp, 3)

        strTemp = Split(mXml画面定義.Xml帳票ヘッダーD, ",")
        sub帳票ヘッダー項目定義変換処理(strTemp, 4)

        gstrPrinterNm = mXml画面定義.Xmlプリンター

        ' The command string is split the same way and spread over up to five command entries.
        strTemp = Split(mstrCommand, ",")
        subＣｏｍｍａｎｄ項目定義変換処理(strTemp)

    End Sub

    ''' <summary>
    ''' Copies field k to gudtCommandData(k + 1) for k from 0 to 4. Fields past index 4 are ignored,
    ''' and entries past the last field keep their old values. For example, "A,B" sets only entries
    ''' 1 and 2, and an empty string sets entry 1 to empty.
    ''' </summary>
    Private Sub subＣｏｍｍａｎｄ項目定義変換処理( _
        ByVal strData() As String)

        For introw As Integer = 0 To strData.GetUpperBound(0)
            Select Case introw
                Case 0
                    gudtCommandData(1).mstrConnand = strData(0)
                Case 1
                    gudtCommandData(2).mstrConnand = strData(1)
                Case 2
                    gudtCommandData(3).mstrConnand = strData(2)
                Case 3
                    gudtCommandData(4).mstrConnand = strData(3)
                Case 4
                    gudtCommandData(5).mstrConnand = strData(4)
            End Select
        Next

    End Sub

    ''' <summary>
    ''' Copies fields 1 to 30 into mstrHeaderNm1 to mstrHeaderNm30 and skips the Dummy field at
    ''' index 0. A row that splits into fewer than 31 fields throws an index error, and fields
    ''' beyond 30 are ignored. Row C, for example, gives mstrHeaderNm1 = "部門" and mstrHeaderNm2 =
    ''' "部門名称".
    ''' </summary>
    Private Sub sub帳票ヘッダー項目定義変換処理( _
                            ByVal strData() As String, _
                            ByVal intI As Integer)

        With gudt帳票ヘッダー項目Data(intI)
            .mstrHeaderNm1 = strData(1)
            .mstrHeaderNm2 = strData(2)
            .mstrHeaderNm3 = strData(3)
            .mstrHeaderNm4 = strData(4)
            .mstrHeaderNm5 = strData(5)
            .mstrHeaderNm6 = strData(6)
            .mstrHeaderNm7 = strData(7)
            .mstrHeaderNm8 = strData(8)
            .mstrHeaderNm9 = strData(9)
            .mstrHeaderNm10 = strData(10)
            .mstrHeaderNm11 = strData(11)
            .mstrHeaderNm12 = strData(12)
            .mstrHeaderNm13 = strData(13)
            .mstrHeaderNm14 = strData(14)
            .mstrHeaderNm15 = strData(15)
            .mstrHeaderNm16 = strData(16)
            .mstrHeaderNm17 = strData(17)
            .mstrHeaderNm18 = strData(18)
            .mstrHeaderNm19 = strData(19)
            .mstrHeaderNm20 = strData(20)
            .mstrHeaderNm21 = strData(21)
            .mstrHeaderNm22 = strData(22)
            .mstrHeaderNm23 = strData(23)
            .mstrHeaderNm24 = strData(24)
            .mstrHeaderNm25 = strData(25)
            .mstrHeaderNm26 = strData(26)
            .mstrHeaderNm27 = strData(27)
            .mstrHeaderNm28 = strData(28)
            .mstrHeaderNm29 = strData(29)
            .mstrHeaderNm30 = strData(30)
        End With
    End Sub

End Class
