' Resets the report-condition form to its defaults: it clears the numbered text boxes and then
' fills the store, month, date and classification ranges from the initial values in gudt項目Data.
' Name labels are looked up only for items whose use flag is on, and they read the text boxes, so
' the boxes are filled first. It copies the global week-start, period-start and closing-day values
' into gobj日付管理 before the month-to-date conversions run. It then enables the function keys,
' selects the output radio button from command argument 1, and sets the starting focus.
Partial Public Class mFrmMT1502
    Inherits System.Windows.Forms.Form

#Region "メンバー定数定義"
    '*************************************************************************************************
    ' メンバー定数定義
    '*************************************************************************************************

#End Region

#Region "画面初期処理"
    '*************************************************************************************************
    ' 処理概要　：画面初期化処理
    ' 　　引数　：
    ' 　　戻り値：
    ' 　　備考　：
    '*************************************************************************************************
    Private Sub sub画面初期化()

        Dim intCnt As Integer   'LOOPｶｳﾝﾀｰ

        ' cntTextBox is indexed from 1 up to mintMax_項目, and every box in that range is emptied
        ' first, so any box not assigned below stays blank.
        For intCnt = 1 To mintMax_項目
            Me.cntTextBox(intCnt).Text = ""
        Next

        ' These defaults are applied on every call, so earlier selections in chk1_1 and rbn1_1 are
        ' discarded.
        chk1_1.Checked = True   '部門計にチェックを入れる
        rbn1_1.Checked = True   '帳票タイプにチェックを入れる

        If gudt項目Data(C_店舗).mintFlag = pFlag.cFlag_ON Then      '処理ID=1で店舗使用のとき
            ' With 99999, both ends of the store range come from gudt項目Data(C_店舗), and the range
            ' checkbox follows mintToTxtFlag. With any other value, only the From box gets
            ' that store, and the range checkbox is cleared.
            If gintIni処理店舗 = 99999 Then
                Me.txt店舗From.Text = gudt項目Data(C_店舗).mlngInitFrom
                Me.txt店舗To.Text = gudt項目Data(C_店舗).mlngInitTo
                '店舗名表示
                Me.lbl店舗NmFrom.Text = fncTenpo_Nm_Get(Me.txt店舗From.Text)
                ' The name lookups take the text just written, so they must follow the two
                ' assignments above.
                Me.lbl店舗NmTo.Text = fncTenpo_Nm_Get(Me.txt店舗To.Text)
                If gudt項目Data(C_店舗).mintToTxtFlag = 1 Then '店舗範囲指定
                    Me.chk1_2.Checked = True
                Else
                    Me.chk1_2.Checked = False
                End If
            Else
                ' The integer store code is converted implicitly to text. The To box is not
                ' written here.
                Me.txt店舗From.Text = gintIni処理店舗
                Me.lbl店舗NmFrom.Text = fncTenpo_Nm_Get(gintIni処理店舗)
                Me.chk1_2.Checked = False
            End If
        Else                                       '使用なしのとき
            '店舗範囲指定チェックボックス
            '処理ID=1でかつ、項目「店舗」の使用フラグが0の時、ついてない状態
            Me.chk1_2.Checked = True
        End If

        '汎用項目
        '今日の日付を見て、年月の初期値を決める
        Me.txt年月From.Text = Format(gintSTART_Date / 100, "0000/00")
        ' gintSTART_Date is an eight-digit yyyymmdd value, since it is formatted as 0000/00/00
        ' below. "/" is floating-point division, so dividing by 100 leaves yyyymm with the day as
        ' a fraction from .01 to .31. The format rounds that fraction away and shows yyyy/mm.
        Me.txt年月To.Text = Format(gintSTART_Date / 100, "0000/00")

        ' These are copied before the date conversions below are called, so gobj日付管理 holds the
        ' current week start, period start and closing day by then.
        gobj日付管理.mint週開始 = gintIni週開始曜日
        gobj日付管理.mint期首 = gint期首
        gobj日付管理.mint締日 = gint締日

        If gudt項目Data(C_年月).mintFlag = pFlag.cFlag_ON Then       '処理ID=1で、項目「日付」の使用フラグが1のとき

            '年月前月日作成
            subSYyyyMm_To_SDate()

            ' When the item has only one field, the To month mirrors From after the start
            ' conversion, so the end conversion that follows works on the same month.
            If gudt項目Data(C_年月).mintToTxtFlag = 0 Then  '範囲が１つ（年月範囲）の時
                Me.txt年月To.Text = Me.txt年月From.Text
            End If

            '年月前月日作成
            subEYyyyMm_To_EDate()

        Else                                       '日付範囲がないとき

            ' Without the month item, both date boxes get the full start date rather than a
            ' derived range.
            Me.txt日付From.Text = Format(gintSTART_Date, "0000/00/00")
            Me.txt日付To.Text = Format(gintSTART_Date, "0000/00/00")

        End If

        '大分類
        Me.txt大分類From.Text = CType(gudt項目Data(C_大分).mlngInitFrom, String)
        ' Every classification range gets its Long default as text, whether or not the item is in
        ' use. Only the name labels below depend on the use flag.
        Me.txt大分類To.Text = CType(gudt項目Data(C_大分).mlngInitTo, String)

        '分類
        Me.txt分類From.Text = CType(gudt項目Data(C_分類).mlngInitFrom, String)
        Me.txt分類To.Text = CType(gudt項目Data(C_分類).mlngInitTo, String)

        '部門
        Me.txt部門From.Text = CType(gudt項目Data(C_部門).mlngInitFrom, String)
        Me.txt部門To.Text = CType(gudt項目Data(C_部門).mlngInitTo, String)

        '仕入先
        Me.txt仕入先From.Text = CType(gudt項目Data(C_仕入先).mlngInitFrom, String)
        Me.txt仕入先To.Text = CType(gudt項目Data(C_仕入先).mlngInitTo, String)

        'メーカー
        Me.txtメーカーFrom.Text = CType(gudt項目Data(C_メーカー).mlngInitFrom, String)
        Me.txtメーカーTo.Text = CType(gudt項目Data(C_メーカー).mlngInitTo, String)

        '商品
        Me.txt商品From.Text = CType(gudt項目Data(C_商品).mlngInitFrom, String)
        Me.txt商品To.Text = CType(gudt項目Data(C_商品).mlngInitTo, String)

        '得意先
        Me.txt得意先From.Text = CType(gudt項目Data(C_得意先).mlngInitFrom, String)
        Me.txt得意先To.Text = CType(gudt項目Data(C_得意先).mlngInitTo, String)

        '担当者
        Me.txt担当者From.Text = CType(gudt項目Data(C_担当者).mlngInitFrom, String)
        Me.txt担当者To.Text = CType(gudt項目Data(C_担当者).mlngInitTo, String)

        'クラス
        Me.txtクラスFrom.Text = CType(gudt項目Data(C_クラス).mlngInitFrom, String)
        Me.txtクラスTo.Text = CType(gudt項目Data(C_クラス).mlngInitTo, String)

        '委託
        Me.txt委託From.Text = CType(gudt項目Data(C_委託).mlngInitFrom, String)
        Me.txt委託To.Text = CType(gudt項目Data(C_委託).mlngInitTo, String)

        'レポート
        Me.txtレポートFrom.Text = CType(gudt項目Data(C_レポート).mlngInitFrom, String)
        Me.txtレポートTo.Text = CType(gudt項目Data(C_レポート).mlngInitTo, String)

        'レジ
        Me.txtレジFrom.Text = CType(gudt項目Data(C_レジ).mlngInitFrom, String)
        Me.txtレジTo.Text = CType(gudt項目Data(C_レジ).mlngInitTo, String)


        '********************************************************************************
        '        大分類Initialize
        '********************************************************************************
        If gudt項目Data(C_大分).mintFlag = pFlag.cFlag_ON Then      '処理ID=1で大分類使用のとき

            ' Each name lookup reads the text box filled above, so moving these blocks above the
            ' defaults would look up stale or empty codes.
            Me.lbl大分類NmFrom.Text = fncDbnri_Nm_Get(Me.txt大分類From.Text)
            Me.lbl大分類NmTo.Text = fncDbnri_Nm_Get(Me.txt大分類To.Text)
        End If
        '********************************************************************************
        '        分類Initialize
        '********************************************************************************
        If gudt項目Data(C_分類).mintFlag = pFlag.cFlag_ON Then      '処理ID=1で分類使用のとき

            Me.lbl分類NmFrom.Text = fncBunri_Nm_Get(Me.txt分類From.Text)
            Me.lbl分類NmTo.Text = fncBunri_Nm_Get(Me.txt分類To.Text)
        End If

        '********************************************************************************
        '        部門Initialize
        '********************************************************************************
        If gudt項目Data(C_部門).mintFlag = pFlag.cFlag_ON Then      '処理ID=1で部門使用のとき

            Me.lbl部門NmFrom.Text = fncBumon_Nm_Get(Me.txt部門From.Text)
            Me.lbl部門NmTo.Text = fncBumon_Nm_Get(Me.txt部門To.Text)
        End If

        '********************************************************************************
        '        仕入先Initialize
        '********************************************************************************
        If gudt項目Data(C_仕入先).mintFlag = pFlag.cFlag_ON Then      '処理ID=1で仕入先使用のとき

            Me.lbl仕入先NmFrom.Text = fncSiire_Nm_Get(Me.txt仕入先From.Text)
            ' Labels for items whose flag is off are not touched and keep whatever text they
            ' already had.
            Me.lbl仕入先NmTo.Text = fncSiire_Nm_Get(Me.txt仕入先To.Text)

        End If

        '********************************************************************************
        '        メーカーInitialize
        '********************************************************************************
        If gudt項目Data(C_メーカー).mintFlag = pFlag.cFlag_ON Then      '処理ID=1でメーカー使用のとき

            Me.lblメーカーNmFrom.Text = fncmaker_Nm_Get(Me.txtメーカーFrom.Text)
            Me.lblメーカーNmTo.Text = fncmaker_Nm_Get(Me.txtメーカーTo.Text)
        End If

        '********************************************************************************
        '        商品Initialize
        '********************************************************************************
        If gudt項目Data(C_商品).mintFlag = pFlag.cFlag_ON Then      '処理ID=1で商品使用のとき

            Me.lbl商品NmFrom.Text = fncSyohn_Nm_Get(Me.txt商品From.Text)
            Me.lbl商品NmTo.Text = fncSyohn_Nm_Get(Me.txt商品To.Text)

        End If

        '********************************************************************************
        '        得意先Initialize
        '********************************************************************************
        If gudt項目Data(C_得意先).mintFlag = pFlag.cFlag_ON Then      '処理ID=1で得意先使用のとき

            Me.lbl得意先NmFrom.Text = fnckmf_Nm_Get(Me.txt得意先From.Text)
            Me.lbl得意先NmTo.Text = fnckmf_Nm_Get(Me.txt得意先To.Text)
        End If

        '********************************************************************************
        '        担当者Initialize
        '********************************************************************************
        If gudt項目Data(C_担当者).mintFlag = pFlag.cFlag_ON Then      '処理ID=1で担当者使用のとき

            Me.lbl担当者NmFrom.Text = fncTanto_Nm_Get(Me.txt担当者From.Text)
            Me.lbl担当者NmTo.Text = fncTanto_Nm_Get(Me.txt担当者To.Text)
        End If

        '********************************************************************************
        '        クラスInitialize
        '********************************************************************************
        If gudt項目Data(C_クラス).mintFlag = pFlag.cFlag_ON Then      '処理ID=1でクラス使用のとき

            Me.lblクラスNmFrom.Text = fncclass_Nm_Get(Me.txtクラスFrom.Text)
            Me.lblクラスNmTo.Text = fncclass_Nm_Get(Me.txtクラスTo.Text)
        End If

        ' The calendar starts hidden.
        Me.mclMCalender.Visible = False         'カレンダー非表示

        '各画面測モジュールから、Fキーの状態と、ボタンに表示されるテキストをセットする
        Me.Fkey(C_F終了) = True
        ' Each key is set to True here, before subFkey_Function is called, so that call sees the
        ' enabled keys.
        Me.Fkey(C_F中止) = True
        Me.Fkey(C_F印刷) = True
        Me.Fkey(C_F即印刷) = True
        Me.Fkey(C_FＰＤＦ) = True
        Me.Fkey(C_FＣＳＶ) = True
        Me.Fkey(C_F担当) = True
        Me.Fkey(C_F設定) = True

        Call subFkey_Function()

        ' The validation-cancel flag is reset, so a cancel state from a previous use of the form
        ' does not carry into this session.
        mblnChk_Cancel = False           'バリデーションチェック

        ' Both grids start hidden.
        Me.dgvTEST1.Visible = False
        Me.dgvTEST2.Visible = False

        '自動選択
        If gudtCommandData(1).mstrConnand = Nothing Then
            ' In VB, comparing a String with Nothing is also true for an empty string. A missing,
            ' empty, non-numeric or zero argument selects rbn2_1 and leaves the group enabled.
            rbn2_1.Checked = True
        ElseIf IsNumeric(gudtCommandData(1).mstrConnand) = False Then
            rbn2_1.Checked = True
        ElseIf CInt(gudtCommandData(1).mstrConnand) = 0 Then
            rbn2_1.Checked = True
        Else
            ' A value from 1 to 6 picks the matching button, and any other non-zero value falls to
            ' rbn2_6. For example, "3" selects rbn2_3 and "9" selects rbn2_6.
            Select Case CInt(gudtCommandData(1).mstrConnand)
                Case 1
                    rbn2_1.Checked = True
                Case 2
                    rbn2_2.Checked = True
                Case 3
                    rbn2_3.Checked = True
                Case 4
                    rbn2_4.Checked = True
                Case 5
                    rbn2_5.Checked = True
                Case 6
                    rbn2_6.Checked = True
                Case Else
                    rbn2_6.Checked = True
            End Select
            ' Once the output type comes from the argument, the group is locked so the user cannot
            ' change the choice.
            gbox_rbn_2.Enabled = False
        End If

        If Me.txt店舗From.Enabled = False Then
            ' With the store box disabled, focus goes to the department box and then moves on to
            ' the control after txt店舗From in tab order. That second move decides where focus ends
            ' whenever it finds a control.
            Me.txt部門From.Focus()
            SelectNextControl(Me.txt店舗From, True, True, True, True)
        Else
            ' Moving forward from txt店舗From and then back one step from that control normally
            ' lands focus on txt店舗From itself, when it is a tab stop.
            Me.SelectNextControl(Me.txt店舗From, True, True, True, True)
            Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
        End If
    End Sub

#End Region

End Class
