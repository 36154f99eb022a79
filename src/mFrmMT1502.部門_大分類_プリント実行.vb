' Drives the department (部門) and major-category (大分類) range inputs of a print-condition form, and
' the aggregation that runs before printing. Each From/To pair follows one pattern. KeyDown or a
' combo pick can set up a From-to-To copy. LostFocus fills an empty box with a configured default
' and looks up its name through fncBumon_Nm_Get or fncDbnri_Nm_Get; for the To box it also rejects
' a code below From. The fields mblnChk_Cancel, mblnERR_On and mblnFromTo pass state from one
' handler to the next. subプリント実行処理 clears the work tables, runs five passes through gFrm集計明細 whose
' results are merged into the work tables, and reports when no rows were found.
Option Strict On

Partial Public Class mFrmMT1502
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Left offsets added to the item's mintPosX: C_Left_A and C_Left_D place the From and To
    ''' combos while their lists are open, and C_Left_B and C_Left_E place them when closed.
    ''' </summary>
    Private Const C_Left_A As Integer = 152
    Private Const C_Left_B As Integer = 335
    Private Const C_Left_D As Integer = 387
    Private Const C_Left_E As Integer = 570
    ''' <summary>
    ''' This width is used only while a list is open; closing a list sets the width back to
    ''' C_ComboBoxWidth_Org.
    ''' </summary>
    Private Const C_ComboBoxWidth As Integer = 202

    ''' <summary>
    ''' 部門名称取得処理
    ''' </summary>
    ''' <param name="intCd">部門コード</param>
    ''' <remarks></remarks>
    Private Function fncBumon_Nm_Get(ByVal intCd As Integer) As String
        Dim drFind(0) As Object
        Dim dr As DataRow
        Dim strBumonNm As String = ""

        ' When the 部門 item is not switched on, no lookup is done and the returned name is always
        ' empty.
        If gudt項目Data(C_部門).mintFlag = pFlag.cFlag_ON Then
            drFind(0) = intCd
            ' Rows.Find searches on the table's primary key, so gdtbBumon must have a
            ' single-column key that matches the code; Nothing means the code is unknown and the
            ' name stays empty.
            dr = gdtbBumon.Rows.Find(drFind)
            If dr Is Nothing Then
                strBumonNm = ""
            Else
                ' ToString turns a DBNull name into an empty string, so the label never receives
                ' Nothing.
                strBumonNm = dr("NM").ToString
            End If
        End If

        fncBumon_Nm_Get = strBumonNm
    End Function

    ''' <summary>
    ''' 部門from ダブルクリック処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub txt部門From_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt部門From.DoubleClick

        subタグ処理()
    End Sub

    ''' <summary>
    ''' 部門from  LostFocus
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub txt部門From_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt部門From.LostFocus
        mblnERR_On = False
        mconCONTROL = Me.ActiveControl

        ' Checks run only when no earlier handler left mblnChk_Cancel raised and the box reports
        ' no input error; otherwise this pass only resets the flags below.
        If Not mblnChk_Cancel And txt部門From.NnsErrValue = False Then
            '入力なしの場合、初期値セット
            If txt部門From.Text = Nothing Then
                ' VB treats empty Text as equal to Nothing, so a blank box gets mlngInitFrom.
                ' mblnERR_On is then raised, which sets mblnChk_Cancel at the end so that the next
                ' LostFocus skips its checks once.
                txt部門From.Text = CStr(gudt項目Data(C_部門).mlngInitFrom)
                lbl部門NmFrom.Text = fncBumon_Nm_Get(CInt(txt部門From.Text))
                mblnERR_On = True
            Else
                lbl部門NmFrom.Text = fncBumon_Nm_Get(CInt(txt部門From.Text))
            End If

            'ｺﾋﾟｰ処理
            If mblnFromTo = True Then
                ' mblnFromTo is set by txt部門From_KeyDown; when it is set, the To box and its label
                ' take the From values, e.g. a From code of 15 makes the To code 15.
                txt部門To.Text = txt部門From.Text
                lbl部門NmTo.Text = lbl部門NmFrom.Text      '名称セット
            End If
        End If

        'コピー関連処理
        mblnFromTo = False

        'ファンクションキー用制御変数セット
        mblnChk_Cancel = False
        ' mblnChk_Cancel is rebuilt on every pass and ends True when a default was filled in or
        ' the box reports NnsErrValue.
        If mblnERR_On = True Then
            mblnChk_Cancel = True
        End If
        If txt部門From.NnsErrValue = True Then
            mblnChk_Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' 部門To  ダブルクリック処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub txt部門To_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt部門To.DoubleClick

        subタグ処理()
    End Sub

    ''' <summary>
    ''' 部門To  LostFocus
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub txt部門To_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt部門To.LostFocus
        mblnERR_On = False
        mconCONTROL = Me.ActiveControl

        If Not mblnChk_Cancel And txt部門To.NnsErrValue = False Then
            '入力なしの場合、初期値セット
            If txt部門To.Text = Nothing Then
                txt部門To.Text = CStr(gudt項目Data(C_部門).mlngInitTo)
                lbl部門NmTo.Text = fncBumon_Nm_Get(CInt(txt部門To.Text))
                mblnERR_On = True
            Else
                lbl部門NmTo.Text = fncBumon_Nm_Get(CInt(txt部門To.Text))
            End If
            'FromとToエラーチェック
            If CInt(txt部門From.Text) > CInt(txt部門To.Text) Then
                ' Codes are compared as integers, so From 30 with To 20 fails: message 16 goes to
                ' the message area, focus returns to txt部門To and the error flag stays raised. A
                ' valid range clears the message line.
                With gobjCommDB
                    '「開始ｺｰﾄﾞより大きいｺｰﾄﾞを入れて下さい」
                    If .FncGET_MSG(16, 16) = True Then
                        ' The message text is only replaced when FncGET_MSG succeeds;
                        ' cntsubFP_Disp(5) redraws the message area either way.
                        CntFP.mcntFPstrMsg = .mstrMsg_1
                    End If
                    CntFP.cntsubFP_Disp(5)
                    txt部門To.Focus()
                    mblnERR_On = True
                End With
            Else
                CntFP.mcntFPstrMsg = ""
                CntFP.cntsubFP_Disp(5)
                mblnERR_On = False
            End If
        End If

        'ファンクションキー用制御変数セット
        mblnChk_Cancel = False
        ' Here mblnChk_Cancel also ends True after a failed range check, which makes the next
        ' LostFocus skip its checks once.
        If mblnERR_On = True Then
            mblnChk_Cancel = True
        End If
        If txt部門To.NnsErrValue = True Then
            mblnChk_Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' 部門Fromｷｰ押下処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub txt部門From_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt部門From.KeyDown

        ' Only for items set up as copy targets (mintCopyFlag = 1): Return or Home with a code
        ' that is neither empty nor "0" sets mblnFromTo, and the following LostFocus uses and
        ' clears it.
        If gudt項目Data(C_部門).mintCopyFlag = 1 Then          'コピー先なら
            If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Home Then
                If Not txt部門From.Text = Nothing Then
                    If Not txt部門From.Text = "0" Then
                        mblnFromTo = True
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' 部門名称クリック処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub lbl部門_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl部門.MouseClick

        'TOに値を引き継ぐモードなら、詳細検索を行わない
        If gudt項目Data(C_部門).mintToTxtFlag <> 1 Then
            ' The detail search via subタグ処理 opens only when mintToTxtFlag is not 1.
            subタグ処理()
        End If
    End Sub

    ''' <summary>
    ''' cbo部門From_DropDown  ドロップダウン制御
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cbo部門From_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo部門From.DropDown
        ' While open, the combo moves to mintPosX + C_Left_A at width C_ComboBoxWidth. For
        ' example, mintPosX 10 puts it at x 162, and closing moves it back to 10 + 335 = 345.
        cbo部門From.SetBounds(gudt項目Data(C_部門).mintPosX + C_Left_A, gudt項目Data(C_部門).mintPosY, C_ComboBoxWidth, C_ComboBoxHeight)
        ' MaxDropDownItems limits the open list to ten visible entries.
        cbo部門From.MaxDropDownItems = 10
    End Sub

    ''' <summary>
    ''' cbo部門From_DropDownClosed ドロップダウン制御
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cbo部門From_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo部門From.DropDownClosed
        cbo部門From.SetBounds(gudt項目Data(C_部門).mintPosX + C_Left_B, gudt項目Data(C_部門).mintPosY, C_ComboBoxWidth_Org, C_ComboBoxHeight)
        cbo部門From.Refresh()
        ' Closing the From list sends focus on to the To text box.
        txt部門To.Focus()
    End Sub

    ''' <summary>
    ''' cbo部門To_DropDown  ドロップダウン制御
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cbo部門To_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo部門To.DropDown
        cbo部門To.SetBounds(gudt項目Data(C_部門).mintPosX + C_Left_D, gudt項目Data(C_部門).mintPosY, C_ComboBoxWidth, C_ComboBoxHeight)
        cbo部門To.MaxDropDownItems = 10
    End Sub

    ''' <summary>
    ''' cbo部門To_DropDownClosed  ドロップダウン制御
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cbo部門To_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo部門To.DropDownClosed
        cbo部門To.SetBounds(gudt項目Data(C_部門).mintPosX + C_Left_E, gudt項目Data(C_部門).mintPosY, C_ComboBoxWidth_Org, C_ComboBoxHeight)
        cbo部門To.Refresh()
        txt部門To.Focus()
        ' Focus is first placed on txt部門To so that SelectNextControl moves forward from it in tab
        ' order, including nested controls and wrapping at the end.
        Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
    End Sub

    ''' <summary>
    ''' cbo部門From_SelectionChangeCommitted
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cbo部門From_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo部門From.SelectionChangeCommitted

        ' SelectedIndex is used directly as a row index into gdtbBumon, so the combo items must
        ' stay in the table's row order.
        Dim drList As DataRow = gdtbBumon.Rows(cbo部門From.SelectedIndex)

        ' The "###0" format writes the code without padding or group separators, e.g. 7 gives "7"
        ' and 1234 gives "1234".
        txt部門From.Text = Format(CInt(drList("CD")), "###0")
        lbl部門NmFrom.Text = CStr(drList("NM"))             '  名称

        'ｺﾋﾟｰ処理
        If gudt項目Data(C_部門).mintCopyFlag = 1 Then
            ' Here the copy depends only on mintCopyFlag, not on mblnFromTo.
            txt部門To.Text = txt部門From.Text
            lbl部門NmTo.Text = lbl部門NmFrom.Text      '名称セット
        End If
    End Sub

    ''' <summary>
    ''' cbo部門To_SelectionChangeCommitted
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cbo部門To_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo部門To.SelectionChangeCommitted

        Dim drList As DataRow = gdtbBumon.Rows(cbo部門To.SelectedIndex)

        ' A pick in the To combo never copies back into From.
        txt部門To.Text = Format(CInt(drList("CD")), "###0")
        lbl部門NmTo.Text = CStr(drList("NM"))             '  名称
    End Sub

    ''' <summary>
    ''' 大分類名称取得処理
    ''' </summary>
    ''' <param name="intCd">大分類コード</param>
    ''' <remarks></remarks>
    Private Function fncDbnri_Nm_Get(ByVal intCd As Integer) As String
        Dim drFind(0) As Object
        Dim dr As DataRow
        Dim strDbnriNm As String = ""

        ' Same lookup as fncBumon_Nm_Get but against gdtbDbnri; a disabled item or a code with no
        ' row yields an empty name.
        If gudt項目Data(C_大分).mintFlag = pFlag.cFlag_ON Then
            drFind(0) = intCd
            dr = gdtbDbnri.Rows.Find(drFind)
            If Not dr Is Nothing Then
                strDbnriNm = dr("NM").ToString
            End If
        End If

        fncDbnri_Nm_Get = strDbnriNm
    End Function

    ''' <summary>
    ''' 大分類from ダブルクリック処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub txt大分類From_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt大分類From.DoubleClick

        subタグ処理()
    End Sub

    ''' <summary>
    ''' 大分類from  LostFocus
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub txt大分類From_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt大分類From.LostFocus
        mblnERR_On = False
        mconCONTROL = Me.ActiveControl

        If Not mblnChk_Cancel And txt大分類From.NnsErrValue = False Then
            '入力なしの場合、初期値セット
            If txt大分類From.Text = Nothing Then
                ' Same defaulting as for 部門, using the 大分類 initial From value; the error flag set
                ' here makes the next LostFocus skip its checks once.
                txt大分類From.Text = CStr(gudt項目Data(C_大分).mlngInitFrom)
                lbl大分類NmFrom.Text = fncDbnri_Nm_Get(CInt(txt大分類From.Text))
                mblnERR_On = True
            Else
                lbl大分類NmFrom.Text = fncDbnri_Nm_Get(CInt(txt大分類From.Text))
            End If

            'ｺﾋﾟｰ処理
            If mblnFromTo = True Then
                txt大分類To.Text = txt大分類From.Text
                lbl大分類NmTo.Text = lbl大分類NmFrom.Text
            End If

            ' Unlike the 部門 handler, mblnFromTo is cleared only inside this block, so when the
            ' checks are skipped a pending copy stays set until a later LostFocus.
            mblnFromTo = False
        End If

        'ファンクションキー用制御変数セット
        mblnChk_Cancel = False
        If mblnERR_On = True Then
            mblnChk_Cancel = True
        End If
        If txt大分類From.NnsErrValue = True Then
            mblnChk_Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' 大分類To  ダブルクリック処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub txt大分類To_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt大分類To.DoubleClick

        subタグ処理()
    End Sub

    ''' <summary>
    ''' 大分類To  LostFocus
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub txt大分類To_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt大分類To.LostFocus
        mblnERR_On = False
        mconCONTROL = Me.ActiveControl

        If Not mblnChk_Cancel And txt大分類To.NnsErrValue = False Then
            '入力なしの場合、初期値セット
            If txt大分類To.Text = Nothing Then
                txt大分類To.Text = CStr(gudt項目Data(C_大分).mlngInitTo)
                lbl大分類NmTo.Text = fncDbnri_Nm_Get(CInt(txt大分類To.Text))
                mblnERR_On = True
            Else
                lbl大分類NmTo.Text = fncDbnri_Nm_Get(CInt(txt大分類To.Text))
            End If
            'FromとToエラーチェック
            If CInt(txt大分類From.Text) > CInt(txt大分類To.Text) Then
                ' Same range rule as for 部門: a To code below From shows message 16 and sends focus
                ' back to txt大分類To.
                With gobjCommDB
                    '「開始ｺｰﾄﾞより大きいｺｰﾄﾞを入れて下さい」
                    If .FncGET_MSG(16, 16) = True Then
                        CntFP.mcntFPstrMsg = .mstrMsg_1
                    End If
                    CntFP.cntsubFP_Disp(5)
                    txt大分類To.Focus()
                    mblnERR_On = True
                End With
            Else
                CntFP.mcntFPstrMsg = ""
                CntFP.cntsubFP_Disp(5)
                mblnERR_On = False
            End If
        End If

        'ファンクションキー用制御変数セット
        mblnChk_Cancel = False
        If mblnERR_On = True Then
            mblnChk_Cancel = True
        End If
        If txt大分類To.NnsErrValue = True Then
            mblnChk_Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' 大分類Fromｷｰ押下処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub txt大分類From_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt大分類From.KeyDown

        If gudt項目Data(C_大分).mintCopyFlag = 1 Then          'コピー先なら
            ' Only Return sets the copy flag for this item; the 部門 handler also accepts Home.
            If e.KeyCode = Keys.Return Then
                If Not txt大分類From.Text = Nothing Then
                    If Not txt大分類From.Text = "0" Then
                        mblnFromTo = True
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' 大分類名称クリック処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub lbl大分類_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl大分類.MouseClick

        'TOに値を引き継ぐモードなら、詳細検索を行わない
        If gudt項目Data(C_大分).mintToTxtFlag <> 1 Then
            subタグ処理()
        End If
    End Sub

    ''' <summary>
    ''' cbo大分類From_DropDown  ドロップダウン制御
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cbo大分類From_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo大分類From.DropDown
        ' Same positioning as the 部門 combos, using the 大分類 item's mintPosX and mintPosY.
        cbo大分類From.SetBounds(gudt項目Data(C_大分).mintPosX + C_Left_A, gudt項目Data(C_大分).mintPosY, C_ComboBoxWidth, C_ComboBoxHeight)
        cbo大分類From.MaxDropDownItems = 10
    End Sub

    ''' <summary>
    ''' cbo大分類From_DropDownClosed ドロップダウン制御
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cbo大分類From_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo大分類From.DropDownClosed
        cbo大分類From.SetBounds(gudt項目Data(C_大分).mintPosX + C_Left_B, gudt項目Data(C_大分).mintPosY, C_ComboBoxWidth_Org, C_ComboBoxHeight)
        cbo大分類From.Refresh()
        txt大分類To.Focus()
    End Sub

    ''' <summary>
    ''' cbo大分類To_DropDown  ドロップダウン制御
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cbo大分類To_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo大分類To.DropDown
        cbo大分類To.SetBounds(gudt項目Data(C_大分).mintPosX + C_Left_D, gudt項目Data(C_大分).mintPosY, C_ComboBoxWidth, C_ComboBoxHeight)
        cbo大分類To.MaxDropDownItems = 10
    End Sub

    ''' <summary>
    ''' cbo大分類To_DropDownClosed  ドロップダウン制御
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cbo大分類To_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo大分類To.DropDownClosed
        cbo大分類To.SetBounds(gudt項目Data(C_大分).mintPosX + C_Left_E, gudt項目Data(C_大分).mintPosY, C_ComboBoxWidth_Org, C_ComboBoxHeight)
        cbo大分類To.Refresh()
        txt大分類To.Focus()
        ' As with 部門, focus goes to the To box and then moves on to the next control in tab order.
        Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
    End Sub

    ''' <summary>
    ''' cbo大分類From_SelectionChangeCommitted
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cbo大分類From_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo大分類From.SelectionChangeCommitted

        ' SelectedIndex is used directly as a row index into gdtbDbnri, so the combo items must
        ' stay in the table's row order.
        Dim drList As DataRow = gdtbDbnri.Rows(cbo大分類From.SelectedIndex)

        txt大分類From.Text = Format(CInt(drList("CD")), "###0")
        lbl大分類NmFrom.Text = CStr(drList("NM"))             '  名称

        'ｺﾋﾟｰ処理
        If gudt項目Data(C_大分).mintCopyFlag = 1 Then
            ' Here the copy depends only on mintCopyFlag, not on mblnFromTo.
            txt大分類To.Text = txt大分類From.Text
            lbl大分類NmTo.Text = lbl大分類NmFrom.Text
        End If
    End Sub

    ''' <summary>
    ''' cbo大分類To_SelectionChangeCommitted
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cbo大分類To_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo大分類To.SelectionChangeCommitted

        Dim drList As DataRow = gdtbDbnri.Rows(cbo大分類To.SelectedIndex)

        txt大分類To.Text = Format(CInt(drList("CD")), "###0")
        lbl大分類NmTo.Text = CStr(drList("NM"))             '  名称
    End Sub

    ''' <summary>
    ''' Runs the aggregation for printing. It makes five passes through the modal gFrm集計明細; each
    ''' pass is preceded by sub集計明細_共通項目作成 and followed by subdtbData_To_dtbMain_Syori with its own
    ''' pass number (1, 3, 6, 7, 8). Progress is shown in twelve steps.
    ''' </summary>
    Private Sub subプリント実行処理()

        ' Column order used at the end to sort the DefaultView of gdtbMain and gdtbKyaku.
        Const C_ソート順 As String = "TENPO , DBNRI , BUNRI , BUMON "
        Dim dtMatsu As DateTime
        Dim dtShukei As DateTime
        Dim dtMatsuNengetsu As DateTime
        Dim dtShukeiNengetsu As DateTime

        ' プログレスバーの表示
        CntFP.mcntFPintPbar(0) = 12
        ' Index 0 holds the total step count of 12 and index 1 the current step; cntsubFP_Disp(6)
        ' redraws the bar after each change.
        CntFP.mcntFPintPbar(1) = 1
        CntFP.cntsubFP_Disp(6)

        With gobjCommDB
            '「少々お待ち下さい」
            If .FncGET_MSG(37, 37) = True Then
                CntFP.mcntFPstrMsg = .mstrMsg_1
            End If
            CntFP.cntsubFP_Disp(5)
        End With

        ' 処理対象店舗指定がアイテム単位にされているか
        gblnItemTenpo = Me.chk1_1.Checked ' 「店」チェック

        ' Both check boxes are copied into globals and passed to FncBUMON_DataTable_Get below.
        gblnAllTenpo = Me.chk1_2.Checked  ' 「全店」チェック

        ' ワークテーブルのクリア
        gdtbMain.Clear()
        ' Earlier results are dropped, so each run starts with empty work tables.
        gdtbKyaku.Clear()
        gdtbTenpoTotal.Clear()

        gobj日付管理.mint週開始 = gintIni週開始曜日
        gobj日付管理.mint期首 = gint期首
        gobj日付管理.mint締日 = gint締日

        '日付管理クラスへセット
        gobj日付管理.mintStartDate = CInt(Replace(txt日付From.Text, "/", ""))
        ' Both the start and the end are taken from txt日付From with the "/" removed, so the date
        ' manager works from a single day. Fnc日付範囲取得 and Fnc年月範囲取得 are called here, before the
        ' passes read mintStart月日付 and mintEnd月日付.
        gobj日付管理.mintEndDate = CInt(Replace(txt日付From.Text, "/", ""))

        gobj日付管理.Fnc日付範囲取得()
        gobj日付管理.Fnc年月範囲取得()

        ' レコード件数のカウント
        mdecRec_Cnt = 0

        ' 部門の内容を集計
        If gudt項目Data(0).mintFlag = pFlag.cFlag_ON Then

            ' gdtbMain is filled from gobjBumon only when entry 0 of gudt項目Data is switched on.
            ' With gintIni処理店舗 = 99999 the store range runs from txt店舗From to txt店舗To; otherwise
            ' only txt店舗From is used as both bounds.
            gobjBumon.mintKaisya = gintIni会社

            If gintIni処理店舗 = 99999 Then
                gobjBumon.FncBUMON_DataTable_Get(gdtbMain, gblnItemTenpo, gblnAllTenpo, CInt(txt店舗From.Text), CInt(txt店舗To.Text))
            Else
                gobjBumon.FncBUMON_DataTable_Get(gdtbMain, gblnItemTenpo, gblnAllTenpo, CInt(txt店舗From.Text), CInt(txt店舗From.Text))
            End If
        End If

        '集計明細_共通項目作成
        Call sub集計明細_共通項目作成()

        CntFP.mcntFPintPbar(1) = 2
        CntFP.cntsubFP_Disp(6)

        '当年月日
        With gFrm集計明細

            ' Pass 1 covers the single day from txt日付From and requests items 51 and 27, each with
            ' intTotal41 set to 1.
            .gPara基本(1).lngFrom = CLng(Replace(txt日付From.Text, "/", ""))
            .gPara基本(1).lngTo = CLng(Replace(txt日付From.Text, "/", ""))

            .gPara取得(51).blnGetFlag = True
            .gPara取得(51).intTotal41 = 1
            .gPara取得(27).blnGetFlag = True
            .gPara取得(27).intTotal41 = 1

            ' フォームの表示
            .ShowDialog()

            ' Each pass adds the row count of gudtOutTable_1 to mdecRec_Cnt; the total decides
            ' whether the no-data message is shown at the end.
            mdecRec_Cnt += .gudtOutTable_1.Rows.Count

        End With

        '取得データをワークテーブルへセット
        Call subdtbData_To_dtbMain_Syori(1)

        CntFP.mcntFPintPbar(1) = 3
        CntFP.cntsubFP_Disp(6)

        '客数取得
        Call sub客数取得_Main(1)

        '時間の関係で処理を復活 Start ------------------------------------------------

        '集計明細_共通項目作成
        Call sub集計明細_共通項目作成()

        CntFP.mcntFPintPbar(1) = 4
        CntFP.cntsubFP_Disp(6)

        '仮データ（veiwは再利用できないためコピー）（当年月から月末まで）
        With gFrm集計明細

            ' Pass 3 covers the month range from gobj日付管理 with the same items 51 and 27.
            ' sub客数取得_Main runs only after passes 1 and 3.
            .gPara基本(1).lngFrom = gobj日付管理.mintStart月日付
            .gPara基本(1).lngTo = gobj日付管理.mintEnd月日付

            .gPara取得(51).blnGetFlag = True
            .gPara取得(51).intTotal41 = 1
            .gPara取得(27).blnGetFlag = True
            .gPara取得(27).intTotal41 = 1

            ' フォームの表示
            .ShowDialog()

            mdecRec_Cnt += .gudtOutTable_1.Rows.Count

        End With

        '取得データをワークテーブルへセット
        Call subdtbData_To_dtbMain_Syori(3)

        '時間の関係で処理を復活 End  ------------------------------------------------

        CntFP.mcntFPintPbar(1) = 5
        CntFP.cntsubFP_Disp(6)

        '客数取得
        Call sub客数取得_Main(3)


        '集計明細_共通項目作成
        Call sub集計明細_共通項目作成()

        CntFP.mcntFPintPbar(1) = 6
        CntFP.cntsubFP_Disp(6)

        ' The yyyyMMdd integers are formatted as 0000/00/00 and parsed with CDate so that DateAdd
        ' can move them back one year; a leap-day end is moved to the 28th.
        dtMatsu = CDate(Format(gobj日付管理.mintStart月日付, "0000/00/00"))
        dtShukei = CDate(Format(gobj日付管理.mintEnd月日付, "0000/00/00"))

        dtMatsuNengetsu = DateAdd(DateInterval.Year, -1, dtMatsu)
        dtShukeiNengetsu = DateAdd(DateInterval.Year, -1, dtShukei)

        '仮データ（veiwは再利用できないためコピー）（去年月末から去年月末まで）
        With gFrm集計明細

            ' The shifted dates become numbers again by dropping "/" from their string form, which
            ' relies on the current culture printing dates year first with "/" separators.
            .gPara基本(1).lngFrom = CLng(Replace(CStr(dtMatsuNengetsu), "/", ""))
            .gPara基本(1).lngTo = CLng(Replace(CStr(dtShukeiNengetsu), "/", ""))

            ' The prior-year pass requests only item 51; item 27 is not requested here.
            .gPara取得(51).blnGetFlag = True
            .gPara取得(51).intTotal41 = 1

            ' フォームの表示
            .ShowDialog()

            mdecRec_Cnt += .gudtOutTable_1.Rows.Count

        End With

        '取得データをワークテーブルへセット
        Call subdtbData_To_dtbMain_Syori(6)

        CntFP.mcntFPintPbar(1) = 7
        CntFP.cntsubFP_Disp(6)


        '集計明細_共通項目作成
        Call sub集計明細_共通項目作成()

        CntFP.mcntFPintPbar(1) = 8
        CntFP.cntsubFP_Disp(6)

        '実データ（当日のみ）
        With gFrm集計明細

            ' Pass 7 covers the single day again and requests items 1, 8 and 10 with intTotal41
            ' set to 1, and item 11 with -1.
            .gPara基本(1).lngFrom = CLng(Replace(txt日付From.Text, "/", ""))
            .gPara基本(1).lngTo = CLng(Replace(txt日付From.Text, "/", ""))

            .gPara取得(1).blnGetFlag = True
            .gPara取得(1).intTotal41 = 1

            .gPara取得(8).blnGetFlag = True
            .gPara取得(8).intTotal41 = 1
            .gPara取得(10).blnGetFlag = True
            .gPara取得(10).intTotal41 = 1
            .gPara取得(11).blnGetFlag = True
            .gPara取得(11).intTotal41 = -1

            ' フォームの表示
            .ShowDialog()

            mdecRec_Cnt += .gudtOutTable_1.Rows.Count

        End With

        '取得データをワークテーブルへセット
        Call subdtbData_To_dtbMain_Syori(7)

        '時間の関係で処理を復活 Start ------------------------------------------------

        CntFP.mcntFPintPbar(1) = 9
        CntFP.cntsubFP_Disp(6)

        '集計明細_共通項目作成
        Call sub集計明細_共通項目作成()

        CntFP.mcntFPintPbar(1) = 10
        CntFP.cntsubFP_Disp(6)

        '仮データ（当月）
        With gFrm集計明細

            ' Pass 8 covers the month range once more and requests item 51 only.
            .gPara基本(1).lngFrom = gobj日付管理.mintStart月日付
            .gPara基本(1).lngTo = gobj日付管理.mintEnd月日付

            .gPara取得(51).blnGetFlag = True
            .gPara取得(51).intTotal41 = 1

            ' フォームの表示
            .ShowDialog()

            mdecRec_Cnt += .gudtOutTable_1.Rows.Count

        End With

        '取得データをワークテーブルへセット
        Call subdtbData_To_dtbMain_Syori(8)

        '時間の関係で処理を復活 End   ------------------------------------------------


        CntFP.mcntFPintPbar(1) = 11
        CntFP.cntsubFP_Disp(6)

        CntFP.mcntFPintPbar(1) = 12
        CntFP.cntsubFP_Disp(6)

        With gdtbMain

            ' Setting Sort changes only the DefaultView order; the rows in the table keep their
            ' stored order.
            .DefaultView.Sort = C_ソート順

        End With

        With gdtbKyaku

            .DefaultView.Sort = C_ソート順

        End With

        '「エラーなし」
        CntFP.mcntFPstrMsg = ""
        ' Clears the wait message shown at the start of the run.
        CntFP.cntsubFP_Disp(5)

        ' 対象がない場合の処理
        If mdecRec_Cnt = 0 Then

            ' When no pass returned rows, message 15 is shown, focus goes to txt店舗From if it is
            ' enabled and otherwise to txt日付From, and the progress bar is reset to step 0.
            With gobjCommDB
                '「対象データがありません 」
                If .FncGET_MSG(15, 15) = True Then
                    MsgBox(.mstrMsg_1)
                End If
            End With

            If Me.txt店舗From.Enabled = True Then
                Me.txt店舗From.Focus()
            Else
                Me.txt日付From.Focus()
            End If

            ' プログレスバーの非表示
            CntFP.mcntFPintPbar(1) = 0
            CntFP.cntsubFP_Disp(6)
        End If

    End Sub

End Class
