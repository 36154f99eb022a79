' Handles From/To range entry for the 得意先 and 担当者 fields, and the radio buttons that switch the
' date layout between a single date and a year-month plus date period. The LostFocus handlers fill
' an empty box with its configured default, look up the name label, and for the To side check From
' <= To, reporting through CntFP. They share mblnERR_On and mblnChk_Cancel: a handler that finds
' an error leaves mblnChk_Cancel set, and the next LostFocus handler skips its checks once. For
' 担当者, an Enter in the From box arms mblnFromTo, and the From LostFocus then copies From into To.
' Each combo box widens while its list is open, and a committed pick fills the text box from the
' table row with the same index.
Partial Public Class mFrmMT1502
    Inherits System.Windows.Forms.Form

#Region "メンバ変数"
#End Region

#Region "定数"
#End Region

    ''' <summary>
    ''' Checks the upper end of the 得意先 range as focus leaves it. The outcome is left in mblnERR_On
    ''' and mblnChk_Cancel rather than by blocking the focus change, so the next LostFocus handler
    ''' sees it.
    ''' </summary>
    Private Sub txt得意先To_LostFocus(sender As Object, e As System.EventArgs) Handles txt得意先To.LostFocus
        Dim wMSG As clsCommDB.mclsCommDB

        ' The loop body runs once, and Exit Do is used as an early exit. The flag handling after
        ' Loop runs on every path, including the skip path.
        Do	'///　エラー処理対応のため///。

            mblnERR_On = False        '///　フィールドエラーフラグ
            mconCONTROL = Me.ActiveControl

            ' A pending cancel from the previous handler, or the control's own NnsErrValue, skips
            ' both the default fill and the range check.
            If mblnChk_Cancel Or txt得意先To.NnsErrValue Then
                Exit Do
            End If

            ' An empty box is not accepted: it gets the configured upper default and still counts
            ' as an error, so mblnChk_Cancel ends up set.
            If txt得意先To.Text = vbNullString Then
                '----<NULLは認めない>----
                txt得意先To.Text = gudt項目Data(C_得意先).mlngInitTo
                lbl得意先NmTo.Text = fnckmf_Nm_Get(CLng(txt得意先To.Text))
                mblnERR_On = True       '///　フィールドエラーフラグ
            Else
                lbl得意先NmTo.Text = fnckmf_Nm_Get(CLng(txt得意先To.Text))
            End If

            ' Both boxes must hold numeric text, because CLng converts them here. For example,
            ' From 120 and To 45 gives 120 > 45, so the message is shown, focus returns to To and
            ' the error flag is set. When From equals To, the range passes.
            If CLng(txt得意先From.Text) > CLng(txt得意先To.Text) Then
                wMSG = gobjCommDB
                ' mcntFPstrMsg is replaced only when FncGET_MSG returns True. Otherwise
                ' cntsubFP_Disp shows whatever text it already held.
                If wMSG.FncGET_MSG(16, 16) Then CntFP.mcntFPstrMsg = wMSG.mstrMsg_1
                Call CntFP.cntsubFP_Disp(5)
                txt得意先To.Focus()
                mblnERR_On = True      '///　フィールドエラーフラグ
            Else
                CntFP.mcntFPstrMsg = ""
                Call CntFP.cntsubFP_Disp(5)
                mblnERR_On = False
            End If

            Exit Do

        Loop While (False)

        ' Clearing the flag and then re-setting it only on error makes a consumed cancel last for
        ' exactly one handler.
        mblnChk_Cancel = False

        '///　エラー発生時はキャンセルする
        If mblnERR_On = True Then
            mblnChk_Cancel = True
        End If

        'エラー時にキャンセル
        If txt得意先To.NnsErrValue Then
            mblnChk_Cancel = True
        End If

    End Sub

    ''' <summary>
    ''' With the copy flag at 1, Enter arms mblnFromTo unless the box is empty or holds "0". Leaving
    ''' it unarmed means no From-to-To copy is requested.
    ''' </summary>
    Private Sub txt得意先From_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txt得意先From.KeyDown


        If gudt項目Data(C_得意先).mintCopyFlag = 1 AndAlso e.KeyCode = Keys.Enter Then
            If txt得意先From.Text = String.Empty Then Exit Sub
            If txt得意先From.Text = "0" Then Exit Sub
            mblnFromTo = True
        End If

    End Sub

    ''' <summary>
    ''' Clicking the caption runs subタグ処理 only while mintToTxtFlag is not 1.
    ''' </summary>
    Private Sub lbl得意先_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles lbl得意先.MouseClick
        If gudt項目Data(C_得意先).mintToTxtFlag = 1 Then Exit Sub
        Call subタグ処理()
    End Sub

    ''' <summary>
    ''' While the list is open, the combo is shifted to mintPosX + C_Left_A and widened to
    ''' C_ComboBoxWidth. DropDownClosed restores C_Left_B and C_ComboBoxWidth_Org, so the two
    ''' offsets must be changed together.
    ''' </summary>
    Private Sub cbo得意先From_DropDown(sender As Object, e As System.EventArgs) Handles cbo得意先From.DropDown

        cbo得意先From.SetBounds(gudt項目Data(C_得意先).mintPosX + C_Left_A, gudt項目Data(C_得意先).mintPosY, C_ComboBoxWidth, C_ComboBoxHeight)
        cbo得意先From.MaxDropDownItems = 10

    End Sub

    Private Sub cbo得意先From_DropDownClosed(sender As Object, e As System.EventArgs) Handles cbo得意先From.DropDownClosed

        cbo得意先From.SetBounds(gudt項目Data(C_得意先).mintPosX + C_Left_B, gudt項目Data(C_得意先).mintPosY, C_ComboBoxWidth_Org, C_ComboBoxHeight)
        cbo得意先From.Refresh()
        ' Closing the From list sends focus straight to the To text box.
        txt得意先To.Focus()

    End Sub

    Private Sub cbo得意先To_DropDown(sender As Object, e As System.EventArgs) Handles cbo得意先to.DropDown

        cbo得意先to.SetBounds(gudt項目Data(C_得意先).mintPosX + C_Left_D, gudt項目Data(C_得意先).mintPosY, C_ComboBoxWidth, C_ComboBoxHeight)
        cbo得意先to.MaxDropDownItems = 10

    End Sub

    Private Sub cbo得意先To_DropDownClosed(sender As Object, e As System.EventArgs) Handles cbo得意先to.DropDownClosed

        cbo得意先to.SetBounds(gudt項目Data(C_得意先).mintPosX + C_Left_E, gudt項目Data(C_得意先).mintPosY, C_ComboBoxWidth_Org, C_ComboBoxHeight)
        cbo得意先to.Refresh()
        txt得意先To.Focus()
        ' Focus is put on txt得意先To first so SelectNextControl has a known start. It then moves to
        ' the following tab stop, wrapping at the end of the form.
        SelectNextControl(Me.ActiveControl, True, True, True, True)

    End Sub

    ''' <summary>
    ''' SelectedIndex is used directly as a row index into gdtbKmf, so the combo items must be in
    ''' the same order as that table's rows.
    ''' </summary>
    Private Sub cbo得意先From_SelectionChangeCommitted(sender As Object, e As System.EventArgs) Handles cbo得意先From.SelectionChangeCommitted

        Dim wKmf As DataRow
        wKmf = gdtbKmf.Rows(cbo得意先From.SelectedIndex)
        ' The "#...0" pattern prints the code without leading zeros; for example, 7 prints as "7"
        ' and 0 prints as "0". With the copy flag at 1, the To side mirrors the pick.
        txt得意先From.Text = Format(CLng(wKmf("CD")), "################0")
        lbl得意先NmFrom.Text = CStr(wKmf("NM"))
        If gudt項目Data(C_得意先).mintCopyFlag = 1 Then
            txt得意先To.Text = txt得意先From.Text
            lbl得意先NmTo.Text = lbl得意先NmFrom.Text
        End If
    End Sub

    Private Sub cbo得意先To_SelectionChangeCommitted(sender As Object, e As System.EventArgs) Handles cbo得意先to.SelectionChangeCommitted

        Dim wKmf As DataRow
        wKmf = gdtbKmf.Rows(cbo得意先to.SelectedIndex)
        txt得意先To.Text = Format(CLng(wKmf("CD")), "################0")
        lbl得意先NmTo.Text = CStr(wKmf("NM"))
    End Sub

    ''' <summary>
    ''' Returns NM for the gdtbTanto row whose primary key equals intCd. It returns "" when the 担当者
    ''' item flag is not cFlag_ON or no row matches. Rows.Find needs gdtbTanto to have a
    ''' single-column primary key.
    ''' </summary>
    Private Function fncTanto_Nm_Get(ByVal intCd As Long) As String

        Dim objRow() As Object = New Object(0) {}
        Dim drwDataRow As DataRow
        fncTanto_Nm_Get = ""
        If gudt項目Data(C_担当者).mintFlag = pFlag.cFlag_ON Then
            objRow(0) = intCd
            drwDataRow = gdtbTanto.Rows.Find(objRow)
            If Not drwDataRow Is Nothing Then
                fncTanto_Nm_Get = drwDataRow.Item("NM").ToString
            End If
        End If

    End Function

    Private Sub txt担当者From_DoubleClick(sender As Object, e As System.EventArgs) Handles txt担当者From.DoubleClick

        Call subタグ処理()

    End Sub

    ''' <summary>
    ''' Same default-fill steps as the To handlers, using entry 4 and its mlngInitFrom, but with no
    ''' range check.
    ''' </summary>
    Private Sub txt担当者From_LostFocus(sender As Object, e As System.EventArgs) Handles txt担当者From.LostFocus

        Do	'///　エラー処理対応のため///。

            mblnERR_On = False				'///　フィールドエラーフラグ
            mconCONTROL = Me.ActiveControl

            If mblnChk_Cancel Or txt担当者From.NnsErrValue Then
                Exit Do
            End If

            If txt担当者From.Text = vbNullString Then
                '----<NULLは認めない>----
                txt担当者From.Text = gudt項目Data(4).mlngInitFrom
                lbl担当者NmFrom.Text = fncTanto_Nm_Get(CLng(txt担当者From.Text))
                mblnERR_On = True				'///　フィールドエラーフラグ
            Else
                lbl担当者NmFrom.Text = fncTanto_Nm_Get(CLng(txt担当者From.Text))
            End If

            ' The flag armed by Enter in KeyDown is consumed here: code and name are copied to the
            ' To side. It is then cleared so the copy happens once. A skipped pass leaves the flag
            ' armed.
            If mblnFromTo Then
                txt担当者To.Text = txt担当者From.Text
                lbl担当者NmTo.Text = lbl担当者NmFrom.Text
            End If
            mblnFromTo = False

            Exit Do

        Loop While (False)

        mblnChk_Cancel = False

        '///　エラー発生時はキャンセルする
        If mblnERR_On = True Then
            mblnChk_Cancel = True
        End If

        'エラー時にキャンセル
        If txt担当者From.NnsErrValue Then
            mblnChk_Cancel = True
        End If

    End Sub


    Private Sub txt担当者To_DoubleClick(sender As Object, e As System.EventArgs) Handles txt担当者To.DoubleClick

        Call subタグ処理()

    End Sub

    ''' <summary>
    ''' Mirrors the 得意先 To check for 担当者, with its defaults and copy flag read from entry 4 of
    ''' gudt項目Data.
    ''' </summary>
    Private Sub txt担当者To_LostFocus(sender As Object, e As System.EventArgs) Handles txt担当者To.LostFocus

        Dim wMSG As clsCommDB.mclsCommDB

        Do	'///　エラー処理対応のため///。

            mblnERR_On = False        '///　フィールドエラーフラグ
            mconCONTROL = Me.ActiveControl

            If mblnChk_Cancel Or txt担当者To.NnsErrValue Then
                Exit Do
            End If

            If txt担当者To.Text = vbNullString Then
                '----<NULLは認めない>----
                txt担当者To.Text = gudt項目Data(4).mlngInitTo
                lbl担当者NmTo.Text = fncTanto_Nm_Get(CLng(txt担当者To.Text))
                mblnERR_On = True       '///　フィールドエラーフラグ
            Else
                lbl担当者NmTo.Text = fncTanto_Nm_Get(CLng(txt担当者To.Text))
            End If

            ' For example, From 30 and To 12 shows message 16 and keeps focus on To. From 12 and
            ' To 30 clears the message area.
            If CLng(txt担当者From.Text) > CLng(txt担当者To.Text) Then
                wMSG = gobjCommDB
                If wMSG.FncGET_MSG(16, 16) Then CntFP.mcntFPstrMsg = wMSG.mstrMsg_1
                Call CntFP.cntsubFP_Disp(5)
                txt担当者To.Focus()
                mblnERR_On = True      '///　フィールドエラーフラグ
            Else
                CntFP.mcntFPstrMsg = ""
                Call CntFP.cntsubFP_Disp(5)
                mblnERR_On = False
            End If

            Exit Do

        Loop While (False)

        mblnChk_Cancel = False

        '///　エラー発生時はキャンセルする
        If mblnERR_On = True Then
            mblnChk_Cancel = True
        End If

        'エラー時にキャンセル
        If txt担当者To.NnsErrValue Then
            mblnChk_Cancel = True
        End If

    End Sub

    ''' <summary>
    ''' Arms mblnFromTo under the same rules as the 得意先 From box.
    ''' </summary>
    Private Sub txt担当者From_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txt担当者From.KeyDown

        If gudt項目Data(4).mintCopyFlag = 1 AndAlso e.KeyCode = Keys.Enter Then
            If txt担当者From.Text = String.Empty Then Exit Sub
            If txt担当者From.Text = "0" Then Exit Sub
            mblnFromTo = True
        End If

    End Sub


    Private Sub lbl担当者_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles lbl担当者.MouseClick

        If gudt項目Data(4).mintToTxtFlag = 1 Then Exit Sub
        Call subタグ処理()

    End Sub


    ''' <summary>
    ''' Same widen-while-open and restore-on-close pairing as the 得意先 combos, positioned from entry
    ''' 4.
    ''' </summary>
    Private Sub cbo担当者From_DropDown(sender As Object, e As System.EventArgs) Handles cbo担当者From.DropDown

        cbo担当者From.SetBounds(gudt項目Data(4).mintPosX + C_Left_A, gudt項目Data(4).mintPosY, C_ComboBoxWidth, C_ComboBoxHeight)
        cbo担当者From.MaxDropDownItems = 10

    End Sub

    Private Sub cbo担当者From_DropDownClosed(sender As Object, e As System.EventArgs) Handles cbo担当者From.DropDownClosed

        cbo担当者From.SetBounds(gudt項目Data(4).mintPosX + C_Left_B, gudt項目Data(4).mintPosY, C_ComboBoxWidth_Org, C_ComboBoxHeight)
        cbo担当者From.Refresh()
        txt担当者To.Focus()

    End Sub

    Private Sub cbo担当者To_DropDown(sender As Object, e As System.EventArgs) Handles cbo担当者To.DropDown

        cbo担当者To.SetBounds(gudt項目Data(4).mintPosX + C_Left_D, gudt項目Data(4).mintPosY, C_ComboBoxWidth, C_ComboBoxHeight)
        cbo担当者To.MaxDropDownItems = 10

    End Sub

    Private Sub cbo担当者To_DropDownClosed(sender As Object, e As System.EventArgs) Handles cbo担当者To.DropDownClosed

        cbo担当者To.SetBounds(gudt項目Data(4).mintPosX + C_Left_E, gudt項目Data(4).mintPosY, C_ComboBoxWidth_Org, C_ComboBoxHeight)
        cbo担当者To.Refresh()
        txt担当者To.Focus()
        ' Focus is put on the To box, then moved one tab stop past it.
        SelectNextControl(Me.ActiveControl, True, True, True, True)

    End Sub

    ''' <summary>
    ''' Row lookup by SelectedIndex requires the combo to list gdtbTanto rows in table order. The To
    ''' side is mirrored when the copy flag is 1.
    ''' </summary>
    Private Sub cbo担当者From_SelectionChangeCommitted(sender As Object, e As System.EventArgs) Handles cbo担当者From.SelectionChangeCommitted

        Dim wTanto As DataRow
        wTanto = gdtbTanto.Rows(cbo担当者From.SelectedIndex)
        txt担当者From.Text = Format(CLng(wTanto("CD")), "############0")
        lbl担当者NmFrom.Text = CStr(wTanto("NM"))
        If gudt項目Data(4).mintCopyFlag = 1 Then
            txt担当者To.Text = txt担当者From.Text
            lbl担当者NmTo.Text = lbl担当者NmFrom.Text
        End If
    End Sub

    Private Sub cbo担当者To_SelectionChangeCommitted(sender As Object, e As System.EventArgs) Handles cbo担当者To.SelectionChangeCommitted

        Dim wTanto As DataRow
        wTanto = gdtbTanto.Rows(cbo担当者To.SelectedIndex)
        txt担当者To.Text = Format(CLng(wTanto("CD")), "###############0")
        lbl担当者NmTo.Text = CStr(wTanto("NM"))
    End Sub


    ''' <summary>
    ''' Makes lngTanto_CD the current 担当者 unless a cancel is pending. The code must exist for
    ''' company gintIni会社 through fncTANTO_Check; an unknown code changes nothing and sets no error.
    ''' A 担当者 without a password, or a call with blnCheck False, is applied directly. Otherwise the
    ''' password dialog must match first.
    ''' </summary>
    Private Sub sub担当者変更(ByVal lngTanto_CD As Long, ByVal blnCheck As Boolean)


        mblnERR_On = False      '///　フィールドエラーフラグ

        If mblnChk_Cancel Then
            '///　キャンセル処理ならば何もしない
        Else

            gobjTanto.mintKAISYA = gintIni会社
            gobjTanto.mlngCD = lngTanto_CD
            If gobjTanto.fncTANTO_Check() Then

                If gobjTanto.mintPassWord = 0 _
                    Or Not blnCheck Then
                    '---<パスワード設定されていないか>---
                    CntHP.mcntHP_NAME(8) = Format(lngTanto_CD, StrDup(5, "0"))   '---<ｺｰﾄﾞ>---
                    ' The code is zero-padded to five digits, e.g. 42 becomes "00042". Code and
                    ' name go into CntHP slots 8 and 9 before glngIni担当者 is updated and the header
                    ' is redrawn.
                    CntHP.mcntHP_NAME(9) = gobjTanto.mstrTANTO_Name              '---<社員名>---
                    glngIni担当者 = lngTanto_CD
                    CntHP.mcntHP_Disp()
                Else
                    '---<ﾊﾟｽﾜｰﾄﾞ設定されていた>---
                    gobjPassWord.ShowDialog()
                    ' The modal dialog must return the same mintPassWord as the stored one. A
                    ' mismatch leaves glngIni担当者 and the header unchanged.
                    If (gobjTanto.mintPassWord = gobjPassWord.mintPassWord) Then
                        CntHP.mcntHP_NAME(8) = Format(lngTanto_CD, StrDup(5, "0"))   '---<ｺｰﾄﾞ>---
                        CntHP.mcntHP_NAME(9) = gobjTanto.mstrTANTO_Name              '---<社員名>---
                        glngIni担当者 = lngTanto_CD
                        CntHP.mcntHP_Disp()
                    Else
                        ' Message 32 is used when it can be fetched; otherwise a fixed text is
                        ' shown. Either way the error flag is set.
                        If gobjCommDB.FncGET_MSG(32, 32) Then
                            CntFP.mcntFPstrMsg = gobjCommDB.mstrMsg_1
                            MsgBox(gobjCommDB.mstrMsg_1, , "警告")
                        Else
                            MsgBox("パスワード違い。担当者入力できません")
                        End If
                        mblnERR_On = True       '///　フィールドエラーフラグ
                    End If
                End If

            End If

        End If
        ' Cleared on every path, so a pending cancel is spent by this call.
        mblnChk_Cancel = False

    End Sub

#Region "集計項目"

    ''' <summary>
    ''' CheckedChanged fires both for the button gaining the check and the one losing it, and the
    ''' handlers do not test Checked. Each one therefore reapplies its layout and colours every
    ''' sibling black before marking itself red.
    ''' </summary>
    Private Sub rbn2_1_CheckedChanged(sender As Object, e As System.EventArgs) Handles rbn2_1.CheckedChanged
        Call sub通常指定()
        rbn2_1.ForeColor = Drawing.Color.Black
        rbn2_2.ForeColor = Drawing.Color.Black
        rbn2_3.ForeColor = Drawing.Color.Black
        rbn2_4.ForeColor = Drawing.Color.Black
        rbn2_5.ForeColor = Drawing.Color.Black
        rbn2_6.ForeColor = Drawing.Color.Black
        rbn2_1.ForeColor = Drawing.Color.Red
    End Sub

    Private Sub rbn2_2_CheckedChanged(sender As Object, e As System.EventArgs) Handles rbn2_2.CheckedChanged
        Call sub通常指定()
        rbn2_1.ForeColor = Drawing.Color.Black
        rbn2_2.ForeColor = Drawing.Color.Black
        rbn2_3.ForeColor = Drawing.Color.Black
        rbn2_4.ForeColor = Drawing.Color.Black
        rbn2_5.ForeColor = Drawing.Color.Black
        rbn2_6.ForeColor = Drawing.Color.Black
        rbn2_2.ForeColor = Drawing.Color.Red
    End Sub

    Private Sub rbn2_3_CheckedChanged(sender As Object, e As System.EventArgs) Handles rbn2_3.CheckedChanged
        Call sub通常指定()
        rbn2_1.ForeColor = Drawing.Color.Black
        rbn2_2.ForeColor = Drawing.Color.Black
        rbn2_3.ForeColor = Drawing.Color.Black
        rbn2_4.ForeColor = Drawing.Color.Black
        rbn2_5.ForeColor = Drawing.Color.Black
        rbn2_6.ForeColor = Drawing.Color.Black
        rbn2_3.ForeColor = Drawing.Color.Red
    End Sub

    Private Sub rbn2_4_CheckedChanged(sender As Object, e As System.EventArgs) Handles rbn2_4.CheckedChanged
        Call sub通常指定()
        rbn2_1.ForeColor = Drawing.Color.Black
        rbn2_2.ForeColor = Drawing.Color.Black
        rbn2_3.ForeColor = Drawing.Color.Black
        rbn2_4.ForeColor = Drawing.Color.Black
        rbn2_5.ForeColor = Drawing.Color.Black
        rbn2_6.ForeColor = Drawing.Color.Black
        rbn2_4.ForeColor = Drawing.Color.Red
    End Sub

    Private Sub rbn2_5_CheckedChanged(sender As Object, e As System.EventArgs) Handles rbn2_5.CheckedChanged
        Call sub通常指定()
        rbn2_1.ForeColor = Drawing.Color.Black
        rbn2_2.ForeColor = Drawing.Color.Black
        rbn2_3.ForeColor = Drawing.Color.Black
        rbn2_4.ForeColor = Drawing.Color.Black
        rbn2_5.ForeColor = Drawing.Color.Black
        rbn2_6.ForeColor = Drawing.Color.Black
        rbn2_5.ForeColor = Drawing.Color.Red
    End Sub

    ''' <summary>
    ''' Only rbn2_6 selects the period layout; rbn2_1 through rbn2_5 use the single-date layout.
    ''' </summary>
    Private Sub rbn2_6_CheckedChanged(sender As Object, e As System.EventArgs) Handles rbn2_6.CheckedChanged
        Call sub期間指定()
        rbn2_1.ForeColor = Drawing.Color.Black
        rbn2_2.ForeColor = Drawing.Color.Black
        rbn2_3.ForeColor = Drawing.Color.Black
        rbn2_4.ForeColor = Drawing.Color.Black
        rbn2_5.ForeColor = Drawing.Color.Black
        rbn2_6.ForeColor = Drawing.Color.Black
        rbn2_6.ForeColor = Drawing.Color.Red
    End Sub

    ''' <summary>
    ''' Hides the year-month row and shows only the From date. Name labels are touched only when the
    ''' item's mintNoteFlag is 0.
    ''' </summary>
    Private Sub sub通常指定()
        lbl年月.Visible = False
        txt年月From.Visible = False
        cbo年月From.Visible = False
        lbl年月から.Visible = False
        txt年月To.Visible = False
        cbo年月To.Visible = False
        If gudt項目Data(C_年月).mintNoteFlag = 0 Then
            lbl年月NmFrom.Visible = False
            lbl年月NmTo.Visible = False
        End If

        lbl日付.Visible = True
        txt日付From.Visible = True
        cbo日付From.Visible = True
        lbl日付から.Visible = False
        txt日付To.Visible = False
        cbo日付To.Visible = False
        If gudt項目Data(C_日付).mintNoteFlag = 0 Then
            lbl日付NmFrom.Visible = True
            lbl日付NmTo.Visible = False
        End If

        ' Steps forward past txt店舗From and then one step back, so focus lands on the tab stop just
        ' before the control that follows txt店舗From. When txt店舗From is disabled, focus is first
        ' put on txt部門From.
        If txt店舗From.Enabled = False Then
            txt部門From.Focus()
            SelectNextControl(txt店舗From, True, True, True, True)
        Else
            SelectNextControl(txt店舗From, True, True, True, True)
            SelectNextControl(Me.ActiveControl, False, True, True, True)
        End If

        ' Both date boxes are reset to gintSTART_Date in "0000/00/00" form; for example, 12345678
        ' becomes "1234/56/78".
        txt日付From.Text = Format(gintSTART_Date, "0000/00/00")
        txt日付To.Text = Format(gintSTART_Date, "0000/00/00")
    End Sub

    ''' <summary>
    ''' Shows both year-month and date ranges, with the same label and focus rules as the
    ''' single-date layout.
    ''' </summary>
    Private Sub sub期間指定()
        lbl年月.Visible = True
        txt年月From.Visible = True
        cbo年月From.Visible = True
        lbl年月から.Visible = True
        txt年月To.Visible = True
        cbo年月To.Visible = True
        If gudt項目Data(C_年月).mintNoteFlag = 0 Then
            lbl年月NmFrom.Visible = True
            lbl年月NmTo.Visible = True
        End If

        lbl日付.Visible = True
        txt日付From.Visible = True
        cbo日付From.Visible = True
        lbl日付から.Visible = True
        txt日付To.Visible = True
        cbo日付To.Visible = True
        If gudt項目Data(C_日付).mintNoteFlag = 0 Then
            lbl日付NmFrom.Visible = True
            lbl日付NmTo.Visible = True
        End If

        If txt店舗From.Enabled = False Then
            txt部門From.Focus()
            SelectNextControl(txt店舗From, True, True, True, True)
        Else
            SelectNextControl(txt店舗From, True, True, True, True)
            SelectNextControl(Me.ActiveControl, False, True, True, True)
        End If

        'yyyy/MM⇒数値
        Call subSYyyyMm_To_SDate()
        ' When mintToTxtFlag is 0, To copies From between the two conversions, so
        ' subEYyyyMm_To_EDate runs after txt年月To already holds the From value.
        If gudt項目Data(C_年月).mintToTxtFlag = 0 Then txt年月To.Text = txt年月From.Text
        'yyyy/MM⇒数値
        Call subEYyyyMm_To_EDate()
    End Sub

#End Region

End Class
