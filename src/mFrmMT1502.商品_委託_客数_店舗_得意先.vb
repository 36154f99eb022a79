' Handles range entry for product, consignment, store and customer codes on the form, plus a
' customer-count aggregation. Each From/To pair follows the same path. Leaving an empty box fills
' in the configured initial value, and a keyed Rows.Find on a cached DataTable supplies the name
' label. Each To box also checks From ≤ To and shows a message through CntFP. The flags
' mblnChk_Cancel, mblnERR_On and mblnFromTo are shared across all handlers, so changing one
' handler changes how the next LostFocus behaves. sub客数取得_Main runs the aggregation dialog four
' times and adds its rows into gdtbKyaku by period column.
Option Strict Off
Option Explicit On

Imports System.Data.OracleClient
Imports clsCommDB.mclsCommDB
Imports ActiveReports
Imports ActiveReports.Export.Pdf

Partial Public Class mFrmMT1502
    Inherits System.Windows.Forms.Form

#Region " フィールドの定義 "

#End Region

    ''' <summary>
    ''' The combo's SelectedIndex is used directly as a row index into gdtbBunri, so the combo items
    ''' must be in the same order as the table rows. The "###0" format drops leading zeros, so a CD
    ''' of 7 becomes "7". Focus then returns to the text box.
    ''' </summary>
    Private Sub cbo分類To_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo分類To.SelectionChangeCommitted
        Dim drBunri As DataRow = gdtbBunri.Rows(cbo分類To.SelectedIndex)
        txt分類To.Text = Format(CInt(drBunri.Item("CD")), "###0")
        lbl分類NmTo.Text = CStr(drBunri.Item("NM"))
        txt分類To.Focus()
    End Sub

#Region "商品名取得"
    ''' <summary>
    ''' Returns "" when the product item flag is not ON or no row matches. Rows.Find with a
    ''' one-element key array only works while gdtbSyohn has a single-column primary key.
    ''' </summary>
    Private Function fncSyohn_Nm_Get(ByVal intCd As Long) As String
        Dim strNm As String = ""
        If gudt項目Data(gudtKmTo.商品).mintFlag = pFlag.cFlag_ON Then
            Dim objParam(0) As Object
            objParam(0) = intCd
            Dim drSelect As DataRow = gdtbSyohn.Rows.Find(objParam)

            If Not drSelect Is Nothing Then
                strNm = drSelect("NM").ToString
            End If
        End If

        Return strNm
    End Function
#End Region

    Private Sub txt商品From_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt商品From.DoubleClick
        subタグ処理()
    End Sub

    ''' <summary>
    ''' A skipped run (cancel flag set or the control reports an input error) changes no text. The
    ''' reset of mblnChk_Cancel further down means a cancel suppresses only one following LostFocus,
    ''' unless this control's own error flag sets it again.
    ''' </summary>
    Private Sub txt商品From_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt商品From.LostFocus
        mblnERR_On = False
        mconCONTROL = Me.ActiveControl
        If mblnChk_Cancel = True Or txt商品From.NnsErrValue = True Then
            '未処理
        Else
            ' An empty box gets the configured initial From value and counts as an error. That
            ' sets mblnChk_Cancel, so the next field's LostFocus skips its checks once.
            If txt商品From.Text = Nothing Then
                txt商品From.Text = CStr(gudt項目Data(gudtKmFr.商品).mlngInitFrom)
                lbl商品NmFrom.Text = fncSyohn_Nm_Get(CLng(txt商品From.Text))
                mblnERR_On = True
            Else
                lbl商品NmFrom.Text = fncSyohn_Nm_Get(CLng(txt商品From.Text))
            End If

            ' mblnFromTo is set only by the Enter-key handler. The copy to the To pair therefore
            ' happens only on the LostFocus right after Enter, and the flag is cleared afterwards.
            If mblnFromTo Then
                txt商品To.Text = txt商品From.Text
                lbl商品NmTo.Text = lbl商品NmFrom.Text
            End If
            mblnFromTo = False
        End If
        mblnChk_Cancel = False
        If mblnERR_On = True Then
            mblnChk_Cancel = True
        End If
        If txt商品From.NnsErrValue = True Then
            mblnChk_Cancel = True
        End If
    End Sub

    Private Sub txt商品To_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt商品To.DoubleClick
        subタグ処理()
    End Sub

    ''' <summary>
    ''' The product To handler fills its default the same way as the From handler, then compares the
    ''' two codes as Long values. It reads txt商品From.Text with CLng, so it relies on the From box
    ''' already holding a number.
    ''' </summary>
    Private Sub txt商品To_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt商品To.LostFocus
        mblnERR_On = False
        mconCONTROL = Me.ActiveControl
        If mblnChk_Cancel = True Or txt商品To.NnsErrValue = True Then
            '未処理
        Else
            If txt商品To.Text = Nothing Then
                txt商品To.Text = CStr(gudt項目Data(gudtKmTo.商品).mlngInitTo)
                lbl商品NmTo.Text = fncSyohn_Nm_Get(CLng(txt商品To.Text))
                mblnERR_On = True
            Else
                lbl商品NmTo.Text = fncSyohn_Nm_Get(CLng(txt商品To.Text))
            End If
            ' For example, From 500 and To 100 fails. Message 16/16 is loaded into CntFP and shown
            ' with cntsubFP_Disp(5), focus goes back to the To box, and the error flag blocks the
            ' next handler's checks. When the range is valid, the message area is cleared instead.
            If CLng(txt商品From.Text) > CLng(txt商品To.Text) Then
                With gobjCommDB
                    If .FncGET_MSG(16, 16) = True Then CntFP.mcntFPstrMsg = .mstrMsg_1
                    Call CntFP.cntsubFP_Disp(5)
                    txt商品To.Focus()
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
        If txt商品To.NnsErrValue = True Then
            mblnChk_Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Only when the From item's copy flag is 1 and the text is neither empty nor "0" does Enter
    ''' arm mblnFromTo. The actual copy is done in the LostFocus that follows.
    ''' </summary>
    Private Sub txt商品From_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt商品From.KeyDown
        If gudt項目Data(gudtKmFr.商品).mintCopyFlag = 1 Then
            If e.KeyCode = Keys.Enter Then
                If txt商品From.Text = Nothing Then
                    '未処理
                ElseIf txt商品From.Text = "0" Then
                    '未処理
                Else
                    mblnFromTo = True
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Clicking the label opens subタグ処理 unless the To item's mintToTxtFlag is 1.
    ''' </summary>
    Private Sub lbl商品_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl商品.MouseClick
        If gudt項目Data(gudtKmTo.商品).mintToTxtFlag = 1 Then
            '未処理
        Else
            subタグ処理()
        End If
    End Sub

    ''' <summary>
    ''' The product list is rebuilt through the two helper calls before the list opens. The combo is
    ''' then widened to C_ComboBoxWidth at the item's X plus C_Left_A. The matching DropDownClosed
    ''' handler puts it back to the original width at C_Left_B.
    ''' </summary>
    Private Sub cbo商品From_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo商品From.DropDown
        subgdtbSyohn_Nm_Get条件()
        subGdtbSyohn_To_cbo商品()
        With cbo商品From
            .SetBounds(gudt項目Data(gudtKmTo.商品).mintPosX + C_Left_A, gudt項目Data(gudtKmTo.商品).mintPosY, C_ComboBoxWidth, C_ComboBoxHeight)
            .MaxDropDownItems = 10
        End With
    End Sub

    ''' <summary>
    ''' After closing, focus moves to the To text box rather than back to the From box.
    ''' </summary>
    Private Sub cbo商品From_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo商品From.DropDownClosed
        With cbo商品From
            .SetBounds(gudt項目Data(gudtKmTo.商品).mintPosX + C_Left_B, gudt項目Data(gudtKmTo.商品).mintPosY, C_ComboBoxWidth_Org, C_ComboBoxHeight)
            .Refresh()
            txt商品To.Focus()
        End With
    End Sub

    Private Sub cbo商品To_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo商品To.DropDown
        subgdtbSyohn_Nm_Get条件()
        subGdtbSyohn_To_cbo商品()
        With cbo商品To
            .SetBounds(gudt項目Data(gudtKmTo.商品).mintPosX + C_Left_D, gudt項目Data(gudtKmTo.商品).mintPosY, C_ComboBoxWidth, C_ComboBoxHeight)
            .MaxDropDownItems = 10
        End With
    End Sub

    ''' <summary>
    ''' Focus is set to txt商品To first, and SelectNextControl then moves on in tab order from there.
    ''' Closing the To list therefore leaves the product range entirely.
    ''' </summary>
    Private Sub cbo商品To_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo商品To.DropDownClosed
        With cbo商品To
            .SetBounds(gudt項目Data(gudtKmTo.商品).mintPosX + C_Left_E, gudt項目Data(gudtKmTo.商品).mintPosY, C_ComboBoxWidth_Org, C_ComboBoxHeight)
            .Refresh()
            txt商品To.Focus()
            Call Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        End With
    End Sub

    ''' <summary>
    ''' Rows are indexed by the combo's SelectedIndex, the same as the 分類 combo. The 17-character
    ''' format writes the code without leading zeros. The copy to To depends on the To item's copy
    ''' flag here, while the Enter path uses the From item's flag.
    ''' </summary>
    Private Sub cbo商品From_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo商品From.SelectionChangeCommitted
        Dim drSyoh As DataRow = gdtbSyohn.Rows(cbo商品From.SelectedIndex)
        txt商品From.Text = Format(CLng(drSyoh.Item("CD")), "################0")
        lbl商品NmFrom.Text = drSyoh.Item("NM")
        If gudt項目Data(gudtKmTo.商品).mintCopyFlag = 1 Then
            txt商品To.Text = txt商品From.Text
            lbl商品NmTo.Text = lbl商品NmFrom.Text
        End If
    End Sub

    ''' <summary>
    ''' Only the To text and label are updated; the From side is left as it is.
    ''' </summary>
    Private Sub cbo商品To_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo商品To.SelectionChangeCommitted
        Dim drSyoh As DataRow = gdtbSyohn.Rows(cbo商品To.SelectedIndex)
        txt商品To.Text = Format(CLng(drSyoh.Item("CD")), "################0")
        lbl商品NmTo.Text = drSyoh.Item("NM")
    End Sub


    ''' <summary>
    ''' The consignment fields have no name lookup. Their copy to To depends only on the From item's
    ''' copy flag, on every non-skipped LostFocus, not on mblnFromTo.
    ''' </summary>
    Private Sub txt委託From_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt委託From.LostFocus
        mblnERR_On = False
        mconCONTROL = Me.ActiveControl
        If mblnChk_Cancel = True Or txt委託From.NnsErrValue = True Then
            '未処理
        Else
            If txt委託From.Text = Nothing Then
                txt委託From.Text = CStr(gudt項目Data(gudtKmFr.委託).mlngInitFrom)
                mblnERR_On = True
            End If
            If gudt項目Data(gudtKmFr.委託).mintCopyFlag = 1 Then
                txt委託To.Text = txt委託From.Text
            End If
            mblnFromTo = False
        End If
        mblnChk_Cancel = False
        If mblnERR_On = True Then
            mblnChk_Cancel = True
        End If
        If txt委託From.NnsErrValue = True Then
            mblnChk_Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' The consignment comparison uses CInt. For example, From "20" and To "5" shows message 16/16
    ''' and returns focus to the To box.
    ''' </summary>
    Private Sub txt委託To_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt委託To.LostFocus
        mblnERR_On = False
        mconCONTROL = Me.ActiveControl
        If mblnChk_Cancel = True Or txt委託To.NnsErrValue = True Then
            '未処理
        Else
            If txt委託To.Text = Nothing Then
                txt委託To.Text = CStr(gudt項目Data(gudtKmTo.委託).mlngInitTo)
                mblnERR_On = True
            End If
            If CInt(txt委託From.Text) > CInt(txt委託To.Text) Then
                With gobjCommDB
                    If .FncGET_MSG(16, 16) = True Then CntFP.mcntFPstrMsg = .mstrMsg_1
                    Call CntFP.cntsubFP_Disp(5)
                    txt委託To.Focus()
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
        If txt委託To.NnsErrValue = True Then
            mblnChk_Cancel = True
        End If
    End Sub

#Region "客数取得 "
    ''' <summary>
    ''' The same mode dialog is run four times, and every pass groups by store as level 0. Pass 1
    ''' adds department, pass 2 adds 分類, pass 3 adds 大分類, and pass 4 uses store alone. The pass
    ''' number is passed as intType so the row mapper knows which grouping columns are in each
    ''' output row.
    ''' </summary>
    Private Sub sub客数取得_Main(ByVal int期間 As Integer)
        With gFrm集計明細
            ' Item 39 and detail 6 are enabled once, before the first pass. Only the grouping is
            ' reset between passes, so later passes reuse these settings.
            Call .sub取得_new()
            Call .sub明細_new()
            .gPara取得(39).blnGetFlag = True
            .gPara明細(6).blnGetFlag = True
            Call .sub基本Group_new()
            Call .subGroup_new()

            .gPara基本(Frm集計明細.pDantai.lngTenpo).intGroup = 0
            .gPara基本(Frm集計明細.pDantai.lngBumon).intGroup = 1

            ' Clearing the output table before each ShowDialog keeps rows from the previous pass
            ' from being counted again. The dialog is modal, so the table is complete by the time
            ' the loop reads it.
            .gudtOutTable_1.Clear()
            Call .ShowDialog()

            Dim i客数Max As Integer = .gudtOutTable_1.Rows.Count
            For i客数 As Integer = 0 To i客数Max - 1
                Call subdtbDataTable_To_dtbKyaku(int期間, 1, .gudtOutTable_1.Rows(i客数))
            Next

            Call .sub基本Group_new()
            Call .subGroup_new()
            .gPara基本(Frm集計明細.pDantai.lngTenpo).intGroup = 0
            .gPara基本(Frm集計明細.mFrm集計明細.抽出条件.分類).intGroup = 1

            .gudtOutTable_1.Clear()
            Call .ShowDialog()

            i客数Max = .gudtOutTable_1.Rows.Count
            For i客数 As Integer = 0 To i客数Max - 1
                Call subdtbDataTable_To_dtbKyaku(int期間, 2, .gudtOutTable_1.Rows(i客数))
            Next

            Call .sub基本Group_new()
            Call .subGroup_new()
            .gPara基本(Frm集計明細.pDantai.lngTenpo).intGroup = 0
            .gPara基本(Frm集計明細.mFrm集計明細.抽出条件.大分類).intGroup = 1

            .gudtOutTable_1.Clear()
            Call .ShowDialog()

            i客数Max = .gudtOutTable_1.Rows.Count
            For i客数 As Integer = 0 To i客数Max - 1
                Call subdtbDataTable_To_dtbKyaku(int期間, 3, .gudtOutTable_1.Rows(i客数))
            Next

            Call .sub基本Group_new()
            Call .subGroup_new()
            .gPara基本(Frm集計明細.pDantai.lngTenpo).intGroup = 0

            .gudtOutTable_1.Clear()
            Call .ShowDialog()

            i客数Max = .gudtOutTable_1.Rows.Count
            For i客数 As Integer = 0 To i客数Max - 1
                Call subdtbDataTable_To_dtbKyaku(int期間, 4, .gudtOutTable_1.Rows(i客数))
            Next
        End With
    End Sub

    ''' <summary>
    ''' Each output row is mapped into gItemData. Levels coarser than the grouping get 0 and finer
    ''' ones get 9999. For example, a pass-2 row with store 3, 分類 15 and a count of 120 gives the
    ''' key (3, 0, 15, 9999) with decKyaku 120.
    ''' </summary>
    Private Sub subdtbDataTable_To_dtbKyaku(ByVal int期間 As Integer, ByVal intType As Integer, ByVal dROW As DataRow)
        Dim objParam(3) As Object
        Select Case intType
            Case 1

                gItemData.intTENPO = CInt(dROW.Item("GTENPO"))
                gItemData.intDbnri = 0
                gItemData.intbunri = 0
                gItemData.intBumon = CInt(dROW.Item("GBUMON"))
                gItemData.decKyaku = CDec(dROW.Item("KYAKU_KSUU"))

            Case 2
                gItemData.intTENPO = CInt(dROW.Item("GTENPO"))
                gItemData.intDbnri = 0
                gItemData.intbunri = CInt(dROW.Item("GBUNRI"))
                gItemData.intBumon = 9999
                gItemData.decKyaku = CDec(dROW.Item("KYAKU_KSUU"))
            Case 3
                gItemData.intTENPO = CInt(dROW.Item("GTENPO"))
                gItemData.intDbnri = CInt(dROW.Item("GDBNRI"))
                gItemData.intbunri = 9999
                gItemData.intBumon = 9999
                gItemData.decKyaku = CDec(dROW.Item("KYAKU_KSUU"))
            Case 4
                gItemData.intTENPO = CInt(dROW.Item("GTENPO"))
                gItemData.intDbnri = 9999
                gItemData.intbunri = 9999
                gItemData.intBumon = 9999
                gItemData.decKyaku = CDec(dROW.Item("KYAKU_KSUU"))
        End Select
        ' The four-value Find needs gdtbKyaku to have a primary key of TENPO, DBNRI, BUNRI and
        ' BUMON in that order. A missing key inserts a new row, and a found key adds to the
        ' existing row.
        If gblnItemTenpo = True Then
            '指定の店舗
            objParam(0) = gItemData.intTENPO
            objParam(1) = gItemData.intDbnri
            objParam(2) = gItemData.intbunri
            objParam(3) = gItemData.intBumon
            Dim drSelect As DataRow = gdtbKyaku.Rows.Find(objParam)

            If drSelect Is Nothing Then
                Call subKyaku_Insert(int期間)
            Else
                Call subKyaku_Update(int期間, drSelect)
            End If
        End If

        ' The all-store pass overwrites intTENPO with 99999 and keeps the other key parts, so
        ' every store sums into one row per key. The per-store block has to run first because it
        ' still needs the real store number. For example, stores 1 and 2 with 100 each produce
        ' rows of 100, 100 and 200 (under 99999).
        If gblnAllTenpo Then
            '全店舗
            gItemData.intTENPO = 99999
            objParam(0) = gItemData.intTENPO
            objParam(1) = gItemData.intDbnri
            objParam(2) = gItemData.intbunri
            objParam(3) = gItemData.intBumon
            Dim drSelect As DataRow = gdtbKyaku.Rows.Find(objParam)

            If drSelect Is Nothing Then
                Call subKyaku_Insert(int期間)
            Else
                Call subKyaku_Update(int期間, drSelect)
            End If
        End If

    End Sub

    ''' <summary>
    ''' All five period columns start at 0 because subKyaku_Update reads the current value with
    ''' CDec, which would fail on DBNull. The period column is incremented before the row is added
    ''' to the table.
    ''' </summary>
    Private Sub subKyaku_Insert(ByVal int期間 As Integer)
        Dim drNew As DataRow = gdtbKyaku.NewRow
        drNew("TENPO") = gItemData.intTENPO
        drNew("DBNRI") = gItemData.intDbnri
        drNew("BUNRI") = gItemData.intbunri
        drNew("BUMON") = gItemData.intBumon
        drNew("D_KYAKU") = 0
        drNew("W_KYAKU") = 0
        drNew("M_KYAKU") = 0
        drNew("K_KYAKU") = 0
        drNew("Y_KYAKU") = 0

        Call subKyaku_Update(int期間, drNew)

        gdtbKyaku.Rows.Add(drNew)
    End Sub

    ''' <summary>
    ''' int期間 1 to 5 selects the D, W, M, K or Y column; any other value leaves the row unchanged.
    ''' The count is added to the existing value, so repeated rows with the same key and period
    ''' accumulate.
    ''' </summary>
    Private Sub subKyaku_Update(ByVal int期間 As Integer, ByVal rowFind As DataRow)

        Select Case int期間
            Case 1
                rowFind("D_KYAKU") = CDec(rowFind("D_KYAKU")) + gItemData.decKyaku
            Case 2
                rowFind("W_KYAKU") = CDec(rowFind("W_KYAKU")) + gItemData.decKyaku
            Case 3
                rowFind("M_KYAKU") = CDec(rowFind("M_KYAKU")) + gItemData.decKyaku
            Case 4
                rowFind("K_KYAKU") = CDec(rowFind("K_KYAKU")) + gItemData.decKyaku
            Case 5
                rowFind("Y_KYAKU") = CDec(rowFind("Y_KYAKU")) + gItemData.decKyaku
        End Select

    End Sub

#End Region

#Region "店舗名取得"
    ''' <summary>
    ''' Works like the product name lookup, but with an Integer key into gdtbTenpo, and only while
    ''' the store item flag is ON.
    ''' </summary>
    Private Function fncTenpo_Nm_Get(ByVal intCd As Integer) As String
        Dim strNm As String = ""
        If gudt項目Data(gudtKmTo.店舗).mintFlag = pFlag.cFlag_ON Then
            Dim objParam(0) As Object
            objParam(0) = intCd
            Dim drSelect As DataRow = gdtbTenpo.Rows.Find(objParam)

            If Not drSelect Is Nothing Then
                strNm = drSelect("NM").ToString
            End If
        End If
        Return strNm
    End Function
#End Region

    Private Sub txt店舗From_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt店舗From.DoubleClick
        subタグ処理()
    End Sub

    ''' <summary>
    ''' Unlike the product and customer handlers, this one clears mblnFromTo outside the skip
    ''' branch. The flag is therefore cleared even when validation is skipped.
    ''' </summary>
    Private Sub txt店舗From_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt店舗From.LostFocus
        mblnERR_On = False
        mconCONTROL = Me.ActiveControl
        If mblnChk_Cancel = True Or txt店舗From.NnsErrValue = True Then
            '未処理
        Else
            If txt店舗From.Text = Nothing Then
                txt店舗From.Text = CStr(gudt項目Data(gudtKmFr.店舗).mlngInitFrom)
                lbl店舗NmFrom.Text = fncTenpo_Nm_Get(CInt(txt店舗From.Text))
                mblnERR_On = True
            Else
                lbl店舗NmFrom.Text = fncTenpo_Nm_Get(CInt(txt店舗From.Text))
            End If
            If mblnFromTo Then
                txt店舗To.Text = txt店舗From.Text
                lbl店舗NmTo.Text = lbl店舗NmFrom.Text
            End If
        End If
        mblnFromTo = False
        mblnChk_Cancel = False
        If mblnERR_On = True Then
            mblnChk_Cancel = True
        End If
        If txt店舗From.NnsErrValue = True Then
            mblnChk_Cancel = True
        End If
    End Sub

    Private Sub txt店舗To_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt店舗To.DoubleClick
        subタグ処理()
    End Sub

    ''' <summary>
    ''' When the empty To box gets its default, focus is also put back on it.
    ''' </summary>
    Private Sub txt店舗To_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt店舗To.LostFocus
        mblnERR_On = False
        mconCONTROL = Me.ActiveControl
        If mblnChk_Cancel = True Or txt店舗To.NnsErrValue = True Then
            '未処理
        Else
            If txt店舗To.Text = Nothing Then
                txt店舗To.Text = CStr(gudt項目Data(gudtKmTo.店舗).mlngInitTo)
                lbl店舗NmTo.Text = fncTenpo_Nm_Get(CInt(txt店舗To.Text))
                txt店舗To.Focus()
                mblnERR_On = True
            Else
                lbl店舗NmTo.Text = fncTenpo_Nm_Get(CInt(txt店舗To.Text))
            End If
            ' The store comparison uses CInt. From 10 and To 3, for example, shows message 16/16
            ' and keeps focus in the To box.
            If CInt(txt店舗From.Text) > CInt(txt店舗To.Text) Then
                With gobjCommDB
                    If .FncGET_MSG(16, 16) = True Then CntFP.mcntFPstrMsg = .mstrMsg_1
                    Call CntFP.cntsubFP_Disp(5)
                    txt店舗To.Focus()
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
        If txt店舗To.NnsErrValue = True Then
            mblnChk_Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Same Enter rule as the product From box: arm the copy only for non-empty text other than
    ''' "0".
    ''' </summary>
    Private Sub txt店舗From_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt店舗From.KeyDown
        If gudt項目Data(gudtKmFr.店舗).mintCopyFlag = 1 Then
            If e.KeyCode = Keys.Enter Then
                If txt店舗From.Text = Nothing Then
                    '未処理
                ElseIf txt店舗From.Text = "0" Then
                    '未処理
                Else
                    mblnFromTo = True
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same rule as the product label: subタグ処理 runs unless the To item's mintToTxtFlag is 1.
    ''' </summary>
    Private Sub lbl店舗_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl店舗.MouseClick
        If gudt項目Data(gudtKmTo.店舗).mintToTxtFlag = 1 Then
            '未処理
        Else
            subタグ処理()
        End If
    End Sub

    ''' <summary>
    ''' The store combos only resize; the list is not rebuilt before it opens.
    ''' </summary>
    Private Sub cbo店舗From_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo店舗From.DropDown
        With cbo店舗From
            .SetBounds(gudt項目Data(gudtKmTo.店舗).mintPosX + C_Left_A, gudt項目Data(gudtKmTo.店舗).mintPosY, C_ComboBoxWidth, C_ComboBoxHeight)
            .MaxDropDownItems = 10
        End With
    End Sub

    Private Sub cbo店舗From_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo店舗From.DropDownClosed
        With cbo店舗From
            .SetBounds(gudt項目Data(gudtKmTo.店舗).mintPosX + C_Left_B, gudt項目Data(gudtKmTo.店舗).mintPosY, C_ComboBoxWidth_Org, C_ComboBoxHeight)
            .Refresh()
            txt店舗To.Focus()
        End With
    End Sub

    Private Sub cbo店舗To_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo店舗To.DropDown
        With cbo店舗To
            .SetBounds(gudt項目Data(gudtKmTo.店舗).mintPosX + C_Left_D, gudt項目Data(gudtKmTo.店舗).mintPosY, C_ComboBoxWidth, C_ComboBoxHeight)
            .MaxDropDownItems = 10
        End With
    End Sub

    ''' <summary>
    ''' As with products, the To box gets focus first and SelectNextControl then moves past it.
    ''' </summary>
    Private Sub cbo店舗To_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo店舗To.DropDownClosed
        With cbo店舗To
            .SetBounds(gudt項目Data(gudtKmTo.店舗).mintPosX + C_Left_E, gudt項目Data(gudtKmTo.店舗).mintPosY, C_ComboBoxWidth_Org, C_ComboBoxHeight)
            .Refresh()
            txt店舗To.Focus()
            Call Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        End With
    End Sub

    ''' <summary>
    ''' The "####0" format writes the store code without leading zeros, and the To side is copied
    ''' only when the To item's copy flag is 1.
    ''' </summary>
    Private Sub cbo店舗From_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo店舗From.SelectionChangeCommitted
        Dim drTenpo As DataRow = gdtbTenpo.Rows(cbo店舗From.SelectedIndex)
        txt店舗From.Text = Format(CInt(drTenpo.Item("CD")), "####0")
        lbl店舗NmFrom.Text = drTenpo.Item("NM")
        If gudt項目Data(gudtKmTo.店舗).mintCopyFlag = 1 Then
            txt店舗To.Text = txt店舗From.Text
            lbl店舗NmTo.Text = lbl店舗NmFrom.Text
        End If
    End Sub

    Private Sub cbo店舗To_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo店舗To.SelectionChangeCommitted
        Dim drTenpo As DataRow = gdtbTenpo.Rows(cbo店舗To.SelectedIndex)
        txt店舗To.Text = Format(CInt(drTenpo.Item("CD")), "####0")
        lbl店舗NmTo.Text = drTenpo.Item("NM")
    End Sub

#Region "仕入先名取得"
    ''' <summary>
    ''' The customer boxes look their names up through this function. It uses the 仕入先 item flag and
    ''' the gdtbKmf table, returning "" when the flag is off or the code is not found.
    ''' </summary>
    Private Function fnckmf_Nm_Get(ByVal intCd As Long) As String
        Dim strNm As String = ""
        If gudt項目Data(gudtKmTo.仕入先).mintFlag = pFlag.cFlag_ON Then
            Dim objParam(0) As Object
            objParam(0) = intCd
            Dim drSelect As DataRow = gdtbKmf.Rows.Find(objParam)

            If Not drSelect Is Nothing Then
                strNm = drSelect("NM").ToString
            End If
        End If

        Return strNm
    End Function
#End Region

    Private Sub txt得意先From_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt得意先From.DoubleClick
        subタグ処理()
    End Sub

    ''' <summary>
    ''' The same sequence as the product From box, but the default comes from the 仕入先 item's initial
    ''' From value and the name from fnckmf_Nm_Get.
    ''' </summary>
    Private Sub txt得意先From_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt得意先From.LostFocus
        mblnERR_On = False
        mconCONTROL = Me.ActiveControl
        If mblnChk_Cancel = True Or txt得意先From.NnsErrValue = True Then
            '未処理
        Else
            If txt得意先From.Text = Nothing Then
                txt得意先From.Text = CStr(gudt項目Data(gudtKmFr.仕入先).mlngInitFrom)
                lbl得意先NmFrom.Text = fnckmf_Nm_Get(CLng(txt得意先From.Text))
                mblnERR_On = True
            Else
                lbl得意先NmFrom.Text = fnckmf_Nm_Get(CLng(txt得意先From.Text))
            End If
            If mblnFromTo Then
                txt得意先To.Text = txt得意先From.Text
                lbl得意先NmTo.Text = lbl得意先NmFrom.Text
            End If
            mblnFromTo = False
        End If
        mblnChk_Cancel = False
        If mblnERR_On = True Then
            mblnChk_Cancel = True
        End If
        If txt得意先From.NnsErrValue = True Then
            mblnChk_Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Double-clicking the customer To box opens subタグ処理, the same as the other code boxes.
    ''' </summary>
    Private Sub txt得意先To_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt得意先To.DoubleClick
        subタグ処理()
    End Sub

End Class
