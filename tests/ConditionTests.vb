''' <summary>条件入力：キーパネル、テキストボックス、範囲行、マスタ検索、中止、期間</summary>
Public Class ConditionTests

#Region "操作"
    ''' <summary>利用者の打鍵：フォーム（KeyPreview）の KeyDown、次に手前のコントロールの KeyDown。</summary>
    Private Sub subPress(ByVal frm As mFrmMT1502, ByVal key As Keys)
        ' The same KeyEventArgs object goes to the form first and then to the focused control, so
        ' a form-level KeyPreview handler that sets Handled keeps the control from also acting on
        ' the key.
        Dim e As New KeyEventArgs(key)
        ' OnKeyDown is protected, so it is reached by reflection rather than called directly.
        subCall(frm, "OnKeyDown", e)
        ' The key is forwarded only when the form left it unhandled and some control has focus;
        ' with no focused control, the form alone sees the key.
        If Not e.Handled AndAlso frm.ActiveControl IsNot Nothing Then subCall(frm.ActiveControl, "OnKeyDown", e)
        ' Pumping messages for 150 ms lets focus moves, validation and any dialog opened by the
        ' key run before the caller asserts.
        subDoEvents(150)
    End Sub

    ''' <summary>文字を一つずつ打つ（ボックスの KeyPress が断った文字は入らない）。</summary>
    Private Sub subType(ByVal box As TextBox, ByVal strText As String)
        ' Each character is offered to the box's KeyPress handler and inserted only if not
        ' refused. For example, "a1b2" into a digits-only box leaves "12".
        For Each ch As Char In strText
            Dim e As New KeyPressEventArgs(ch)
            subCall(box, "OnKeyPress", e)
            ' SelectedText replaces the current selection, which is why the tests call SelectAll
            ' before typing a value that must overwrite the box.
            If Not e.Handled Then box.SelectedText = ch
        Next
    End Sub

    Private Sub subCall(ByVal con As Control, ByVal strMethod As String, ByVal e As EventArgs)
        ' The method is looked up on the runtime type among non-public instance methods. If the
        ' name does not match, GetMethod returns Nothing and the call throws instead of silently
        ' doing nothing.
        con.GetType().GetMethod(strMethod, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(con, {e})
    End Sub

    ''' <summary>ボックスへ入って打ち、Enter で抜ける。</summary>
    Private Sub subEntry(ByVal frm As mFrmMT1502, ByVal strBox As String, ByVal strText As String)
        Dim box As TextBox = fncControl(Of TextBox)(frm, strBox)
        ' Focus plus a short pump lets the box's Enter/GotFocus handling finish, so typed
        ' characters land in a box the form already treats as active.
        box.Focus()
        subDoEvents(100)
        subType(box, strText)
        subPress(frm, Keys.Enter)
    End Sub

    ''' <summary>マスタ検索画面の行 intRow を選んで Enter（intRow &lt; 0 なら Esc）。</summary>
    Private Sub subSearch応答(ByVal frm As mFrmMT1502, ByVal intRow As Integer, ByVal lstTitle As List(Of String))
        ' This only arms a timer-driven responder, so it must be called before the key that opens
        ' the search. Each dialog it answers appends its caption to lstTitle, which lets a test
        ' count how many searches opened.
        subDialog応答(frm, Function(dlg)
                             lstTitle.Add(dlg.Text)
                             Dim dgv As DataGridView = fncControls(dlg).OfType(Of DataGridView).First()
                             ' Only column 0 of row intRow is made current; with a negative row,
                             ' the grid's selection is left as it is.
                             If intRow >= 0 Then dgv.CurrentCell = dgv.Rows(intRow).Cells(0)
                             Dim key As Keys = If(intRow >= 0, Keys.Enter, Keys.Escape)
                             ' ProcessCmdKey is given an empty Message with the key, which drives
                             ' the dialog's own Enter/Escape handling without a real window
                             ' message.
                             dlg.GetType().GetMethod("ProcessCmdKey", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(dlg, {New Message, key})
                             ' Returning True stops the responder, so each call answers exactly
                             ' one dialog.
                             Return True
                         End Function)
    End Sub
#End Region

    <Fact>
    Public Sub キーパネル_キーとクリックとShiftの２行目()
        Dim frm As mFrmMT1502 = fnc画面起動()
        Try
            ' 画面の色：F6～F8 は各自の色
            Dim btnKey() As Button = fncControls(frm.CntFP).OfType(Of Button).ToArray()
            Assert.Equal(gcolB即印字, btnKey(5).BackColor)
            Assert.False(btnKey(8).Enabled)

            ' クリックで F3 中止：初期値に戻る
            fncControl(Of TextBox)(frm, "txt部門From").Text = "4"
            btnKey(2).PerformClick()
            subDoEvents(100)
            Assert.Equal("0", fncControl(Of TextBox)(frm, "txt部門From").Text)

            ' Shift を押している間は２行目：F1 は担当者（検索画面 14）
            subPress(frm, Keys.ShiftKey Or Keys.Shift)
            Assert.Contains(fncControls(frm.CntFP).OfType(Of Button), Function(b) b.Text.Contains("担当者") AndAlso b.Enabled)
            Dim lstTitle As New List(Of String)
            ' Row index 2 is picked. The assertions below show that, in the test master, this row
            ' carries code 3.
            subSearch応答(frm, 2, lstTitle)
            subPress(frm, Keys.F1 Or Keys.Shift)
            subDoEvents(300)
            Assert.Equal({"担当者検索"}, lstTitle)
            Assert.Equal("高橋次郎", frm.CntHP.mcntHP_NAME(9))
            Assert.Equal(3, glngIni担当者)
            ' 離すと１行目に戻る
            subCall(frm, "OnKeyUp", New KeyEventArgs(Keys.ShiftKey))
            Assert.Contains(fncControls(frm.CntFP).OfType(Of Button), Function(b) b.Text.Contains("終了"))
        Finally
            frm.Close()
        End Try
    End Sub

    <Fact>
    Public Sub テキストボックス_文字を断り範囲外と暦にない日を知らせる()
        Dim frm As mFrmMT1502 = fnc画面起動()
        Try
            Dim txt店舗From As NnsTextBox.NnsTextBox = fncControl(Of NnsTextBox.NnsTextBox)(frm, "txt店舗From")
            txt店舗From.Focus()
            subDoEvents(100)
            ' The letters are refused by KeyPress, so only the digits remain.
            subType(txt店舗From, "a1b2")
            Assert.Equal("12", txt店舗From.Text)
            subType(txt店舗From, "3456")
            ' "12" plus "3456" stops at "12345"; the 6 is refused.
            Assert.Equal("12345", txt店舗From.Text)          'NnsMaxByte 5

            ' 貼り付けた範囲外の値：フォームの LostFocus より先に NnsErrValue、名前は引かずボックスへ戻る
            txt店舗From.Text = "123456"
            subPress(frm, Keys.Enter)
            Assert.True(txt店舗From.NnsErrValue)
            Assert.Equal("", fncControl(Of Label)(frm, "lbl店舗NmFrom").Text)
            ' The focus staying on the box, together with the empty name label, shows that
            ' validation rejected the value before any lookup.
            Assert.Same(txt店舗From, frm.ActiveControl)
            ' SelectAll makes the single typed "1" replace the whole invalid value.
            txt店舗From.SelectAll()
            subType(txt店舗From, "1")
            subPress(frm, Keys.Enter)
            Assert.False(txt店舗From.NnsErrValue)

            Dim txt日付From As NnsTextBox.NnsTextBox = fncControl(Of NnsTextBox.NnsTextBox)(frm, "txt日付From")
            txt日付From.Focus()
            subDoEvents(100)
            txt日付From.SelectAll()
            ' The eight digits name a day the month does not have, so NnsErrValue is set. The next
            ' entry differs only in the day, passes, and comes back with slashes inserted.
            subType(txt日付From, "20261131")
            subPress(frm, Keys.Enter)
            Assert.True(txt日付From.NnsErrValue)
            txt日付From.SelectAll()
            subType(txt日付From, "20261130")
            subPress(frm, Keys.Enter)
            Assert.False(txt日付From.NnsErrValue)
            Assert.Equal("2026/11/30", txt日付From.Text)

            ' 日付にならない "/" で Home：暦を開き、ボックスは起動日
            txt日付From.Focus()
            subDoEvents(100)
            txt日付From.SelectAll()
            ' A lone "/" cannot be parsed as a date, so Home takes the calendar path instead of
            ' validating the text.
            subType(txt日付From, "/")
            subPress(frm, Keys.Home)
            ' Format with "0000/00/00" inserts slashes into the eight-digit integer; for example,
            ' 12345678 becomes "1234/56/78".
            Assert.Equal(Format(gintSTART_Date, "0000/00/00"), txt日付From.Text)
        Finally
            frm.Close()
        End Try
    End Sub

    <Fact>
    Public Sub 範囲行_店舗の名前と写しと空欄の初期値と開始終了の逆転()
        Dim frm As mFrmMT1502 = fnc画面起動()
        Try
            subEntry(frm, "txt店舗From", "1")
            Assert.Equal("本店", fncControl(Of Label)(frm, "lbl店舗NmFrom").Text)
            Assert.Equal("1", fncControl(Of TextBox)(frm, "txt店舗To").Text)     'CopyFlag
            Assert.Equal("本店", fncControl(Of Label)(frm, "lbl店舗NmTo").Text)

            ' 期間指定の年月・日付も CopyFlag が 1 なら、正しい値を To へ写す
            fncControl(Of RadioButton)(frm, "rbn2_6").Checked = True
            ' The copy flags are changed on the shared item definitions after Load. Indexes 2 and
            ' 3 are the items whose To boxes are checked just below.
            gudt項目Data(2).mintCopyFlag = 1
            gudt項目Data(3).mintCopyFlag = 1
            subEntry(frm, "txt年月From", "202611")
            ' Six digits come back with a slash after the fourth, both in From and in the copied
            ' To.
            Assert.Equal("2026/11", fncControl(Of TextBox)(frm, "txt年月To").Text)
            subEntry(frm, "txt日付From", "20261110")
            Assert.Equal("2026/11/10", fncControl(Of TextBox)(frm, "txt日付To").Text)

            ' 空欄は定義の初期値
            fncControl(Of TextBox)(frm, "txt大分類To").Focus()
            subDoEvents(100)
            ' The box is cleared directly and then confirmed with Enter. An empty entry is
            ' replaced by the definition's initial value for this To box, here 9999.
            fncControl(Of TextBox)(frm, "txt大分類To").Text = ""
            subPress(frm, Keys.Enter)
            Assert.Equal("9999", fncControl(Of TextBox)(frm, "txt大分類To").Text)

            ' 部門 From 5 To 3 → メッセージ 16 をパネルに、To に留まる
            subEntry(frm, "txt部門From", "5")
            Assert.Equal("洗剤", fncControl(Of Label)(frm, "lbl部門NmFrom").Text)
            Dim txt部門To As TextBox = fncControl(Of TextBox)(frm, "txt部門To")
            Assert.Same(txt部門To, frm.ActiveControl)
            txt部門To.SelectAll()
            subType(txt部門To, "3")
            subPress(frm, Keys.Enter)
            ' The message is read from the first Label found in the panel's nested controls.
            Assert.Equal("開始コードより大きいコードを入れて下さい。", fncControls(frm.CntFP).OfType(Of Label).First().Text)
            ' After the reversal error, focus stays on the To box, so the user must correct it
            ' before moving on.
            Assert.Same(txt部門To, frm.ActiveControl)
        Finally
            frm.Close()
        End Try
    End Sub

    <Fact>
    Public Sub マスタ検索_Homeで選ぶとコードと名前_Escは元のまま()
        Dim frm As mFrmMT1502 = fnc画面起動()
        Try
            Dim lstTitle As New List(Of String)
            fncControl(Of TextBox)(frm, "txt部門From").Focus()
            subDoEvents(100)
            ' Row index 1 is chosen, and it comes back as code "2" with its name in the label.
            subSearch応答(frm, 1, lstTitle)
            subPress(frm, Keys.Home)
            subDoEvents(300)
            Assert.Equal("2", fncControl(Of TextBox)(frm, "txt部門From").Text)
            Assert.Equal("精肉", fncControl(Of Label)(frm, "lbl部門NmFrom").Text)

            fncControl(Of TextBox)(frm, "txt部門From").Focus()
            subDoEvents(100)
            ' A negative row answers with Escape, so the box and label must keep the previous
            ' pick.
            subSearch応答(frm, -1, lstTitle)
            subPress(frm, Keys.Home)
            subDoEvents(300)
            ' Two captions prove that the search opened both times, not only the first.
            Assert.Equal({"部門検索", "部門検索"}, lstTitle)
            Assert.Equal("2", fncControl(Of TextBox)(frm, "txt部門From").Text)
            Assert.Equal("精肉", fncControl(Of Label)(frm, "lbl部門NmFrom").Text)
        Finally
            frm.Close()
        End Try
    End Sub

    <Fact>
    Public Sub 定義で仕入先とメーカーを入れると行が出て名前を引き_逆転は手前の画面のパネルへ()
        Dim frm As mFrmMT1502 = fnc画面起動()
        ' The first start writes the definition file, which the helper deletes otherwise; the form
        ' is closed so the file can be edited.
        frm.Close()
        ' The file is read and written as Shift_JIS, so the edit keeps the encoding the form
        ' reads.
        Dim strXml As String = File.ReadAllText(gstr画面定義File, Text.Encoding.GetEncoding("Shift_JIS"))
        ' Only the "0000," that follows "仕入先*:" or "メーカー*:", whitespace and a comma is changed.
        ' ${1} keeps that prefix, so "メーカー*: ,0000," becomes "メーカー*: ,0001,".
        strXml = Text.RegularExpressions.Regex.Replace(strXml, "((仕入先|メーカー)\*:\s*,)0000,", "${1}0001,")
        File.WriteAllText(gstr画面定義File, strXml, Text.Encoding.GetEncoding("Shift_JIS"))

        ' True keeps the edited definition, which the reset would otherwise delete.
        frm = fnc画面起動(True)
        Try
            Assert.True(fncControl(Of TextBox)(frm, "txt仕入先From").Visible)
            Assert.Equal(3, fncControl(Of ComboBox)(frm, "cbo仕入先From").Items.Count)
            subEntry(frm, "txt仕入先From", "200")
            Assert.Equal("関東食品", fncControl(Of Label)(frm, "lbl仕入先NmFrom").Text)

            ' メーカーの逆転は CntFP モジュール（E999）経由で、この画面のパネルに出る
            subEntry(frm, "txtメーカーFrom", "3000")
            Assert.Equal("花王石鹸", fncControl(Of Label)(frm, "lblメーカーNmFrom").Text)
            Dim txtメーカーTo As TextBox = fncControl(Of TextBox)(frm, "txtメーカーTo")
            txtメーカーTo.SelectAll()
            ' 1000 after a From of 3000 is a reversed range.
            subType(txtメーカーTo, "1000")
            subPress(frm, Keys.Enter)
            Assert.Equal("開始コードより大きいコードを入れて下さい。", fncControls(frm.CntFP).OfType(Of Label).First().Text)
            Assert.Same(txtメーカーTo, frm.ActiveControl)
        Finally
            frm.Close()
        End Try
    End Sub

    <Fact>
    Public Sub コマンド_1で日次を選び期間の枠を止める()
        Dim frm As mFrmMT1502 = fnc画面起動()
        Try
            ' Load が読んだコマンド行（テストでは xunit のもの）の代わりに "1" を渡し、中止で選び直す
            frm.GetType().GetMethod("subＣｏｍｍａｎｄ項目定義変換処理", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm, {Split("1", ",")})
            fncControl(Of RadioButton)(frm, "rbn2_3").Checked = True
            ' Key 3 is the cancel, which must restore the radio button chosen from the command
            ' value and keep its group disabled.
            subKey(frm, 3)
            Assert.True(fncControl(Of RadioButton)(frm, "rbn2_1").Checked)
            Assert.False(fncControl(Of GroupBox)(frm, "gbox_rbn_2").Enabled)
        Finally
            frm.Close()
        End Try
    End Sub
End Class
