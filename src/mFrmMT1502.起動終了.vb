' Starts and shuts down the mFrmMT1502 form. On load, it starts the common DB object and either
' opens a database connection or reuses one that is already open. It then gives that connection
' and the common object to each master-data helper, copies the XML initial settings into globals,
' and fills names, combo boxes, screen items and data tables. On close, it writes a few settings
' back, calls the common shutdown routine, closes the connection only if this form opened it, and
' releases the global helpers. The mblnDBOpen flag, set at load, is what tells the close handler
' whether the connection is its own to close.
Partial Public Class mFrmMT1502
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These text boxes are declared WithEvents, so handlers elsewhere in the class can attach to
    ''' them with Handles clauses.
    ''' </summary>
    Private WithEvents txtクラスTo As NnsTextBox.NnsTextBox
    Private WithEvents txtクラスFrom As NnsTextBox.NnsTextBox
    Private WithEvents txt委託To As NnsTextBox.NnsTextBox
    Private WithEvents txt委託From As NnsTextBox.NnsTextBox
    Private WithEvents txtレポートTo As NnsTextBox.NnsTextBox
    Private WithEvents txtレポートFrom As NnsTextBox.NnsTextBox
    Private WithEvents txtレジTo As NnsTextBox.NnsTextBox
    Private WithEvents txtレジFrom As NnsTextBox.NnsTextBox


    Private Sub mFrmMT1502_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        With gobjCommDB
            ' The values go back into the XML settings object before psb共通終了 runs. The "00000"
            ' format zero-pads the person code, so 42 becomes "00042".
            .Xml初期設定.Xml担当者 = Format(glngIni担当者, "00000")
            .Xml初期設定.Xml担当Level = Format(gintIni担当Level, "0")
            .Xml初期設定.XmlCSV_WRITE_PATHLast = gstrIniCSV_WRITE_PATHLast
            .psb共通終了()
            ' mblnDBOpen is True only when Load found the connection closed and opened it, so a
            ' connection that was already open is left for whoever opened it.
            If mblnDBOpen = True Then
                ModMT1502_Main.gobjCommDB.mcnnMate.Close()
            End If
        End With

        ' These references are cleared only after the With block above has finished using
        ' gobjCommDB.
        gobjCommDB = Nothing
        gobjTenpo = Nothing
        gobjDbnri = Nothing
        gobjBunri = Nothing
        gobjBumon = Nothing
        gobjTanto = Nothing
        gobjSiire = Nothing
        gobjMaker = Nothing
        gobjRegmf = Nothing
        gobjSystm = Nothing
        gobjClass = Nothing
        gFrmMs_Get = Nothing
        gFrm集計明細 = Nothing

    End Sub

    Private Sub mFrmMT1502_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '初期設定（共通＆アプリケーションＰＧ専用情報）処理

        gstrAPL_PATH = Application.StartupPath
        gobjCommDB.mstrPATH = gstrAPL_PATH
        ' If common start-up fails, End stops the program at once and the rest of Load never runs.
        If gobjCommDB.pfc共通開始(Nothing) = False Then
            MsgBox("プログラム開始できませんでした。強制終了いたします。")
            End
        End If

        ' A closed connection is opened through pfcDBOpen and this form takes ownership of it. An
        ' open one is handed to gobjCommDB instead, and ownership is not recorded.
        If mcnnMate.State = ConnectionState.Closed Then
            If gobjCommDB.pfcDBOpen = False Then
                MsgBox("データベースに接続できませんでした。強制終了いたします。")
                End
            End If
            mcnnMate = gobjCommDB.mcnnMate
            mblnDBOpen = True
        Else
            gobjCommDB.mcnnMate = mcnnMate
            mblnDBOpen = False
        End If

        ' Every helper gets the same connection object, so all of their queries share the one
        ' session chosen above.
        gobjTenpo.mcnnMate = gobjCommDB.mcnnMate
        gobjDbnri.mcnnMate = gobjCommDB.mcnnMate
        gobjBunri.mcnnMate = gobjCommDB.mcnnMate
        gobjBumon.mcnnMate = gobjCommDB.mcnnMate
        gobjTanto.mcnnMate = gobjCommDB.mcnnMate
        gobjSiire.mcnnMate = gobjCommDB.mcnnMate
        gobjMaker.mcnnMate = gobjCommDB.mcnnMate
        gobjSyohn.mcnnMate = gobjCommDB.mcnnMate
        gobjKmf.mcnnMate = gobjCommDB.mcnnMate
        gobjClass.mcnnMate = gobjCommDB.mcnnMate

        gobjRegmf.mcnnMate = gobjCommDB.mcnnMate
        gobjSystm.mcnnMate = gobjCommDB.mcnnMate
        gFrmMs_Get.mcnnMate = gobjCommDB.mcnnMate
        gFrm集計明細.gcnnMate = gobjCommDB.mcnnMate

        ' Each helper also gets a reference to the same common object, not a separate instance.
        gobjTenpo.mobjcommDB = gobjCommDB
        gobjDbnri.mobjcommDB = gobjCommDB
        gobjBunri.mobjcommDB = gobjCommDB
        gobjBumon.mobjcommDB = gobjCommDB
        gobjTanto.mobjcommDB = gobjCommDB
        gobjSiire.mobjcommDB = gobjCommDB
        gobjMaker.mobjcommDB = gobjCommDB
        gobjRegmf.mobjcommDB = gobjCommDB
        gobjSystm.mobjcommDB = gobjCommDB
        gobjSyohn.mobjcommDB = gobjCommDB
        gobjKmf.mobjcommDB = gobjCommDB
        gobjClass.mobjcommDB = gobjCommDB


        ' The start date and time are read from gobjCommDB's fields only after this call.
        gobjCommDB.pfcGetSysdate()

        gintSTART_Date = gobjCommDB.mintSYSDATE
        gintSTART_Time = gobjCommDB.mintSYSDATE_Time


        gintIni会社 = gobjCommDB.Xml初期設定.Xml会社
        gintIni店舗 = gobjCommDB.Xml初期設定.Xml店舗
        gstrIni名称 = gobjCommDB.Xml初期設定.Xml名称
        gintIni端末 = gobjCommDB.Xml初期設定.Xml端末
        gstrIni端末名称 = gobjCommDB.Xml初期設定.Xml端末名称
        ' glngIni担当者 is read here and written back, formatted, in FormClosed. gintIni担当Level and
        ' the CSV write path follow the same round trip.
        glngIni担当者 = gobjCommDB.Xml初期設定.Xml担当者
        gintInt複数起動 = gobjCommDB.Xml初期設定.Xml複数起動

        gstrIniオラクル = gobjCommDB.Xml初期設定.Xmlオラクル
        gstrIniCSV_READ_PATH = gobjCommDB.Xml初期設定.XmlCSV_READ_PATH
        gstrIniCSV_READ_PATHLast = gobjCommDB.Xml初期設定.XmlCSV_READ_PATHLast
        gintIniCSV_READ_Last = gobjCommDB.Xml初期設定.XmlCSV_READ_Last
        gstrIniCSV_WRITE_PATH = gobjCommDB.Xml初期設定.XmlCSV_WRITE_PATH
        gstrIniCSV_WRITE_PATHLast = gobjCommDB.Xml初期設定.XmlCSV_WRITE_PATHLast
        gintIniCSV_WRITE_Last = gobjCommDB.Xml初期設定.XmlCSV_WRITE_Last
        gstrIniEXCEL_PATH = gobjCommDB.Xml初期設定.XmlEXCEL_PATH
        gstrIniPDF_PATH = gobjCommDB.Xml初期設定.XmlPDF_PATH
        gstrIniLOG_PATH = gobjCommDB.Xml初期設定.XmlLOG_PATH
        gstrIniLOG = gobjCommDB.Xml初期設定.XmlLOG

        gintIni端末Level = gobjCommDB.Xml初期設定.Xml端末Level
        gintIni担当Level = gobjCommDB.Xml初期設定.Xml担当Level
        gintIniメンテMode = gobjCommDB.Xml初期設定.XmlメンテMode
        gblnIni実行chk = gobjCommDB.Xml初期設定.Xml実行チェック
        gintIniSuperPassWord = gobjCommDB.Xml初期設定.XmlSuperPassWord
        gintIniPrintNo = gobjCommDB.Xml初期設定.XmlPrintNo

        gintIni検索 = gobjCommDB.Xml初期設定.Xml検索
        gintIni処理店舗 = gobjCommDB.Xml初期設定.Xml処理店舗
        gstrIniプリンター = gobjCommDB.Xml初期設定.Xmlプリンター
        gintIni週開始曜日 = gobjCommDB.Xml初期設定.Xml週開始曜日

        ' Command() returns the program's command-line arguments as one string.
        mstrCommand = Command()

        ' This must run before the lookups below, which test each item's mintFlag in gudt項目Data.
        subXml_画面定義_Read()

        ' Each name lookup runs only when its item's flag equals pFlag.cFlag_ON.
        If gudt項目Data(C_店舗).mintFlag = pFlag.cFlag_ON Then subGetTenpoNM()    '店舗名を取得
        If gudt項目Data(C_大分).mintFlag = pFlag.cFlag_ON Then subGetDbnriNM()    'DBNRI名を取得
        If gudt項目Data(C_分類).mintFlag = pFlag.cFlag_ON Then subGetBunriNM()    '分類名を取得
        If gudt項目Data(C_部門).mintFlag = pFlag.cFlag_ON Then subGetBumonNM()    '部門名を取得
        If gudt項目Data(C_仕入先).mintFlag = pFlag.cFlag_ON Then subGetSiireNM()    '仕入先名を取得
        If gudt項目Data(C_メーカー).mintFlag = pFlag.cFlag_ON Then subGetMakerNM()    'メーカー名を取得
        If gudt項目Data(C_担当者).mintFlag = pFlag.cFlag_ON Then subGetTantoNM()    '担当者名を取得
        If gudt項目Data(C_商品).mintFlag = pFlag.cFlag_ON Then subGetSyohnNM()    '商品名を取得
        If gudt項目Data(C_得意先).mintFlag = pFlag.cFlag_ON Then subGetKmfNM()
        If gudt項目Data(C_クラス).mintFlag = pFlag.cFlag_ON Then subGetclassNM()    'class名を取得

        gobjSystm.subシステム_Clear_All()
        ' The record is cleared first, then the company key is set in element 0 before the fetch.
        ' mintHAJIME and mintSIME are read from that same element afterwards.
        gobjSystm.mudtSYSTM(0).mintKAISYA = gintIni会社
        gobjSystm.fncシステム_get()
        gint期首 = gobjSystm.mudtSYSTM(0).mintHAJIME
        gint締日 = gobjSystm.mudtSYSTM(0).mintSIME

        ' Combo data and screen items are set after the system values are loaded, and the three
        ' data tables are built last.
        Call subコンボボックスデータ設定()
        Call sub画面項目セット処理()

        Call subMainDataTable_Set()
        Call subKyakuDataTable_Set()
        Call subTenpoTotalDataTable_Set()

    End Sub

End Class
