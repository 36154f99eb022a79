' Handles the From/To range inputs of a form in four groups: a code chosen from combo boxes bound
' to gdtbSiire, a year-month pair, a date pair, and a code looked up in gdtbBunri. Year-month text
' is stripped of slashes and passed through gobj日付管理, which turns the month range into the start
' and end dates written to txt日付From and txt日付To, so editing a month also rewrites the dates. The
' LostFocus handlers share form-level flags: mblnChk_Cancel skips validation on the next LostFocus
' after an error, mblnERR_On records a refill or range error, and mblnFromTo, set by Enter in a
' From box, copies From to To on leaving. Double-clicks, label clicks and date drop-downs seed
' mclMCalender's selection from the text or from gintSTART_Date, call subタグ処理, then focus the
' calendar.
Option Strict Off
Option Explicit On 

Imports System.Data.OracleClient
Imports DORRIVAN_CLS

Imports ActiveReports
Imports ActiveReports.Export
Imports ActiveReports.Export.Pdf
Imports ActiveReports.Export.Html
Imports ActiveReports.Export.Text

Partial Public Class mFrmMT1502
    Inherits System.Windows.Forms.Form

#Region "仕入先CMB処理"

    ''' <summary>
    ''' While the list is open the combo is widened to C_ComboBoxWidth and shifted by C_Left_A from
    ''' the position stored for the group; DropDownClosed puts back C_ComboBoxWidth_Org at offset
    ''' C_Left_B.
    ''' </summary>
    Private Sub cbo仕入先From_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo仕入先from.DropDown

        cbo仕入先from.SetBounds(gudt項目Data(C_仕入先).mintPosX + C_Left_A, gudt項目Data(C_仕入先).mintPosY, C_ComboBoxWidth, C_ComboBoxHeight) 'MOD 2016/02/02
        cbo仕入先from.MaxDropDownItems = 10 'ADD 2013/05/21
    End Sub

    Private Sub cbo仕入先From_DropDownClosed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo仕入先from.DropDownClosed

        cbo仕入先from.SetBounds(gudt項目Data(C_仕入先).mintPosX + C_Left_B, gudt項目Data(C_仕入先).mintPosY, C_ComboBoxWidth_Org, C_ComboBoxHeight) 'MOD 2016/02/02
        cbo仕入先from.Refresh()

        ' Closing the From list sends focus on to the To text box.
        txt仕入先To.Focus()
    End Sub

    Private Sub cbo仕入先To_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo仕入先To.DropDown

        cbo仕入先To.SetBounds(gudt項目Data(C_仕入先).mintPosX + C_Left_D, gudt項目Data(C_仕入先).mintPosY, C_ComboBoxWidth, C_ComboBoxHeight) 'MOD 2016/02/02
        cbo仕入先To.MaxDropDownItems = 10 'ADD 2013/05/21
    End Sub

    Private Sub cbo仕入先To_DropDownClosed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo仕入先To.DropDownClosed

        cbo仕入先To.SetBounds(gudt項目Data(C_仕入先).mintPosX + C_Left_E, gudt項目Data(C_仕入先).mintPosY, C_ComboBoxWidth_Org, C_ComboBoxHeight) 'MOD 2016/02/02
        cbo仕入先To.Refresh()

        ' Focus goes to the To text first, so SelectNextControl moves forward in tab order
        ' (wrapping) from that box rather than from the combo.
        txt仕入先To.Focus()
        Call Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
    End Sub

    Private Sub cbo仕入先From_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo仕入先from.SelectionChangeCommitted

        Dim drwRowBind As DataRow
        ' SelectedIndex is used directly as a row index, so the combo items must be in the same
        ' order as the rows of gdtbSiire.
        drwRowBind = gdtbSiire.Rows(cbo仕入先from.SelectedIndex)

        ' CInt followed by "###0" prints the code without leading zeros while still printing 0 as
        ' "0", e.g. a CD of 7 shows as "7".
        txt仕入先From.Text = Format(CInt(drwRowBind("CD")), "###0")
        lbl仕入先NmFrom.Text = CStr(drwRowBind("NM"))

        ' When copying is enabled for the group, choosing a From entry also fills the To side with
        ' the same code and name.
        If gudt項目Data(C_仕入先).mintCopyFlag = 1 Then
            txt仕入先To.Text = txt仕入先From.Text
            lbl仕入先NmTo.Text = lbl仕入先NmFrom.Text
        End If

    End Sub

    Private Sub cbo仕入先To_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo仕入先To.SelectionChangeCommitted

        Dim drwRowBind As DataRow
        drwRowBind = gdtbSiire.Rows(cbo仕入先To.SelectedIndex)

        txt仕入先To.Text = Format(CInt(drwRowBind("CD")), "###0")
        lbl仕入先NmTo.Text = CStr(drwRowBind("NM"))
        txt仕入先To.Focus()
    End Sub

#End Region

#Region "年月処理・月度FROM"

    Private Sub txt年月From_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt年月From.DoubleClick

        ' The month text "YYYY/MM" becomes YYYYMM, times 100 plus 1 gives YYYYMM01, formatted as
        ' "YYYY/MM/01", the first day of that month. Val turns empty text into 0, which gives
        ' "0000/00/01"; IsDate rejects that, so the CInt on the next line only runs on text that
        ' made a valid date.
        If IsDate(Format(Val(Replace(txt年月From.Text, "/", "")) * 100 + 1, "0000/00/00")) Then
            mclMCalender.SelectionEnd = Format(CInt(Replace(txt年月From.Text, "/", "")) * 100 + 1, "0000/00/00")
        Else
            ' gintSTART_Date is an eight-digit yyyymmdd integer, so this format makes it a
            ' slash-separated date.
            mclMCalender.SelectionEnd = Format(gintSTART_Date, "0000/00/00")
        End If

        ' subタグ処理 runs only after the calendar selection has been set.
        subタグ処理()

        mclMCalender.Focus()

    End Sub

    Private Sub txt年月From_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt年月From.LostFocus

        mblnERR_On = False
        mconCONTROL = Me.ActiveControl
        ' Checks are skipped when an earlier handler raised mblnChk_Cancel or the control reports
        ' NnsErrValue; the flag is still recomputed at the end.
        If mblnChk_Cancel = True Or txt年月From.NnsErrValue = True Then

        Else
            If txt年月From.Text = Nothing Then

                ' An empty box is refilled with the month of gintSTART_Date: dividing yyyymmdd by
                ' 100 and truncating drops the day, e.g. 20000115 gives 200001, shown as
                ' "2000/01". Focus returns to the box and the error flag is raised.
                txt年月From.Text = Format(Int(gintSTART_Date / 100), "0000/00")

                txt年月From.Focus()
                mblnERR_On = True
            Else
                mblnERR_On = False
            End If

            ' The start date is recomputed from the current month pair whenever the From month is
            ' accepted.
            Call subSYyyyMm_To_SDate()

            ' With mintToTxtFlag 0 the To month always follows the From month, and its end date is
            ' recomputed as well.
            If gudt項目Data(C_年月).mintToTxtFlag = 0 Then

                txt年月To.Text = txt年月From.Text
                Call subEYyyyMm_To_EDate()
            End If

            ' mblnFromTo comes from the KeyDown handler below; it is cleared once it has been
            ' acted on or ignored.
            If mblnFromTo = True Then
                txt年月To.Text = txt年月From.Text
                lbl年月NmTo.Text = lbl年月NmFrom.Text
            End If
            mblnFromTo = False
        End If

        ' mblnChk_Cancel is cleared and then raised again if this field failed, so the next
        ' LostFocus, normally caused by the focus being sent back here, skips its checks.
        mblnChk_Cancel = False

        If mblnERR_On = True Then
            mblnChk_Cancel = True
        End If

        If txt年月From.NnsErrValue = True Then
            mblnChk_Cancel = True
        End If
    End Sub

    Private Sub txt年月From_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt年月From.KeyDown

        ' Pressing Enter on a valid month (same first-of-month test as the double-click) arms
        ' mblnFromTo. Empty or invalid text leaves the flag as it was.
        If gudt項目Data(C_年月).mintCopyFlag = 1 Then

            If e.KeyCode = Keys.Enter Then

                If txt年月From.Text = Nothing Then

                ElseIf IsDate(Format(Val(Replace(txt年月From.Text, "/", "")) * 100 + 1, "0000/00/00")) Then
                    mblnFromTo = True
                Else
                End If
            End If

        End If

    End Sub

#End Region

#Region "年月処理・月度TO"

    Private Sub txt年月to_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt年月To.DoubleClick

        If IsDate(Format(Val(Replace(txt年月To.Text, "/", "")) * 100 + 1, "0000/00/00")) Then
            mclMCalender.SelectionEnd = Format(CInt(Replace(txt年月To.Text, "/", "")) * 100 + 1, "0000/00/00")
        Else
            mclMCalender.SelectionEnd = Format(gintSTART_Date, "0000/00/00")
        End If

        subタグ処理()
        mclMCalender.Focus()

    End Sub

    Private Sub txt年月To_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt年月To.LostFocus

        mblnERR_On = False
        mconCONTROL = Me.ActiveControl
        If mblnChk_Cancel = True Or txt年月To.NnsErrValue = True Then

        Else

            If txt年月To.Text = Nothing Then

                txt年月To.Text = Format(Int(gintSTART_Date / 100), "0000/00")
                txt年月To.Focus()
                mblnERR_On = True
            Else
                mblnERR_On = False
            End If

            ' Only the end date is refreshed here; the start date is refreshed from the From box.
            Call subEYyyyMm_To_EDate()

            ' Both months are compared as YYYYMM integers. If From is later than To, message 16,16
            ' is fetched through gobjCommDB and shown through CntFP.cntsubFP_Disp(5), and focus
            ' returns to To. If the fetch fails, the text already in mcntFPstrMsg is shown. A
            ' valid range clears the message.
            If CInt(Replace(txt年月From.Text, "/", "")) > CInt(Replace(txt年月To.Text, "/", "")) Then
                With gobjCommDB
                    If .FncGET_MSG(16, 16) = True Then
                        CntFP.mcntFPstrMsg = .mstrMsg_1
                    End If
                    Call CntFP.cntsubFP_Disp(5)
                    txt年月To.Focus()
                    mblnERR_On = True
                End With
            Else
                CntFP.mcntFPstrMsg = ""
                Call CntFP.cntsubFP_Disp(5)
                mblnERR_On = False
            End If
        End If

        mblnChk_Cancel = False

        If mblnERR_On = True Then
            mblnChk_Cancel = True
        End If

        If txt年月To.NnsErrValue = True Then
            mblnChk_Cancel = True
        End If

    End Sub

#End Region

#Region "年月処理・月度タグPANEL以外クリック"

    Private Sub lbl年月_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl年月.MouseClick

        ' A label click works only when mintToTxtFlag is not 1. It seeds the calendar from the
        ' From month and tags the active control with C_年月F before subタグ処理 runs.
        If gudt項目Data(C_年月).mintToTxtFlag <> 1 Then
            If IsDate(Format(Val(Replace(txt年月From.Text, "/", "")) * 100 + 1, "0000/00/00")) Then
                mclMCalender.SelectionEnd = Format(CInt(Replace(txt年月From.Text, "/", "")) * 100 + 1, "0000/00/00")
            Else
                mclMCalender.SelectionEnd = Format(gintSTART_Date, "0000/00/00")
            End If

            Me.ActiveControl.Tag = C_年月F

            subタグ処理()
            mclMCalender.Focus()
        End If
    End Sub

#End Region

#Region "年月処理・Combo FROM"

    Private Sub cbo年月From_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo年月From.DropDown

        ' Unlike the double-click, the text is passed straight to IsDate and CDate without adding
        ' a day.
        If IsDate(txt年月From.Text) Then
            mclMCalender.SelectionEnd = CDate(txt年月From.Text)
        Else
            mclMCalender.SelectionEnd = Format(gintSTART_Date, "0000/00/00")
        End If
        subタグ処理()
        mclMCalender.Focus()
    End Sub

#End Region

#Region "年月処理・Combo TO"

    Private Sub cbo年月to_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo年月To.DropDown

        If IsDate(txt年月To.Text) Then
            mclMCalender.SelectionEnd = CDate(txt年月To.Text)
        Else
            mclMCalender.SelectionEnd = Format(gintSTART_Date, "0000/00/00")
        End If
        subタグ処理()
        mclMCalender.Focus()
    End Sub

#End Region
#Region "開始年月度 ⇒ 開始年月日変換処理"

    ''' <summary>
    ''' Both month boxes are loaded before Fnc年月範囲取得 runs, but only mintStart月日付 is read back. Both
    ''' boxes must hold digits once the slashes are removed, because CInt converts them.
    ''' </summary>
    Private Sub subSYyyyMm_To_SDate()

        gobj日付管理.mintStart年月度 = CInt(Replace(txt年月From.Text, "/", ""))
        gobj日付管理.mintEnd年月度 = CInt(Replace(txt年月To.Text, "/", ""))

        '範囲取得
        gobj日付管理.Fnc年月範囲取得()

        txt日付From.Text = Format(gobj日付管理.mintStart月日付, "0000/00/00")
    End Sub

#End Region

#Region "終了年月度 ⇒ 終了年月日変換処理"

    ''' <summary>
    ''' Mirrors the start conversion, but writes back only mintEnd月日付.
    ''' </summary>
    Private Sub subEYyyyMm_To_EDate()
        gobj日付管理.mintStart年月度 = CInt(Replace(txt年月From.Text, "/", ""))
        gobj日付管理.mintEnd年月度 = CInt(Replace(txt年月To.Text, "/", ""))

        '範囲取得
        gobj日付管理.Fnc年月範囲取得()

        txt日付To.Text = Format(gobj日付管理.mintEnd月日付, "0000/00/00")
    End Sub

#End Region

#Region "日付処理・日付from"

    Private Sub txt日付From_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt日付From.DoubleClick

        ' Invalid text is replaced with gintSTART_Date in the box itself before the calendar is
        ' seeded, unlike the month double-click, which leaves the text alone.
        If IsDate(txt日付From.Text) Then
            mclMCalender.SelectionEnd = txt日付From.Text
        Else
            txt日付From.Text = Format(gintSTART_Date, "0000/00/00")
            mclMCalender.SelectionEnd = txt日付From.Text
        End If

        subタグ処理()
        mclMCalender.Focus()

    End Sub

    Private Sub txt日付From_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt日付From.LostFocus

        mblnERR_On = False
        mconCONTROL = Me.ActiveControl
        If mblnChk_Cancel = True Or txt日付From.NnsErrValue = True Then

        Else
            If txt日付From.Text = Nothing Then

                ' An empty date falls back to gintSTART_Date, returns focus and raises the error
                ' flag.
                txt日付From.Text = Format(gintSTART_Date, "0000/00/00")

                txt日付From.Focus()
                mblnERR_On = True
            Else
                mblnERR_On = False
            End If

            ' If Enter armed mblnFromTo, the To date and its label take the From values.
            If mblnFromTo = True Then
                txt日付To.Text = txt日付From.Text
                lbl日付NmTo.Text = lbl日付NmFrom.Text
            End If
            mblnFromTo = False
        End If

        mblnChk_Cancel = False

        If mblnERR_On = True Then
            mblnChk_Cancel = True
        End If

        If txt日付From.NnsErrValue = True Then
            mblnChk_Cancel = True
        End If
    End Sub

    Private Sub txt日付From_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt日付From.KeyDown

        ' The date needs no day added: "yyyy/mm/dd" without its slashes is yyyymmdd, and
        ' formatting it back gives the date that is tested.
        If gudt項目Data(C_日付).mintCopyFlag = 1 Then

            If e.KeyCode = Keys.Enter Then

                If txt日付From.Text = Nothing Then

                ElseIf IsDate(Format(Val(Replace(txt日付From.Text, "/", "")), "0000/00/00")) Then
                    mblnFromTo = True
                Else
                End If
            End If
        End If

    End Sub

#End Region

#Region "日付処理・日付to"

    Private Sub txt日付To_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt日付To.LostFocus

        mblnERR_On = False
        mconCONTROL = Me.ActiveControl
        If mblnChk_Cancel = True Or txt日付To.NnsErrValue = True Then

        Else

            If txt日付To.Text = Nothing Then

                txt日付To.Text = Format(gintSTART_Date, "0000/00/00")

                txt日付To.Focus()
                mblnERR_On = True
            Else
                mblnERR_On = False
            End If


            ' Dates are compared as yyyymmdd integers. The error path matches the month To check:
            ' message 16,16, display 5, focus back to To.
            If CInt(Replace(txt日付From.Text, "/", "")) > CInt(Replace(txt日付To.Text, "/", "")) Then
                With gobjCommDB
                    If .FncGET_MSG(16, 16) = True Then
                        CntFP.mcntFPstrMsg = .mstrMsg_1
                    End If
                    Call CntFP.cntsubFP_Disp(5)
                    txt日付To.Focus()
                    mblnERR_On = True
                End With
            Else
                CntFP.mcntFPstrMsg = ""
                Call CntFP.cntsubFP_Disp(5)
                mblnERR_On = False
            End If
        End If
        mblnChk_Cancel = False

        If mblnERR_On = True Then
            mblnChk_Cancel = True
        End If

        If txt日付To.NnsErrValue = True Then
            mblnChk_Cancel = True
        End If
    End Sub

    Private Sub txt日付to_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt日付To.DoubleClick

        If IsDate(txt日付To.Text) Then
            mclMCalender.SelectionEnd = txt日付To.Text
        Else
            txt日付To.Text = Format(gintSTART_Date, "0000/00/00")
            mclMCalender.SelectionEnd = txt日付To.Text
        End If

        subタグ処理()
        mclMCalender.Focus()

    End Sub

#End Region

#Region "日付処理・タグPANEL以外クリック"

    Private Sub lbl日付_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl日付.MouseClick

        '日付時タグ処理
        If gudt項目Data(C_日付).mintToTxtFlag <> 1 Then
            If IsDate(txt日付From.Text) Then
                mclMCalender.SelectionEnd = txt日付From.Text
            Else
                mclMCalender.SelectionEnd = Format(gintSTART_Date, "0000/00/00")
            End If

            ' The active control is tagged with C_日付F before subタグ処理 so the date group is marked,
            ' as the month label does with C_年月F.
            Me.ActiveControl.Tag = C_日付F

            subタグ処理()
            mclMCalender.Focus()
        End If
    End Sub

#End Region

#Region "日付処理・Combo FROM"

    Private Sub cbo日付From_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo日付From.DropDown

        If IsDate(txt日付From.Text) Then
            mclMCalender.SelectionEnd = CDate(txt日付From.Text)
        Else
            mclMCalender.SelectionEnd = Format(gintSTART_Date, "0000/00/00")
        End If
        subタグ処理()
        mclMCalender.Focus()
    End Sub

#End Region

#Region "日付処理・Combo TO"

    Private Sub cbo日付to_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo日付To.DropDown

        If IsDate(txt日付To.Text) Then
            mclMCalender.SelectionEnd = CDate(txt日付To.Text)
        Else
            mclMCalender.SelectionEnd = Format(gintSTART_Date, "0000/00/00")
        End If
        subタグ処理()
        mclMCalender.Focus()
    End Sub

#End Region

#Region "分類処理"

    ''' <summary>
    ''' Returns "" when the group flag is not pFlag.cFlag_ON or when no row matches. Rows.Find
    ''' searches the primary key of gdtbBunri with a one-element key array holding the code.
    ''' </summary>
    Private Function fncBunri_Nm_Get(ByVal intCd As Integer) As String
        Dim aryFindCol(0) As Object      'キー検索用
        Dim drwBind As DataRow          '行データ                
        fncBunri_Nm_Get = ""
        If gudt項目Data(C_分類).mintFlag = pFlag.cFlag_ON Then
            aryFindCol(0) = intCd
            drwBind = gdtbBunri.Rows.Find(aryFindCol)
            If drwBind Is Nothing = False Then
                fncBunri_Nm_Get = drwBind("NM").ToString
            End If
        End If
    End Function

    Private Sub txt分類From_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt分類From.DoubleClick
        subタグ処理()
    End Sub

    Private Sub txt分類From_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt分類From.LostFocus
        mblnERR_On = False
        mconCONTROL = Me.ActiveControl
        If mblnChk_Cancel = True Or txt分類From.NnsErrValue = True Then

        Else

            If txt分類From.Text = Nothing Then

                ' An empty box gets mlngInitFrom and its name. The error flag is raised but focus
                ' is not sent back, unlike the month and date boxes.
                txt分類From.Text = gudt項目Data(C_分類).mlngInitFrom                '初期値セット
                lbl分類NmFrom.Text = fncBunri_Nm_Get(CInt(txt分類From.Text))
                mblnERR_On = True
            Else
                lbl分類NmFrom.Text = fncBunri_Nm_Get(CInt(txt分類From.Text))
            End If

            ' The name label is copied together with the code, so the To side needs no second
            ' lookup.
            If mblnFromTo = True Then
                txt分類To.Text = txt分類From.Text
                lbl分類NmTo.Text = lbl分類NmFrom.Text
            End If

        End If
        ' Here mblnFromTo is cleared even when the checks were skipped.
        mblnFromTo = False
        mblnChk_Cancel = False

        If mblnERR_On = True Then
            mblnChk_Cancel = True
        End If

        If txt分類From.NnsErrValue = True Then
            mblnChk_Cancel = True
        End If
    End Sub

    Private Sub txt分類To_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt分類To.DoubleClick
        subタグ処理()
    End Sub

    Private Sub txt分類To_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt分類To.LostFocus
        '分類TO   
        mblnERR_On = False
        mconCONTROL = Me.ActiveControl
        If mblnChk_Cancel = True Or txt分類To.NnsErrValue = True Then

        Else

            If txt分類To.Text = Nothing Then

                ' An empty To box is refilled with mlngInitTo before the range is compared.
                txt分類To.Text = gudt項目Data(C_分類).mlngInitTo
                lbl分類NmTo.Text = fncBunri_Nm_Get(CInt(txt分類To.Text))
                mblnERR_On = True
            Else
                lbl分類NmTo.Text = fncBunri_Nm_Get(CInt(txt分類To.Text))
            End If

            ' The codes are compared as integers, so "10" ranks above "9". From greater than To
            ' shows message 16,16 and sends focus back to To.
            If CInt(txt分類From.Text) > CInt(txt分類To.Text) Then
                With gobjCommDB
                    If .FncGET_MSG(16, 16) = True Then
                        CntFP.mcntFPstrMsg = .mstrMsg_1
                    End If
                    Call CntFP.cntsubFP_Disp(5)
                    txt分類To.Focus()
                    mblnERR_On = True
                End With
            Else
                CntFP.mcntFPstrMsg = ""
                Call CntFP.cntsubFP_Disp(5)
                mblnERR_On = False

            End If
        End If

        mblnChk_Cancel = False

        If mblnERR_On = True Then
            mblnChk_Cancel = True
        End If

        If txt分類To.NnsErrValue = True Then
            mblnChk_Cancel = True
        End If

    End Sub
    Private Sub txt分類From_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt分類From.KeyDown
        If gudt項目Data(C_分類).mintCopyFlag = 1 Then
            ' Home also arms copying here, and "0" is accepted without arming it, so a From of 0
            ' does not overwrite the To box.
            If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Home Then
                If txt分類From.Text = Nothing Then
                ElseIf txt分類From.Text = "0" Then '0は一応入力OK.
                Else
                    mblnFromTo = True
                End If
            End If
        End If
    End Sub

#End Region

#Region "分類タグPANEL以外クリック"

    Private Sub lbl分類_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl分類.MouseClick

        ' Only subタグ処理 runs; this group has no calendar seeding and no Tag assignment.
        If gudt項目Data(C_分類).mintToTxtFlag <> 1 Then
            Call subタグ処理()
        End If
    End Sub

#End Region

#Region "分類CMB処理"

    ''' <summary>
    ''' Same widen-on-open and restore-on-close sizing as the other combo pair, using the position
    ''' stored for C_分類.
    ''' </summary>
    Private Sub cbo分類From_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo分類From.DropDown

        cbo分類From.SetBounds(gudt項目Data(C_分類).mintPosX + C_Left_A, gudt項目Data(C_分類).mintPosY, C_ComboBoxWidth, C_ComboBoxHeight) 'MOD 2016/02/02
        cbo分類From.MaxDropDownItems = 10 'ADD 2013/05/21

    End Sub

    Private Sub cbo分類From_DropDownClosed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo分類From.DropDownClosed

        cbo分類From.SetBounds(gudt項目Data(C_分類).mintPosX + C_Left_B, gudt項目Data(C_分類).mintPosY, C_ComboBoxWidth_Org, C_ComboBoxHeight) 'MOD 2016/02/02
        cbo分類From.Refresh()

        txt分類To.Focus()

    End Sub

    Private Sub cbo分類To_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo分類To.DropDown
        cbo分類To.SetBounds(gudt項目Data(C_分類).mintPosX + C_Left_D, gudt項目Data(C_分類).mintPosY, C_ComboBoxWidth, C_ComboBoxHeight) 'MOD 2016/02/02
        cbo分類To.MaxDropDownItems = 10 'ADD 2013/05/21
    End Sub

    Private Sub cbo分類To_DropDownClosed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo分類To.DropDownClosed

        cbo分類To.SetBounds(gudt項目Data(C_分類).mintPosX + C_Left_E, gudt項目Data(C_分類).mintPosY, C_ComboBoxWidth_Org, C_ComboBoxHeight) 'MOD 2016/02/02
        cbo分類To.Refresh()
        ' Focus is placed on the To combo itself before moving to the next control, so tab order
        ' continues from the combo and not from txt分類To.
        cbo分類To.Focus()
        Me.SelectNextControl(Me.ActiveControl, True, True, True, True) 'ADD 2014/05/08
    End Sub

    Private Sub cbo分類From_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo分類From.SelectionChangeCommitted

        Dim drwRowBind As DataRow
        ' The row index again depends on the combo items being in the same order as the rows of
        ' gdtbBunri.
        drwRowBind = gdtbBunri.Rows(cbo分類From.SelectedIndex)

        txt分類From.Text = Format(CInt(drwRowBind("CD")), "###0")
        lbl分類NmFrom.Text = CStr(drwRowBind("NM"))

        ' When copying is enabled, a From choice also fills the To code and name.
        If gudt項目Data(C_分類).mintCopyFlag = 1 Then
            txt分類To.Text = txt分類From.Text
            lbl分類NmTo.Text = lbl分類NmFrom.Text
        End If
    End Sub


#End Region

End Class
