' Handles the From/To range inputs for the クラス, メーカー, レジ, レポート and 仕入先 items on the mFrmMT1502
' form, and binds every item's combo boxes to the global DataTables. Each text box is checked when
' it loses focus: an empty box is refilled from the item's initial value in gudt項目Data, a code
' name is looked up into the matching label, and a To value smaller than its From shows message
' E999 on the function panel. Each combo selection writes the row's CD and NM into the text box
' and label behind it. The handlers share state through form fields. mblnERR_On and mblnChk_Cancel
' carry an error from one LostFocus to the next, and mblnFromTo is set by a From KeyDown and read
' by that field's LostFocus.
Option Strict Off
Option Explicit On

Imports cntFkeyPanel86.CntFP
Imports cntFkeyPanel86.CntCommon

Partial Public Class mFrmMT1502
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Validates the クラス end code when focus leaves it. It fills an empty box, refreshes the name
    ''' label and checks that From does not exceed To. The result goes into mblnChk_Cancel, which
    ''' the next LostFocus handler reads.
    ''' </summary>
    Private Sub txtクラスTo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtクラスTo.LostFocus
        Dim objCommDB As clsCommDB.mclsCommDB

        mblnERR_On = False                  '処理にてエラーが発生したか？チェック用変数(ON:ｴﾗｰ)
        mconCONTROL = ActiveControl

        ' Skips every check when the previous handler left mblnChk_Cancel set, or when the control
        ' reports NnsErrValue. Either way the flag is recomputed at the end of this handler.
        If mblnChk_Cancel Or txtクラスTo.NnsErrValue Then       '取消の時
        Else
            If txtクラスTo.Text = Nothing Then
                ' An empty end code is replaced with the configured initial To value, and the
                ' field is marked as an error. The range check below can still clear that mark.
                txtクラスTo.Text = CStr(gudt項目Data(C_クラス).mlngInitTo)
                lblクラスNmTo.Text = fncclass_Nm_Get((txtクラスTo.Text))
                mblnERR_On = True
            Else
                lblクラスNmTo.Text = fncclass_Nm_Get((txtクラスTo.Text))
            End If

            '開始＞終了の時
            If CInt((txtクラスFrom.Text)) > CInt((txtクラスTo.Text)) Then
                objCommDB = gobjCommDB
                ' The message text is loaded only when FncGET_MSG returns True. Otherwise
                ' mcntFPstrMsg keeps whatever it last held, and that text is shown.
                If objCommDB.FncGET_MSG(16, 16) = True Then mcntFPstrMsg = objCommDB.mstrMsg_1
                ' For example, From 5 and To 3 fails here and focus returns to the end box. From 3
                ' and To 3 passes, because only a strictly greater From fails.
                cntsubFP_Disp(ECodeType.E999) : txtクラスTo.Focus() : mblnERR_On = True
                objCommDB = Nothing
            Else
                mcntFPstrMsg = ""
                ' Clears the panel message and sets mblnERR_On back to False. This also overrides
                ' the True set when an empty box was refilled, so a refilled box that passes the
                ' range check leaves no error.
                cntsubFP_Disp(ECodeType.E999) : mblnERR_On = False
            End If
        End If

        ' Hands the outcome to the next LostFocus handler. On error, that handler skips its own
        ' checks, as the original comment says about subtotal and total processing.
        mblnChk_Cancel = False : If mblnERR_On = True Then mblnChk_Cancel = True     'この処理でのｴﾗｰ発生の時、小計、合計処理を行わない
        If txtクラスTo.NnsErrValue Then mblnChk_Cancel = True       'この処理でのｴﾗｰ発生の時、小計、合計処理を行わない
    End Sub

    ''************************************************************************************
    ''     機能：クラス開始KeyDownイベント
    ''   戻り値：
    ''   引数　：KeyEventArgs
    ''
    ''   機能説明
    ''       
    ''   備考
    ''
    ''************************************************************************************
    Private Sub txtクラスFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtクラスFrom.KeyDown

        ' When the item allows copying, Enter on a non-empty, non-"0" start code sets mblnFromTo.
        ' A From LostFocus handler reads that flag to copy the start into the end. This handler
        ' reacts only to Enter, while the メーカー and 仕入先 versions also react to Home.
        If gudt項目Data(C_クラス).mintCopyFlag = 1 Then           'コピーが有り

            If e.KeyCode = Keys.Enter Then      'ENTERキーが押された場合

                If txtクラスFrom.Text = Nothing Then Exit Sub       '処理なし
                If txtクラスFrom.Text = "0" Then Exit Sub       '処理なし

                mblnFromTo = True       'クラス終了へコピー

            End If

        End If

    End Sub

    ''************************************************************************************
    ''     機能：クラス項目名クリックイベント
    ''   戻り値：
    ''   引数　：MouseEventArgs
    ''
    ''   機能説明
    ''       開始クラスへコンボボックスの表示
    ''   備考
    ''
    ''************************************************************************************
    Private Sub lblクラス_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblクラス.MouseClick

        '範囲新規（ｿｰｽのコピー）
        If gudt項目Data(C_クラス).mintToTxtFlag = 1 Then
            'クラス終了がテキストボックスの場合処理なし
        Else
            ' The click is handled only when the クラス end control is not a text box, meaning
            ' mintToTxtFlag is not 1.
            subタグ処理()
        End If
    End Sub



    ''************************************************************************************
    ''     機能：クラス開始用コンボボックスDropDownイベント
    ''   戻り値：
    ''   引数　：
    ''
    ''   機能説明
    ''      背面のテキストボックス、ラベルの位置にコンボボックスを表示する
    ''   備考
    ''
    ''************************************************************************************
    Private Sub cboクラスFrom_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboクラスFrom.DropDown
        ' While the list is open, the combo is moved to the item's X position plus C_Left_A and
        ' widened to C_ComboBoxWidth. At most 10 rows are shown at once.
        cboクラスFrom.SetBounds(gudt項目Data(C_クラス).mintPosX + C_Left_A, gudt項目Data(C_クラス).mintPosY, C_ComboBoxWidth, C_ComboBoxHeight)
        cboクラスFrom.MaxDropDownItems = 10
    End Sub

    '''************************************************************************************
    '''     機能：クラス開始用コンボボックスドロップダウンクローズイベント()
    '''   戻り値：
    '''   引数　：System.EventArgs eの説明
    '''
    '''   機能説明

    '''   備考
    '''
    '''************************************************************************************
    Private Sub cboクラスFrom_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboクラスFrom.DropDownClosed
        ' Puts the combo back at offset C_Left_B with its original width. This undoes the resize
        ' done in DropDown.
        cboクラスFrom.SetBounds(gudt項目Data(C_クラス).mintPosX + C_Left_B, gudt項目Data(C_クラス).mintPosY, C_ComboBoxWidth_Org, C_ComboBoxHeight)
        cboクラスFrom.Refresh()
        ' Moves focus on to the end code after a start code has been picked.
        txtクラスTo.Focus()
    End Sub

    ''************************************************************************************
    ''     機能：クラス終了用コンボボックスDropDownイベント
    ''   戻り値：
    ''   引数　：
    ''
    ''   機能説明
    ''      背面のテキストボックス、ラベルの位置にコンボボックスを表示する
    ''   備考
    ''
    ''************************************************************************************
    Private Sub cboクラスTo_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboクラスTo.DropDown
        ' Same widening as the start combo, but for the end combo at offset C_Left_D.
        cboクラスTo.SetBounds(gudt項目Data(C_クラス).mintPosX + C_Left_D, gudt項目Data(C_クラス).mintPosY, C_ComboBoxWidth, C_ComboBoxHeight)
        cboクラスTo.MaxDropDownItems = 10
    End Sub

    Private Sub cboクラスTo_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboクラスTo.DropDownClosed
        ' Restores the end combo at offset C_Left_E with its original width.
        cboクラスTo.SetBounds(gudt項目Data(C_クラス).mintPosX + C_Left_E, gudt項目Data(C_クラス).mintPosY, C_ComboBoxWidth_Org, C_ComboBoxHeight)
        cboクラスTo.Refresh()
        txtクラスTo.Focus()

        ' Focus is first put on the end text box, so this call moves it forward to the next tab
        ' stop after that box, wrapping at the end of the form.
        Me.SelectNextControl(ActiveControl, True, True, True, True)
    End Sub

    Private Sub cboクラスFrom_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboクラスFrom.SelectionChangeCommitted
        Dim drvwTemp As DataRow
        ' Reads the row by the combo's SelectedIndex straight from gdtbClass. This works because
        ' the combo is bound directly to that table, so list positions match row positions.
        drvwTemp = gdtbClass.Rows(cboクラスFrom.SelectedIndex)
        ' "###0" prints the integer code with no padding: a CD of 7 becomes "7", and 1234 stays
        ' "1234".
        txtクラスFrom.Text = Format(CInt(drvwTemp("CD")), "###0")
        lblクラスNmFrom.Text = CStr(drvwTemp("NM"))
        ' With copying enabled, picking a start code also sets the end code and name to the same
        ' value. This gives a single-value range in one step.
        If gudt項目Data(C_クラス).mintCopyFlag = 1 Then
            txtクラスTo.Text = txtクラスFrom.Text
            lblクラスNmTo.Text = lblクラスNmFrom.Text
        End If
    End Sub

    Private Sub cboクラスTo_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboクラスTo.SelectionChangeCommitted
        Dim drvwTemp As DataRow
        ' Uses the same position-to-row mapping as the start combo, but it never copies back to
        ' the start field.
        drvwTemp = gdtbClass.Rows(cboクラスTo.SelectedIndex)
        txtクラスTo.Text = Format(CInt(drvwTemp("CD")), "###0")
        lblクラスNmTo.Text = CStr(drvwTemp("NM"))
    End Sub


    ''************************************************************************************
    ''     機能：コンボボックスデータバインド設定メソッド
    ''   戻り値：
    ''   引数　：
    ''
    ''   機能説明

    ''   備考
    ''
    ''************************************************************************************
    Public Sub subコンボボックスデータ設定()
        'コンポボックスへのデータバインド

        If gudt項目Data(C_店舗).mintFlag = pFlag.cFlag_ON Then
            ' Each item's From and To combos are bound only when that item's mintFlag is on, and
            ' both combos share the same DataTable. Because they use one data source on the form's
            ' binding context, the two combos share a CurrencyManager. A change of position in one
            ' can therefore move the other.
            cbo店舗From.DataSource = gdtbTenpo	'ﾃﾞｰﾀｿｰｽの設定 
            cbo店舗From.DisplayMember = "NM"	'表示ﾒﾝﾊﾞの設定 
            cbo店舗To.DataSource = gdtbTenpo	'ﾃﾞｰﾀｿｰｽの設定 
            cbo店舗To.DisplayMember = "NM"	'表示ﾒﾝﾊﾞの設定 
        End If
        If gudt項目Data(C_大分).mintFlag = pFlag.cFlag_ON Then
            cbo大分類From.DataSource = gdtbDbnri	'ﾃﾞｰﾀｿｰｽの設定 
            cbo大分類From.DisplayMember = "NM"	'表示ﾒﾝﾊﾞの設定 
            cbo大分類To.DataSource = gdtbDbnri	'ﾃﾞｰﾀｿｰｽの設定 
            cbo大分類To.DisplayMember = "NM"	'表示ﾒﾝﾊﾞの設定 
        End If
        If gudt項目Data(C_分類).mintFlag = pFlag.cFlag_ON Then
            cbo分類From.DataSource = gdtbBunri	'ﾃﾞｰﾀｿｰｽの設定 
            cbo分類From.DisplayMember = "NM"	'表示ﾒﾝﾊﾞの設定 
            cbo分類To.DataSource = gdtbBunri	'ﾃﾞｰﾀｿｰｽの設定 
            cbo分類To.DisplayMember = "NM"	'表示ﾒﾝﾊﾞの設定 
        End If
        If gudt項目Data(C_部門).mintFlag = pFlag.cFlag_ON Then
            cbo部門From.DataSource = gdtbBumon	'ﾃﾞｰﾀｿｰｽの設定 
            cbo部門From.DisplayMember = "NM"	'表示ﾒﾝﾊﾞの設定 
            cbo部門To.DataSource = gdtbBumon	'ﾃﾞｰﾀｿｰｽの設定 
            cbo部門To.DisplayMember = "NM"	'表示ﾒﾝﾊﾞの設定 
        End If
        If gudt項目Data(C_仕入先).mintFlag = pFlag.cFlag_ON Then
            cbo仕入先from.DataSource = gdtbSiire	'ﾃﾞｰﾀｿｰｽの設定 
            cbo仕入先from.DisplayMember = "NM"	'表示ﾒﾝﾊﾞの設定 
            cbo仕入先To.DataSource = gdtbSiire	'ﾃﾞｰﾀｿｰｽの設定 
            cbo仕入先To.DisplayMember = "NM"	'表示ﾒﾝﾊﾞの設定 
        End If
        If gudt項目Data(C_メーカー).mintFlag = pFlag.cFlag_ON Then
            cboメーカーFrom.DataSource = gdtbMaker
            cboメーカーFrom.DisplayMember = "NM"
            cboメーカーTo.DataSource = gdtbMaker
            cboメーカーTo.DisplayMember = "NM"
        End If

        If gudt項目Data(C_担当者).mintFlag = pFlag.cFlag_ON Then
            cbo担当者From.DataSource = gdtbTanto
            cbo担当者From.DisplayMember = "NM"
            cbo担当者To.DataSource = gdtbTanto
            cbo担当者To.DisplayMember = "NM"
        End If
        If gudt項目Data(C_得意先).mintFlag = pFlag.cFlag_ON Then
            cbo得意先From.DataSource = gdtbKmf	'ﾃﾞｰﾀｿｰｽの設定 
            cbo得意先From.DisplayMember = "NM"	'表示ﾒﾝﾊﾞの設定 
            cbo得意先to.DataSource = gdtbKmf	'ﾃﾞｰﾀｿｰｽの設定 
            cbo得意先to.DisplayMember = "NM"	'表示ﾒﾝﾊﾞの設定 
        End If

        If gudt項目Data(C_クラス).mintFlag = pFlag.cFlag_ON Then
            cboクラスFrom.DataSource = gdtbClass
            cboクラスFrom.DisplayMember = "NM"
            cboクラスTo.DataSource = gdtbClass
            cboクラスTo.DisplayMember = "NM"
        End If

        ' Product combos are bound last, through their own method, under the same flag rule as the
        ' other items.
        subGdtbSyohn_To_cbo商品()

    End Sub

    ''************************************************************************************
    ''     機能：商品コンボボックスデータバインド設定メソッド
    ''   戻り値：
    ''   引数　：
    ''
    ''   機能説明

    ''   
    ''   備考
    ''
    ''************************************************************************************
    Private Sub subGdtbSyohn_To_cbo商品()
        ' Binds both product combos to gdtbSyohn only when the product item is switched on.
        ' Otherwise they are left unbound.
        If gudt項目Data(C_商品).mintFlag = pFlag.cFlag_ON Then
            cbo商品From.DataSource = gdtbSyohn
            cbo商品From.DisplayMember = "NM"
            cbo商品To.DataSource = gdtbSyohn
            cbo商品To.DisplayMember = "NM"
        End If
    End Sub

    ''************************************************************************************
    ''     機能：メモ設定
    ''   戻り値：
    ''   引数　：
    ''
    ''   機能説明
    ''      見出し文字列にメモの内容をくっつける
    ''   備考
    ''
    ''************************************************************************************
    Private Sub subメモ設定(ByVal intTag As Integer)

        ' Maps a From or To tag constant to its item's mstrMemo1 and shows it in lblMemo1. A tag
        ' matching none of the cases leaves lblMemo1 unchanged.
        Select Case intTag

            Case C_店舗F, C_店舗T
                '見出し設定
                lblMemo1.Text = gudt項目Data(C_店舗).mstrMemo1

            Case C_年月F, C_年月T
                '見出し設定
                lblMemo1.Text = gudt項目Data(C_年月).mstrMemo1

            Case C_日付F, C_日付T
                '見出し設定
                lblMemo1.Text = gudt項目Data(C_日付).mstrMemo1

            Case C_大分F, C_大分T
                '見出し設定
                lblMemo1.Text = gudt項目Data(C_大分).mstrMemo1

            Case C_分類F, C_分類T
                '見出し設定
                lblMemo1.Text = gudt項目Data(C_分類).mstrMemo1

            Case C_部門F, C_部門T
                '見出し設定
                lblMemo1.Text = gudt項目Data(C_部門).mstrMemo1

            Case C_仕入先F, C_仕入先T
                '見出し設定
                lblMemo1.Text = gudt項目Data(C_仕入先).mstrMemo1

            Case C_メーカーF, C_メーカーT
                '見出し設定
                lblMemo1.Text = gudt項目Data(C_メーカー).mstrMemo1
            Case C_商品F, C_商品T
                '見出し設定
                lblMemo1.Text = gudt項目Data(C_商品).mstrMemo1

            Case C_得意先F, C_得意先T
                '見出し設定
                lblMemo1.Text = gudt項目Data(C_得意先).mstrMemo1

            Case C_担当者F, C_担当者T
                '見出し設定
                lblMemo1.Text = gudt項目Data(C_担当者).mstrMemo1


        End Select
    End Sub
    ''************************************************************************************
    ''     機能：メーカー名取得メソッド
    ''   戻り値：
    ''   引数　：
    ''
    ''   機能説明
    ''       指定されたメーカーＣＤのメーカー名称を取得する
    ''   備考
    ''
    ''************************************************************************************
    Private Function fncmaker_Nm_Get(ByVal intCd As Integer) As String
        Dim drvwResult As DataRow
        Dim strReturn As String = ""
        Dim dataRkey(0) As Object

        'グローバルで保持しているデータからセレクト
        If gudt項目Data(C_メーカー).mintFlag = pFlag.cFlag_ON Then

            ' Rows.Find needs gdtbMaker to have a primary key on a single column, because the key
            ' array holds exactly one value. If the item is switched off or no row matches, the
            ' function returns "".
            dataRkey(0) = intCd
            drvwResult = gdtbMaker.Rows.Find(dataRkey)
            '取得データがnullであれば処理
            If drvwResult Is Nothing Then Return strReturn
            ' Returns the NM column as text; for example, a found row with NM "ABC" gives "ABC".
            strReturn = drvwResult.Item("NM").ToString

        End If

        Return strReturn

    End Function
    ''************************************************************************************
    ''     機能：メーカーtxtFromテキストボックダブルクリックイベント
    ''   戻り値：
    ''   引数　：
    ''
    ''   機能説明
    ''      ダブルクリックがあったtagによって背面のコンボボックスに表示する内容を変更する。
    ''       ※フォーカスはコンボボックスへ
    ''   備考
    ''
    ''************************************************************************************
    Private Sub txtメーカーFrom_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtメーカーFrom.DoubleClick
        ' Double-clicking either メーカー text box starts the same tag handling as clicking the item
        ' label.
        subタグ処理()
    End Sub

    Private Sub txtメーカーFrom_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtメーカーFrom.LostFocus
        mblnERR_On = False                  '処理にてエラーが発生したか？チェック用変数(ON:ｴﾗｰ)
        mconCONTROL = ActiveControl

        ' Cancel handling works as it does for the other fields: a pending error or NnsErrValue
        ' skips both the refill and the copy.
        If mblnChk_Cancel Or txtメーカーFrom.NnsErrValue Then       '取消の時
        Else
            If txtメーカーFrom.Text = Nothing Then
                ' With Option Strict Off, the text is converted to Integer implicitly when it is
                ' passed to fncmaker_Nm_Get.
                txtメーカーFrom.Text = CStr(gudt項目Data(C_メーカー).mlngInitFrom)
                lblメーカーNmFrom.Text = fncmaker_Nm_Get((txtメーカーFrom.Text))
                mblnERR_On = True
            Else
                lblメーカーNmFrom.Text = fncmaker_Nm_Get((txtメーカーFrom.Text))
            End If

            ' Copies the start code and name into the end fields only when the preceding KeyDown
            ' set mblnFromTo.
            If mblnFromTo Then
                txtメーカーTo.Text = txtメーカーFrom.Text
                lblメーカーNmTo.Text = lblメーカーNmFrom.Text
            End If
        End If

        ' mblnFromTo is cleared even on the cancel path, so a copy request never carries over to a
        ' later focus change.
        mblnFromTo = False

        mblnChk_Cancel = False : If mblnERR_On = True Then mblnChk_Cancel = True     'この処理でのｴﾗｰ発生の時、小計、合計処理を行わない
        If txtメーカーFrom.NnsErrValue Then mblnChk_Cancel = True       'この処理でのｴﾗｰ発生の時、小計、合計処理を行わない
    End Sub
    Private Sub txtメーカーTo_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtメーカーTo.DoubleClick
        subタグ処理()
    End Sub
    ''' <summary>
    ''' Mirrors the クラス end check for メーカー: it refills from mlngInitTo, looks up the name, then
    ''' compares the integer values of From and To.
    ''' </summary>
    Private Sub txtメーカーTo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtメーカーTo.LostFocus
        Dim objCommDB As clsCommDB.mclsCommDB

        mblnERR_On = False                  '処理にてエラーが発生したか？チェック用変数(ON:ｴﾗｰ)
        mconCONTROL = ActiveControl

        If mblnChk_Cancel Or txtメーカーTo.NnsErrValue Then       '取消の時
        Else
            If txtメーカーTo.Text = Nothing Then
                txtメーカーTo.Text = CStr(gudt項目Data(C_メーカー).mlngInitTo)
                lblメーカーNmTo.Text = fncmaker_Nm_Get((txtメーカーTo.Text))
                mblnERR_On = True
            Else
                lblメーカーNmTo.Text = fncmaker_Nm_Get((txtメーカーTo.Text))
            End If

            '開始＞終了の時
            If CInt((txtメーカーFrom.Text)) > CInt((txtメーカーTo.Text)) Then
                ' Loads the range error text under the same rule: mcntFPstrMsg changes only when
                ' FncGET_MSG returns True.
                objCommDB = gobjCommDB
                If objCommDB.FncGET_MSG(16, 16) = True Then mcntFPstrMsg = objCommDB.mstrMsg_1
                cntsubFP_Disp(ECodeType.E999) : txtメーカーTo.Focus() : mblnERR_On = True
                objCommDB = Nothing
            Else
                mcntFPstrMsg = ""
                ' A valid range clears the message and any refill error, as in the other end-code
                ' handlers.
                cntsubFP_Disp(ECodeType.E999) : mblnERR_On = False
            End If
        End If

        mblnChk_Cancel = False : If mblnERR_On = True Then mblnChk_Cancel = True     'この処理でのｴﾗｰ発生の時、小計、合計処理を行わない
        If txtメーカーTo.NnsErrValue Then mblnChk_Cancel = True       'この処理でのｴﾗｰ発生の時、小計、合計処理を行わない
    End Sub

    ''************************************************************************************
    ''     機能：メーカーtxtFromテキストボックスKeyDownイベント
    ''   戻り値：
    ''   引数　：e As KeyEventArgs
    ''
    ''   機能説明
    ''       ＪＡＮコード開始でKeyDown、値があれば終了へコピーする
    ''   備考
    ''
    ''************************************************************************************
    Private Sub txtメーカーFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtメーカーFrom.KeyDown
        ' Enter or Home on a start code other than empty or "0" requests a copy to the end code.
        ' The copy itself happens in txtメーカーFrom_LostFocus.
        If gudt項目Data(C_メーカー).mintCopyFlag = 1 Then
            If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Home Then      'ENTERキーが押された場合
                If txtメーカーFrom.Text = Nothing Then Exit Sub       '処理なし
                If txtメーカーFrom.Text = "0" Then Exit Sub       '処理なし
                mblnFromTo = True       'メーカー終了へコピー
            End If
        End If

    End Sub

    ''************************************************************************************
    ''     機能：メーカーtxtFromテキストボックスMouseClickイベント
    ''   戻り値：
    ''   引数　：e As System.Windows.Forms.MouseEventArgs
    ''
    ''   機能説明
    ''       クリックされたタグにフォーカスを設定する
    ''   備考
    ''
    ''************************************************************************************
    Private Sub lblメーカー_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblメーカー.MouseClick
        'メーカー終了がテキストボックス以外の時
        If gudt項目Data(C_メーカー).mintToTxtFlag <> 1 Then
            ' Tag handling runs only when the メーカー end control is not a text box.
            subタグ処理()
        End If
    End Sub
    ''************************************************************************************
    ''     機能：メーカー開始用コンボボックスDropDownイベント
    ''   戻り値：
    ''   引数　：
    ''
    ''   機能説明
    ''      背面のテキストボックス、ラベルの位置にコンボボックスを表示する
    ''   備考
    ''
    ''************************************************************************************
    Private Sub cboメーカーFrom_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboメーカーFrom.DropDown
        ' Widens the start combo at offset C_Left_A while its list is open.
        cboメーカーFrom.SetBounds(gudt項目Data(C_メーカー).mintPosX + C_Left_A, gudt項目Data(C_メーカー).mintPosY, C_ComboBoxWidth, C_ComboBoxHeight)
        cboメーカーFrom.MaxDropDownItems = 10
    End Sub

    Private Sub cboメーカーFrom_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboメーカーFrom.DropDownClosed
        ' Restores the narrow start combo at offset C_Left_B, then sends focus to the end text
        ' box.
        cboメーカーFrom.SetBounds(gudt項目Data(C_メーカー).mintPosX + C_Left_B, gudt項目Data(C_メーカー).mintPosY, C_ComboBoxWidth_Org, C_ComboBoxHeight)
        cboメーカーFrom.Refresh()
        txtメーカーTo.Focus()

    End Sub

    ''************************************************************************************
    ''     機能：メーカー終了用コンボボックスDropDownイベント
    ''   戻り値：
    ''   引数　：
    ''
    ''   機能説明
    ''      背面のテキストボックス、ラベルの位置にコンボボックスを表示する
    ''   備考
    ''
    ''************************************************************************************
    Private Sub cboメーカーTo_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboメーカーTo.DropDown
        cboメーカーTo.SetBounds(gudt項目Data(C_メーカー).mintPosX + C_Left_D, gudt項目Data(C_メーカー).mintPosY, C_ComboBoxWidth, C_ComboBoxHeight)
        cboメーカーTo.MaxDropDownItems = 10

    End Sub


    Private Sub cboメーカーTo_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboメーカーTo.DropDownClosed
        ' Restores the end combo at offset C_Left_E with its original width.
        cboメーカーTo.SetBounds(gudt項目Data(C_メーカー).mintPosX + C_Left_E, gudt項目Data(C_メーカー).mintPosY, C_ComboBoxWidth_Org, C_ComboBoxHeight)
        cboメーカーTo.Refresh()
        txtメーカーTo.Focus()
        ' Moves focus past the end text box to the next tab stop, as the クラス end combo does.
        Me.SelectNextControl(ActiveControl, True, True, True, True)

    End Sub

    Private Sub cboメーカーFrom_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboメーカーFrom.SelectionChangeCommitted
        Dim drvwTemp As DataRow
        ' Takes the row at the selected position in gdtbMaker, which relies on the combo being
        ' bound directly to that table.
        drvwTemp = gdtbMaker.Rows(cboメーカーFrom.SelectedIndex)
        ' "########0" prints the code as a plain integer: 12 becomes "12", and 0 becomes "0"
        ' because the last digit is required.
        txtメーカーFrom.Text = Format(CInt(drvwTemp("CD")), "########0")
        lblメーカーNmFrom.Text = CStr(drvwTemp("NM"))
        ' With copying enabled, the picked maker is written into the end fields at the same time.
        If gudt項目Data(C_メーカー).mintCopyFlag = 1 Then
            txtメーカーTo.Text = txtメーカーFrom.Text
            lblメーカーNmTo.Text = lblメーカーNmFrom.Text
        End If

    End Sub

    Private Sub cboメーカーTo_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboメーカーTo.SelectionChangeCommitted
        Dim drvwTemp As DataRow
        drvwTemp = gdtbMaker.Rows(cboメーカーTo.SelectedIndex)
        ' Sets only the end fields, then returns focus to the end text box.
        txtメーカーTo.Text = Format(CInt(drvwTemp("CD")), "########0")
        lblメーカーNmTo.Text = CStr(drvwTemp("NM"))
        txtメーカーTo.Focus()


    End Sub


    Private Sub txtレジFrom_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtレジFrom.LostFocus
        mblnERR_On = False                  '処理にてエラーが発生したか？チェック用変数(ON:ｴﾗｰ)
        mconCONTROL = ActiveControl
        If mblnChk_Cancel Or txtレジFrom.NnsErrValue Then       '取消の時
        Else
            ' An empty register start is refilled with mlngInitFrom and marked as an error. No
            ' name lookup is made for レジ.
            If txtレジFrom.Text = Nothing Then
                txtレジFrom.Text = CStr(gudt項目Data(C_レジ).mlngInitFrom)
                mblnERR_On = True
            End If
            ' The copy here needs no KeyDown request. Any non-zero start is copied to the end when
            ' the item allows it. For example, "3" is copied, while "0" leaves the end unchanged.
            If CInt(txtレジFrom.Text) <> 0 Then
                If gudt項目Data(C_レジ).mintCopyFlag = 1 Then
                    txtレジTo.Text = txtレジFrom.Text
                End If
            End If

            ' Unlike the メーカー handler, mblnFromTo is cleared only when the checks actually ran.
            mblnFromTo = False
        End If
        mblnChk_Cancel = False : If mblnERR_On = True Then mblnChk_Cancel = True     'この処理でのｴﾗｰ発生の時、小計、合計処理を行わない
        If txtレジFrom.NnsErrValue Then mblnChk_Cancel = True       'この処理でのｴﾗｰ発生の時、小計、合計処理を行わない

    End Sub
    Private Sub txtレジTo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtレジTo.LostFocus
        Dim objCommDB As clsCommDB.mclsCommDB

        mblnERR_On = False                  '処理にてエラーが発生したか？チェック用変数(ON:ｴﾗｰ)
        mconCONTROL = ActiveControl

        If mblnChk_Cancel Or txtレジTo.NnsErrValue Then       '取消の時
        Else
            If txtレジTo.Text = Nothing Then
                ' Refills an empty register end from mlngInitTo. The range check that follows can
                ' clear the error mark.
                txtレジTo.Text = CStr(gudt項目Data(C_レジ).mlngInitTo)
                mblnERR_On = True
            End If
            '開始＞終了の時
            If CInt((txtレジFrom.Text)) > CInt((txtレジTo.Text)) Then
                ' From greater than To loads the range message, shows E999 and keeps focus on the
                ' end box.
                objCommDB = gobjCommDB
                If objCommDB.FncGET_MSG(16, 16) = True Then mcntFPstrMsg = objCommDB.mstrMsg_1
                cntsubFP_Disp(ECodeType.E999) : txtレジTo.Focus() : mblnERR_On = True
                objCommDB = Nothing
            Else
                mcntFPstrMsg = ""
                ' An in-order range clears the message and the error flag.
                cntsubFP_Disp(ECodeType.E999) : mblnERR_On = False
            End If
        End If
        mblnChk_Cancel = False : If mblnERR_On = True Then mblnChk_Cancel = True     'この処理でのｴﾗｰ発生の時、小計、合計処理を行わない
        If txtレジTo.NnsErrValue Then mblnChk_Cancel = True       'この処理でのｴﾗｰ発生の時、小計、合計処理を行わない
    End Sub

    Private Sub txtレポートFrom_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtレポートFrom.LostFocus
        mblnERR_On = False                  '処理にてエラーが発生したか？チェック用変数(ON:ｴﾗｰ)
        mconCONTROL = ActiveControl
        If mblnChk_Cancel Or txtレポートFrom.NnsErrValue Then       '取消の時
        Else
            If txtレポートFrom.Text = Nothing Then
                txtレポートFrom.Text = CStr(gudt項目Data(C_レポート).mlngInitFrom)
                mblnERR_On = True
            End If
            ' The comparison is on the text, so only the exact string "0" skips the copy. A start
            ' of "00" would still be copied.
            If txtレポートFrom.Text = "0" Then
            Else
                If gudt項目Data(C_レポート).mintCopyFlag = 1 Then
                    txtレポートTo.Text = txtレポートFrom.Text
                End If
            End If
            ' As in the レジ handler, the copy request is cleared only on the path where the checks
            ' ran.
            mblnFromTo = False
        End If
        mblnChk_Cancel = False : If mblnERR_On = True Then mblnChk_Cancel = True     'この処理でのｴﾗｰ発生の時、小計、合計処理を行わない
        If txtレポートFrom.NnsErrValue Then mblnChk_Cancel = True       'この処理でのｴﾗｰ発生の時、小計、合計処理を行わない
    End Sub
    Private Sub txtレポートTo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtレポートTo.LostFocus
        Dim objCommDB As clsCommDB.mclsCommDB

        mblnERR_On = False                  '処理にてエラーが発生したか？チェック用変数(ON:ｴﾗｰ)
        mconCONTROL = ActiveControl

        If mblnChk_Cancel Or txtレポートTo.NnsErrValue Then       '取消の時
        Else
            If txtレポートTo.Text = Nothing Then
                txtレポートTo.Text = CStr(gudt項目Data(C_レポート).mlngInitTo)
                mblnERR_On = True
            End If
            '開始＞終了の時
            If CInt((txtレポートFrom.Text)) > CInt((txtレポートTo.Text)) Then
                ' The レポート end check compares the integer values, so "10" against "9" is treated
                ' as 10 greater than 9, and the range fails.
                objCommDB = gobjCommDB
                If objCommDB.FncGET_MSG(16, 16) = True Then mcntFPstrMsg = objCommDB.mstrMsg_1
                cntsubFP_Disp(ECodeType.E999) : txtレポートTo.Focus() : mblnERR_On = True
                objCommDB = Nothing
            Else
                mcntFPstrMsg = ""
                ' A valid report range clears the message and the error flag.
                cntsubFP_Disp(ECodeType.E999) : mblnERR_On = False
            End If
        End If
        mblnChk_Cancel = False : If mblnERR_On = True Then mblnChk_Cancel = True     'この処理でのｴﾗｰ発生の時、小計、合計処理を行わない
        If txtレポートTo.NnsErrValue Then mblnChk_Cancel = True       'この処理でのｴﾗｰ発生の時、小計、合計処理を行わない
    End Sub
    ''************************************************************************************
    ''     機能：仕入先名取得メソッド(仕入先（範囲新規追加）)
    ''   戻り値：
    ''   引数　：
    ''
    ''   機能説明
    ''       指定された仕入先ＣＤの仕入先名称を取得する
    ''   備考
    ''
    ''************************************************************************************
    Private Function fncSiire_Nm_Get(ByVal intCd As Integer) As String
        Dim drvwResult As DataRow
        Dim strReturn As String = ""
        Dim dataRkey(0) As Object

        'グローバルで保持しているデータからセレクト
        If gudt項目Data(C_仕入先).mintFlag = pFlag.cFlag_ON Then

            dataRkey(0) = intCd
            ' Looks up the supplier by code under the same single-column primary key rule as the
            ' maker lookup, returning "" when the item is off.
            drvwResult = gdtbSiire.Rows.Find(dataRkey)
            '取得データがnullであれば処理
            If drvwResult Is Nothing Then Return strReturn
            ' Returns the found supplier's NM as text.
            strReturn = drvwResult.Item("NM").ToString

        End If

        Return strReturn

    End Function
    ''************************************************************************************
    ''     機能：仕入先txtFromテキストボックダブルクリックイベント
    ''   戻り値：
    ''   引数　：
    ''
    ''   機能説明
    ''      ダブルクリックがあったtagによって背面のコンボボックスに表示する内容を変更する。
    ''       ※フォーカスはコンボボックスへ
    ''   備考
    ''
    ''************************************************************************************
    Private Sub txt仕入先From_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt仕入先From.DoubleClick
        ' Double-clicking either 仕入先 text box starts the same tag handling as the label click.
        subタグ処理()
    End Sub

    ''' <summary>
    ''' Works like the メーカー start handler: it refills an empty box from mlngInitFrom, shows the
    ''' supplier name, and copies to the end when mblnFromTo was set.
    ''' </summary>
    Private Sub txt仕入先From_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt仕入先From.LostFocus
        mblnERR_On = False                  '処理にてエラーが発生したか？チェック用変数(ON:ｴﾗｰ)
        mconCONTROL = ActiveControl

        If mblnChk_Cancel Or txt仕入先From.NnsErrValue Then       '取消の時
        Else
            If txt仕入先From.Text = Nothing Then
                txt仕入先From.Text = CStr(gudt項目Data(C_仕入先).mlngInitFrom)
                lbl仕入先NmFrom.Text = fncSiire_Nm_Get((txt仕入先From.Text))
                mblnERR_On = True
            Else
                lbl仕入先NmFrom.Text = fncSiire_Nm_Get((txt仕入先From.Text))
            End If

            ' The copy fires only after a KeyDown with copying enabled and a start other than
            ' empty or "0".
            If mblnFromTo Then
                txt仕入先To.Text = txt仕入先From.Text
                lbl仕入先NmTo.Text = lbl仕入先NmFrom.Text
            End If
        End If

        ' Always clears the copy request, including on the cancel path.
        mblnFromTo = False

        mblnChk_Cancel = False : If mblnERR_On = True Then mblnChk_Cancel = True     'この処理でのｴﾗｰ発生の時、小計、合計処理を行わない
        If txt仕入先From.NnsErrValue Then mblnChk_Cancel = True       'この処理でのｴﾗｰ発生の時、小計、合計処理を行わない
    End Sub
    Private Sub txt仕入先To_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt仕入先To.DoubleClick
        subタグ処理()
    End Sub
    ''' <summary>
    ''' Works like the メーカー end handler: it refills an empty box, shows the name, then checks that
    ''' From is not greater than To.
    ''' </summary>
    Private Sub txt仕入先To_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt仕入先To.LostFocus
        Dim objCommDB As clsCommDB.mclsCommDB

        mblnERR_On = False                  '処理にてエラーが発生したか？チェック用変数(ON:ｴﾗｰ)
        mconCONTROL = ActiveControl

        If mblnChk_Cancel Or txt仕入先To.NnsErrValue Then       '取消の時
        Else
            If txt仕入先To.Text = Nothing Then
                txt仕入先To.Text = CStr(gudt項目Data(C_仕入先).mlngInitTo)
                lbl仕入先NmTo.Text = fncSiire_Nm_Get((txt仕入先To.Text))
                mblnERR_On = True
            Else
                lbl仕入先NmTo.Text = fncSiire_Nm_Get((txt仕入先To.Text))
            End If

            '開始＞終了の時
            If CInt((txt仕入先From.Text)) > CInt((txt仕入先To.Text)) Then
                ' The range message is fetched and shown only when FncGET_MSG succeeds, and focus
                ' stays on the end box.
                objCommDB = gobjCommDB
                If objCommDB.FncGET_MSG(16, 16) = True Then mcntFPstrMsg = objCommDB.mstrMsg_1
                cntsubFP_Disp(ECodeType.E999) : txt仕入先To.Focus() : mblnERR_On = True
                objCommDB = Nothing
            Else
                mcntFPstrMsg = ""
                ' An in-order supplier range clears the message and the error, including an error
                ' from a refill.
                cntsubFP_Disp(ECodeType.E999) : mblnERR_On = False
            End If
        End If

        mblnChk_Cancel = False : If mblnERR_On = True Then mblnChk_Cancel = True     'この処理でのｴﾗｰ発生の時、小計、合計処理を行わない
        If txt仕入先To.NnsErrValue Then mblnChk_Cancel = True       'この処理でのｴﾗｰ発生の時、小計、合計処理を行わない
    End Sub

    ''************************************************************************************
    ''     機能：仕入先txtFromテキストボックスKeyDownイベント
    ''   戻り値：
    ''   引数　：e As KeyEventArgs
    ''
    ''   機能説明
    ''       ＪＡＮコード開始でKeyDown、値があれば終了へコピーする
    ''   備考
    ''
    ''************************************************************************************
    Private Sub txt仕入先From_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt仕入先From.KeyDown
        ' Enter or Home on a non-empty, non-"0" start sets mblnFromTo so that txt仕入先From_LostFocus
        ' copies the start into the end.
        If gudt項目Data(C_仕入先).mintCopyFlag = 1 Then
            If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Home Then      'ENTERキーが押された場合
                If txt仕入先From.Text = Nothing Then Exit Sub       '処理なし
                If txt仕入先From.Text = "0" Then Exit Sub       '処理なし
                mblnFromTo = True       '仕入先終了へコピー
            End If
        End If

    End Sub

    ''************************************************************************************
    ''     機能：仕入先txtFromテキストボックスMouseClickイベント
    ''   戻り値：
    ''   引数　：e As System.Windows.Forms.MouseEventArgs
    ''
    ''   機能説明
    ''       クリックされたタグにフォーカスを設定する
    ''   備考
    ''
    ''************************************************************************************
    Private Sub lbl仕入先_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl仕入先.MouseClick
        '仕入先終了がテキストボックス以外の時
        If gudt項目Data(C_仕入先).mintToTxtFlag <> 1 Then
            ' Tag handling runs only when the 仕入先 end control is not a text box.
            subタグ処理()
        End If
    End Sub

End Class
