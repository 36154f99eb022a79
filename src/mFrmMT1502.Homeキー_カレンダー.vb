Option Strict Off
Option Explicit On

Imports cntFkeyPanel86.CntFk
Imports cntHaedPanel86.CntHd
Imports System.Data.OleDb
Imports Microsoft.VisualBasic.ControlChars
Imports Microsoft.VisualBasic.FileIO

Partial Public Class mFrmMT1502
    Inherits System.Windows.Forms.Form

#Region "Home_Key 共通処理"
    ''=========================================================================
    ''　処理概要：画面呼び出し共通処理
    ''=========================================================================
    Private Sub subHome_Key_Down(ByVal intKoumoku As Integer)

        Dim intHome As Integer

        ' The menu key passes tag 91, which is not an item index and would fall outside gudt項目Data
        ' (upper bound 15). It therefore gets the fixed master kind 14 instead of a table lookup.
        If intKoumoku = C_担当者変更 Then
            intHome = 14
        Else
            intHome = gudt項目Data(intKoumoku).mintHome
        End If

        '変数初期化
        mstrCd = ""
        mstrNm = ""
        ' Stays 0 unless the lookup dialog returns a selection, which sets it to 1 below.
        mintHomeFlag = 0

        ''対象項目が年月の場合、カレンダーコントロールを表示する
        If intHome = 900 Then

            ' Values 1 to 7 map to Sunday through Saturday. Other values leave FirstDayOfWeek
            ' unchanged.
            Select Case gintIni週開始曜日
                Case 1
                    mclMCalender.FirstDayOfWeek = System.Windows.Forms.Day.Sunday
                Case 2
                    mclMCalender.FirstDayOfWeek = System.Windows.Forms.Day.Monday
                Case 3
                    mclMCalender.FirstDayOfWeek = System.Windows.Forms.Day.Tuesday
                Case 4
                    mclMCalender.FirstDayOfWeek = System.Windows.Forms.Day.Wednesday
                Case 5
                    mclMCalender.FirstDayOfWeek = System.Windows.Forms.Day.Thursday
                Case 6
                    mclMCalender.FirstDayOfWeek = System.Windows.Forms.Day.Friday
                Case 7
                    mclMCalender.FirstDayOfWeek = System.Windows.Forms.Day.Saturday
            End Select

            '==== 2007/03/20 Begin ==========================================================
            ''TAG[3]　年月ＦＲＯＭ　入力時
            ''TAG[4]　年月ＴＯ　入力時
            ''TAG[5]　日付ＦＲOＭ　入力時
            ''TAG[6]　日付ＴＯ　入力時
            Select Case mintTag

                ' The month text without slashes, times 100 plus 1, gives the first day of that
                ' month. For example 2000/04 → 200004 → 20000401 → 2000/04/01. Val is used for the
                ' check so empty text gives 0 and fails IsDate without throwing, and the calendar
                ' then opens on gintSTART_Date. CInt runs only after the check passes.
                Case C_年月F
                    mclMCalender.Top = gudt項目Data(C_年月).mintPosY
                    mclMCalender.Left = gudt項目Data(C_年月).mintPosX + C_Left_B
                    If IsDate(Format(Val(Replace(txt年月From.Text, "/", "")) * 100 + 1, "0000/00/00")) = True Then
                        mclMCalender.SelectionEnd = Format(CInt(Replace(txt年月From.Text, "/", "")) * 100 + 1, "0000/00/00")
                    Else
                        mclMCalender.SelectionEnd = Format(gintSTART_Date, "0000/00/00")
                    End If

                ' Same conversion for the To month. Only the horizontal offset differs, C_Left_E
                ' instead of C_Left_B.
                Case C_年月T
                    mclMCalender.Top = gudt項目Data(C_年月).mintPosY
                    mclMCalender.Left = gudt項目Data(C_年月).mintPosX + C_Left_E
                    If IsDate(Format(Val(Replace(txt年月To.Text, "/", "")) * 100 + 1, "0000/00/00")) = True Then
                        mclMCalender.SelectionEnd = Format(CInt(Replace(txt年月To.Text, "/", "")) * 100 + 1, "0000/00/00")
                    Else
                        mclMCalender.SelectionEnd = Format(gintSTART_Date, "0000/00/00")
                    End If

                ' When its digits form a valid date the box is rewritten in 0000/00/00 form,
                ' otherwise it is replaced by gintSTART_Date. Either way CDate below receives a
                ' slash-separated date string.
                Case C_日付F
                    mclMCalender.Top = gudt項目Data(C_日付).mintPosY
                    mclMCalender.Left = gudt項目Data(C_日付).mintPosX + C_Left_B

                    If IsDate(Format(Val(Replace(txt日付From.Text, "/", "")), "0000/00/00")) = True Then
                        txt日付From.Text = Format(Format(CInt(Replace(txt日付From.Text, "/", "")), "0000/00/00"), "")
                    Else
                        txt日付From.Text = Format(gintSTART_Date, "0000/00/00")
                    End If
                    mclMCalender.SelectionEnd = CDate(txt日付From.Text)
                Case C_日付T
                    mclMCalender.Top = gudt項目Data(C_日付).mintPosY
                    mclMCalender.Left = gudt項目Data(C_日付).mintPosX + C_Left_E
                    If IsDate(Format(Val(Replace(txt日付To.Text, "/", "")), "0000/00/00")) = True Then
                        txt日付To.Text = Format(Format(CInt(Replace(txt日付To.Text, "/", "")), "0000/00/00"), "")
                    Else
                        txt日付To.Text = Format(gintSTART_Date, "0000/00/00")
                    End If
                    mclMCalender.SelectionEnd = CDate(txt日付To.Text)
                    ' The Visible assignment after this Select shows the calendar for every case,
                    ' including this one.
                    mclMCalender.Visible = True
            End Select


            '==== 2007/03/20 End ==========================================================
            mclMCalender.Visible = True
            ' The calendar is brought above the controls it overlaps and given focus. The Exit Sub
            ' then skips the master lookup entirely for the calendar case.
            mclMCalender.BringToFront()
            mclMCalender.Focus()
            Exit Sub
        End If
        ''前Frmクリア
        gFrmMs_Get.mblnInCond1_Flag = False
        gFrmMs_Get.mstrInCond1_Name = ""
        gFrmMs_Get.mlngInCond1_From = 0
        gFrmMs_Get.mlngInCond1_To = 0

        gFrmMs_Get.mblnInCond2_Flag = False
        gFrmMs_Get.mstrInCond2_Name = ""
        gFrmMs_Get.mlngInCond2_From = 0
        gFrmMs_Get.mlngInCond2_To = 0

        ' A product lookup needs one processing store. If FncSyohn_Home_Chk cannot fix one,
        ' intHome becomes 999, which fails the below-900 test, and no dialog opens.
        If intHome = 101 Then
            If FncSyohn_Home_Chk() = False Then
                '処理分岐....False:処理戻り
                intHome = 999
            Else
                ' Condition 1 is the category range. It is 0 to 9999 when the category item is
                ' off, the From value on both ends when the item has no To box, and otherwise From
                ' to To. CInt throws if a box it reads is empty or not numeric.
                If gudt項目Data(C_分類).mintFlag = pFlag.cFlag_OFF Then
                    gFrmMs_Get.mlngInCond1_From = 0
                    gFrmMs_Get.mlngInCond1_To = 9999
                Else
                    If gudt項目Data(C_分類).mintToTxtFlag = 0 Then
                        gFrmMs_Get.mlngInCond1_From = CInt(txt分類From.Text)
                        gFrmMs_Get.mlngInCond1_To = CInt(txt分類From.Text)
                    Else
                        gFrmMs_Get.mlngInCond1_From = CInt(txt分類From.Text)
                        gFrmMs_Get.mlngInCond1_To = CInt(txt分類To.Text)
                    End If
                End If
                ' Condition 2 is built the same way from the department item and its boxes.
                If gudt項目Data(C_部門).mintFlag = pFlag.cFlag_OFF Then
                    gFrmMs_Get.mlngInCond2_From = 0
                    gFrmMs_Get.mlngInCond2_To = 9999
                Else
                    If gudt項目Data(C_部門).mintToTxtFlag = 0 Then
                        gFrmMs_Get.mlngInCond2_From = CInt(txt部門From.Text)
                        gFrmMs_Get.mlngInCond2_To = CInt(txt部門From.Text)
                    Else
                        gFrmMs_Get.mlngInCond2_From = CInt(txt部門From.Text)
                        gFrmMs_Get.mlngInCond2_To = CInt(txt部門To.Text)
                    End If
                End If
                ' Both conditions are switched on and named only for the product lookup. Every
                ' other master opens with them cleared.
                gFrmMs_Get.mblnInCond1_Flag = True
                gFrmMs_Get.mstrInCond1_Name = "分類"
                gFrmMs_Get.mblnInCond2_Flag = True
                gFrmMs_Get.mstrInCond2_Name = "部門"
            End If
        End If
        ' Any master kind below 900 opens the dialog. 900 has already returned, and 999 skips it.
        If intHome < 900 Then
            gFrmMs_Get.mintInMaster = intHome              ''1.引数１(マスタ区分)
            gFrmMs_Get.mintInKaisya = gintIni会社          ''2.会社コード
            mblnChk_Cancel = True
            gFrmMs_Get.ShowDialog()
            ' True means a row was chosen, and mlngOutCD and mstrOutNM hold its code and name. The
            ' tag saved by subタグ処理, or 91 for the menu key, decides which box and label receive
            ' them.
            If gFrmMs_Get.mblnOutFlag = True Then
                mintHomeFlag = 1
                Select Case mintTag
                    Case C_店舗F
                        ' Codes are formatted without leading zeros. The field width differs by
                        ' master: five places for stores and categories, seven for suppliers, ten
                        ' for makers and fourteen for products, customers and staff.
                        txt店舗From.Text = Format(gFrmMs_Get.mlngOutCD, "####0")
                        lbl店舗NmFrom.Text = gFrmMs_Get.mstrOutNM
                        ' With the copy flag on, choosing the From value also fills the To side,
                        ' so a single pick gives a one-value range.
                        If gudt項目Data(C_店舗).mintCopyFlag = 1 Then
                            txt店舗To.Text = txt店舗From.Text
                            lbl店舗NmTo.Text = lbl店舗NmFrom.Text
                        End If
                        ' After a box is filled, focus moves to the next tab stop, as in every
                        ' case here.
                        Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
                    Case C_店舗T
                        txt店舗To.Text = Format(gFrmMs_Get.mlngOutCD, "####0")
                        lbl店舗NmTo.Text = gFrmMs_Get.mstrOutNM
                        Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

                    Case C_大分F
                        txt大分類From.Text = Format(gFrmMs_Get.mlngOutCD, "####0")
                        lbl大分類NmFrom.Text = gFrmMs_Get.mstrOutNM
                        If gudt項目Data(C_大分).mintCopyFlag = 1 Then
                            txt大分類To.Text = txt大分類From.Text
                            lbl大分類NmTo.Text = lbl大分類NmFrom.Text
                        End If
                        Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

                    Case C_大分T
                        txt大分類To.Text = Format(gFrmMs_Get.mlngOutCD, "####0")
                        lbl大分類NmTo.Text = gFrmMs_Get.mstrOutNM
                        Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

                    Case C_分類F
                        txt分類From.Text = Format(gFrmMs_Get.mlngOutCD, "####0")
                        lbl分類NmFrom.Text = gFrmMs_Get.mstrOutNM
                        If gudt項目Data(C_分類).mintCopyFlag = 1 Then
                            txt分類To.Text = txt分類From.Text
                            lbl分類NmTo.Text = lbl分類NmFrom.Text
                        End If
                        Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

                    Case C_分類T
                        txt分類To.Text = Format(gFrmMs_Get.mlngOutCD, "####0")
                        lbl分類NmTo.Text = gFrmMs_Get.mstrOutNM
                        Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

                    Case C_部門F
                        txt部門From.Text = Format(gFrmMs_Get.mlngOutCD, "####0")
                        lbl部門NmFrom.Text = gFrmMs_Get.mstrOutNM
                        If gudt項目Data(C_部門).mintCopyFlag = 1 Then
                            txt部門To.Text = txt部門From.Text
                            lbl部門NmTo.Text = lbl部門NmFrom.Text
                        End If
                        Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

                    Case C_部門T
                        txt部門To.Text = Format(gFrmMs_Get.mlngOutCD, "####0")
                        lbl部門NmTo.Text = gFrmMs_Get.mstrOutNM
                        Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

                    Case C_仕入先F
                        txt仕入先From.Text = Format(gFrmMs_Get.mlngOutCD, "######0")
                        lbl仕入先NmFrom.Text = gFrmMs_Get.mstrOutNM
                        If gudt項目Data(C_仕入先).mintCopyFlag = 1 Then
                            txt仕入先To.Text = txt仕入先From.Text
                            lbl仕入先NmTo.Text = lbl仕入先NmFrom.Text
                        End If
                        Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

                    Case C_仕入先T
                        txt仕入先To.Text = Format(gFrmMs_Get.mlngOutCD, "######0")
                        lbl仕入先NmTo.Text = gFrmMs_Get.mstrOutNM
                        Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

                    Case C_メーカーF
                        txtメーカーFrom.Text = Format(gFrmMs_Get.mlngOutCD, "#########0")
                        lblメーカーNmFrom.Text = gFrmMs_Get.mstrOutNM
                        If gudt項目Data(C_メーカー).mintCopyFlag = 1 Then
                            txtメーカーTo.Text = txtメーカーFrom.Text
                            lblメーカーNmTo.Text = lblメーカーNmFrom.Text
                        End If
                        Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

                    Case C_メーカーT
                        txtメーカーTo.Text = Format(gFrmMs_Get.mlngOutCD, "#########0")
                        lblメーカーNmTo.Text = gFrmMs_Get.mstrOutNM
                        Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

                    Case C_商品F
                        txt商品From.Text = Format(gFrmMs_Get.mlngOutCD, "#############0")
                        lbl商品NmFrom.Text = gFrmMs_Get.mstrOutNM
                        If gudt項目Data(C_商品).mintCopyFlag = 1 Then
                            txt商品To.Text = txt商品From.Text
                            lbl商品NmTo.Text = lbl商品NmFrom.Text
                        End If
                        Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

                    Case C_商品T
                        txt商品To.Text = Format(gFrmMs_Get.mlngOutCD, "#############0")
                        lbl商品NmTo.Text = gFrmMs_Get.mstrOutNM
                        Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

                    Case C_得意先F
                        txt得意先From.Text = Format(gFrmMs_Get.mlngOutCD, "#############0")
                        lbl得意先NmFrom.Text = gFrmMs_Get.mstrOutNM
                        If gudt項目Data(C_得意先).mintCopyFlag = 1 Then
                            txt得意先To.Text = txt得意先From.Text
                            lbl得意先NmTo.Text = lbl得意先NmFrom.Text
                        End If
                        Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

                    Case C_得意先T
                        txt得意先To.Text = Format(gFrmMs_Get.mlngOutCD, "#############0")
                        lbl得意先NmTo.Text = gFrmMs_Get.mstrOutNM
                        Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
                    Case C_担当者F
                        txt担当者From.Text = Format(gFrmMs_Get.mlngOutCD, "#############0")
                        lbl担当者NmFrom.Text = gFrmMs_Get.mstrOutNM
                        If gudt項目Data(C_担当者).mintCopyFlag = 1 Then
                            txt担当者To.Text = txt担当者From.Text
                            lbl担当者NmTo.Text = lbl担当者NmFrom.Text
                        End If
                        Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

                    Case C_担当者T
                        txt担当者To.Text = Format(gFrmMs_Get.mlngOutCD, "#############0")
                        lbl担当者NmTo.Text = gFrmMs_Get.mstrOutNM
                        Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

                    Case C_クラスF
                        txtクラスFrom.Text = Format(gFrmMs_Get.mlngOutCD, "####0")
                        lblクラスNmFrom.Text = gFrmMs_Get.mstrOutNM
                        If gudt項目Data(C_クラス).mintCopyFlag = 1 Then
                            txtクラスTo.Text = txtクラスFrom.Text
                            lblクラスNmTo.Text = lblクラスNmFrom.Text
                        End If
                        Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
                    Case C_クラスT
                        txtクラスTo.Text = Format(gFrmMs_Get.mlngOutCD, "####0")
                        lblクラスNmTo.Text = gFrmMs_Get.mstrOutNM
                        Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

                    ' The menu key applies the chosen staff code through sub担当者変更 and then redraws
                    ' the function-key panel.
                    Case C_担当者変更
                        '2010/07/06 1階層目の担当者をとらない
                        ''frmMT1502の担当者によって集計レベルを書く
                        sub担当者変更(gFrmMs_Get.mlngOutCD, True)
                        CntFP.cntsubFP_Disp(1)
                End Select
            Else
                ' A cancelled dialog only redraws the function-key panel and leaves all boxes as
                ' they were.
                CntFP.cntsubFP_Disp(1)
            End If
        End If

    End Sub
    ' ''　処理概要：画面呼び出し前処理共通
    Private Function FncSyohn_Home_Chk() As Boolean

        ' Returns True only when the store item is active and one store can be fixed. With
        ' gintIni処理店舗 other than 99999, or a store item without a To box, the From store is used.
        ' Otherwise From and To must match: 3 to 3 passes and 3 to 5 fails. The fixed store goes
        ' to the dialog's mintIn処理店舗.
        Dim blnChk_Flag As Boolean

        blnChk_Flag = False

        ' A store item set to cFlag_OFF leaves the result False, so product lookups are then never
        ' opened.
        If gudt項目Data(C_店舗).mintFlag <> pFlag.cFlag_OFF Then
            If gintIni処理店舗 <> 99999 Or gudt項目Data(C_店舗).mintToTxtFlag = 0 Then
                blnChk_Flag = True
                gFrmMs_Get.mintIn処理店舗 = CInt(txt店舗From.Text)
            Else
                If CInt(txt店舗From.Text) = CInt(txt店舗To.Text) Then
                    gFrmMs_Get.mintIn処理店舗 = CInt(txt店舗From.Text)
                    blnChk_Flag = True
                End If
            End If
        End If

        Return blnChk_Flag

    End Function

#End Region

#Region "mclMCalender_DateSelected"
    ''=========================================================================
    ''　処理概要：月カレンダーIN処理 イベント｛mclMCalender_DateSelected｝
    ''　機能説明：プロパティーSelectionEndにて選択した日付を設定する事が出来る
    ''=========================================================================
    '2007/04/02
    Private Sub mclMCalender_DateSelected(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles mclMCalender.DateSelected

        ' Every date picked on the calendar is written back through mclMCalender_Get.
        mclMCalender_Get()

    End Sub
    ''=========================================================================
    ''　処理概要：月カレンダーOUT処理（選択した日付を対象項目に設定する）
    ''=========================================================================
    Private Sub mclMCalender_Get()

        ' The calendar is hidden first. mintTag, saved when the Home key was pressed, tells which
        ' box receives the picked date.
        Dim intYYMM As Integer
        '対象項目が年月の場合
        mclMCalender.Visible = False
        '==== 2007/03/20 Begin ==========================================================
        Select Case mintTag
            'TAG[3]　年月ＦＲＯＭ　入力時
            'TAG[4]　年月ＴＯ　入力時
            'TAG[5]　日付ＦＲOＭ　入力時
            'TAG[6]　日付ＴＯ　入力時
            Case C_年月F
                ' yyyyMM turns the picked date into a six-digit number, and 0000/00 inserts the
                ' slash, for example 200602 → 2006/02.
                intYYMM = CInt(Format(mclMCalender.SelectionEnd, "yyyyMM"))       ''20060202
                txt年月From.Text = Format(intYYMM, "0000/00")
                Call subSYyyyMm_To_SDate()
                ' With no To box the From month is copied to To and the To-side end recomputed, so
                ' both ends name the same month.
                If gudt項目Data(C_年月).mintToTxtFlag = 0 Then
                    txt年月To.Text = txt年月From.Text
                    Call subEYyyyMm_To_EDate()                      ''対象項目Ｔｏ開始年月 ==> Ｆｒｏｍ＿Ｔｏ終了日
                End If
                ' The calendar held focus while it was open, so focus returns to the served box
                ' before SelectNextControl moves on from it.
                txt年月From.Focus()
                Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

            Case C_年月T
                intYYMM = CInt(Format(mclMCalender.SelectionEnd, "yyyyMM"))   ''20060202
                txt年月To.Text = Format(intYYMM, "0000/00")        ''20060202
                Call subEYyyyMm_To_EDate()                  ''対象項目Ｔｏ終了年月 ==> Ｆｒｏｍ＿Ｔｏ終了日
                txt年月To.Focus()
                Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

            Case C_日付F
                ' Written in yyyy/MM/dd, the same slash form the date boxes are given when the
                ' calendar opens.
                txt日付From.Text = Format(mclMCalender.SelectionEnd, "yyyy/MM/dd")     ''2006/03/16
                txt日付From.Focus()
                Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            Case C_日付T
                txt日付To.Text = Format(mclMCalender.SelectionEnd, "yyyy/MM/dd")
                txt日付To.Focus()
                Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

        End Select
        '==== 2007/03/20 End ==========================================================

    End Sub

#End Region

#Region "集計用データーテーブルの再作成"
    ''=========================================================================
    ''　処理概要：集計用データーテーブルの再作成
    ''=========================================================================
    Private Sub subMainDataTable_Set()

        ''Main作成
        gdtbMain.Clear()
        '主キー設定 店舗コード・部門コード
        Dim pk(1) As DataColumn
        ' Clear removes rows only, and adding a column name that already exists throws, so this
        ' expects a table that does not yet have these columns. Columns.Add returns the new
        ' column, which fills the key array in the order TENPO, BUMON that Rows.Find must follow.
        pk(0) = gdtbMain.Columns.Add("TENPO", System.Type.GetType("System.Int32"))
        pk(1) = gdtbMain.Columns.Add("BUMON", System.Type.GetType("System.Int32"))
        ' Key columns default to 0, so a new row has numeric keys before its codes are assigned.
        gdtbMain.Columns("TENPO").DefaultValue = 0
        gdtbMain.Columns("BUMON").DefaultValue = 0
        gdtbMain.PrimaryKey = pk

        ' Every column gets a default, so a row added with only its keys holds 0 or an empty name
        ' rather than DBNull. The CSV export's CDec and division checks depend on this.
        gdtbMain.Columns.Add("NAME", System.Type.GetType("System.String"))
        gdtbMain.Columns("NAME").DefaultValue = ""
        gdtbMain.Columns.Add("DBNRI", System.Type.GetType("System.Int32"))
        gdtbMain.Columns("DBNRI").DefaultValue = 0
        gdtbMain.Columns.Add("BUNRI", System.Type.GetType("System.Int32"))
        gdtbMain.Columns("BUNRI").DefaultValue = 0
        gdtbMain.Columns.Add("D_KOSU", System.Type.GetType("System.Decimal"))
        gdtbMain.Columns("D_KOSU").DefaultValue = 0
        gdtbMain.Columns.Add("D_URKEI", System.Type.GetType("System.Decimal"))
        gdtbMain.Columns("D_URKEI").DefaultValue = 0
        gdtbMain.Columns.Add("D_NEBIKI", System.Type.GetType("System.Decimal"))
        gdtbMain.Columns("D_NEBIKI").DefaultValue = 0
        gdtbMain.Columns.Add("M_KOSU", System.Type.GetType("System.Decimal"))
        gdtbMain.Columns("M_KOSU").DefaultValue = 0
        gdtbMain.Columns.Add("M_URKEI", System.Type.GetType("System.Decimal"))
        gdtbMain.Columns("M_URKEI").DefaultValue = 0
        gdtbMain.Columns.Add("M_NEBIKI", System.Type.GetType("System.Decimal"))
        gdtbMain.Columns("M_NEBIKI").DefaultValue = 0
        ' ZY_URKEI is the previous-year figure for the year-on-year ratio, and M_YOSAN is the
        ' budget for the achievement ratio.
        gdtbMain.Columns.Add("ZY_URKEI", System.Type.GetType("System.Decimal"))
        gdtbMain.Columns("ZY_URKEI").DefaultValue = 0
        gdtbMain.Columns.Add("M_YOSAN", System.Type.GetType("System.Decimal"))
        gdtbMain.Columns("M_YOSAN").DefaultValue = 0
        ' M_ARA_KIN feeds the margin rate against M_URKEI, and M_ZAIKO is compared with the
        ' store's stock total for the stock share.
        gdtbMain.Columns.Add("M_ARA_KIN", System.Type.GetType("System.Decimal"))
        gdtbMain.Columns("M_ARA_KIN").DefaultValue = 0
        gdtbMain.Columns.Add("M_ZAIKO", System.Type.GetType("System.Decimal"))
        gdtbMain.Columns("M_ZAIKO").DefaultValue = 0

    End Sub
#End Region

End Class
