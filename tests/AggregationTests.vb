''' <summary>集計と ＣＳＶ書出し</summary>
Public Class AggregationTests

    ''' <summary>
    ''' The day typed into txt日付From in most tests. The fnc元数字 calls hard-code 20261110 as the day,
    ''' November 2026 as the month and November 2025 as the prior year, so these must change
    ''' together.
    ''' </summary>
    Private Const C_日付 As String = "2026/11/10"
    ''' <summary>
    ''' A fixed path shared by the tests. The tests that write it delete it first, so a file left
    ''' from an earlier run cannot pass the content assertions.
    ''' </summary>
    Private ReadOnly mstrCSV As String = Path.Combine(Path.GetTempPath(), "agg_MT1502_test.csv")

    ''' <summary>利用者のように入力欄へ値を入れ、最後に日付を入れて次の欄へ移る（離れる処理が走る）。</summary>
    Private Sub sub入力(ByVal frm As mFrmMT1502, ByVal strDate As String, ParamArray ByVal strItems() As String)
        ' strItems holds (control name, text) pairs, so an odd count would make strItems(i + 1)
        ' run past the end of the array.
        For i As Integer = 0 To strItems.Length - 1 Step 2
            Dim txt As TextBox = fncControl(Of TextBox)(frm, strItems(i))
            txt.Focus() : subDoEvents(50)
            txt.Text = strItems(i + 1)
        Next
        ' The date goes in after every other field. Focus then moves to txt大分類From so that the
        ' date box's leave handling runs on the finished input.
        Dim txtDate As TextBox = fncControl(Of TextBox)(frm, "txt日付From")
        txtDate.Focus() : subDoEvents(50)
        txtDate.Text = strDate
        fncControl(Of TextBox)(frm, "txt大分類From").Focus() : subDoEvents(100)
    End Sub

    ''' <summary>保存ダイアログにファイル名を入れて「Save」を押す（strFile が Nothing なら閉じて取消）。</summary>
    Private Sub sub保存応答(ByVal frm As mFrmMT1502, ByVal strFile As String)
        ' The answer is registered before subKey presses F8, because the save dialog only opens
        ' during the export.
        subDialog応答(frm, Function(dlg)
                              If strFile Is Nothing Then dlg.Close() : Return True
                              ' This takes the first ComboBox whose text ends in ".csv" and the
                              ' button captioned "Save". First throws if either is missing, so a
                              ' changed dialog fails the test here.
                              fncControls(dlg).OfType(Of ComboBox).First(Function(c) c.Text.EndsWith(".csv")).Text = strFile
                              fncControls(dlg).OfType(Of Button).First(Function(c) c.Text = "Save").PerformClick()
                              Return True
                          End Function)
    End Sub

    ''' <summary>
    ''' 店舗・部門ごとの元の数字を、売上・予算・在庫の表から直に合計する（日 D, 月 m1～m2, 前年 z1～z2）。
    ''' 列: 売上, 点数, 客数, 値引（日）, 売上, 客数, 値引（月）, 前年売上, 予算, 粗利, 在庫高。
    ''' </summary>
    Private Function fnc元数字(ByVal intD As Integer, ByVal intM1 As Integer, ByVal intM2 As Integer,
                               ByVal intZ1 As Integer, ByVal intZ2 As Integer) As Dictionary(Of String, Decimal())
        ' Keys look like "2,4" (store,department). Each value holds the 11 figures in the order of
        ' the summary.
        Dim dic As New Dictionary(Of String, Decimal())
        ' CROSS JOIN plus LEFT JOIN gives a row for every store×department pair of company 1 even
        ' with no sales, and COALESCE turns the empty sums into 0. Monthly customers count
        ' distinct (hiduke, receipt) pairs, so the same receipt number on two days counts twice.
        ' Budget and stock come from correlated subqueries so that the joined sales rows cannot
        ' multiply them.
        Using cmd As New Npgsql.NpgsqlCommand(
            "SELECT t.cd, b.cd, COALESCE(SUM(urkei) FILTER (WHERE hiduke = @d), 0), COALESCE(SUM(kosu) FILTER (WHERE hiduke = @d), 0)," &
            " COUNT(DISTINCT receipt) FILTER (WHERE hiduke = @d), COALESCE(SUM(unebik) FILTER (WHERE hiduke = @d), 0)," &
            " COALESCE(SUM(urkei) FILTER (WHERE hiduke BETWEEN @m1 AND @m2), 0), COUNT(DISTINCT (hiduke, receipt)) FILTER (WHERE hiduke BETWEEN @m1 AND @m2)," &
            " COALESCE(SUM(unebik) FILTER (WHERE hiduke BETWEEN @m1 AND @m2), 0), COALESCE(SUM(urkei) FILTER (WHERE hiduke BETWEEN @z1 AND @z2), 0)," &
            " (SELECT COALESCE(SUM(urkei), 0) FROM t_yosan y WHERE y.tenpo = t.cd AND y.bumon = b.cd AND y.hiduke BETWEEN @m1 AND @m2)," &
            " COALESCE(SUM(sori) FILTER (WHERE hiduke BETWEEN @m1 AND @m2), 0)," &
            " (SELECT COALESCE(SUM(szai_ta + ssir + sido - suri), 0) FROM t_zaiko z WHERE z.tenpo = t.cd AND z.bumon = b.cd AND z.hiduke = @d)" &
            " FROM m_tenpo t CROSS JOIN m_bumon b LEFT JOIN t_uriage u ON u.tenpo = t.cd AND u.bumon = b.cd" &
            " WHERE t.kaisya = 1 AND b.kaisya = 1 GROUP BY t.cd, b.cd", gobjCommDB.mcnnMate)
            cmd.Parameters.AddWithValue("d", intD)
            cmd.Parameters.AddWithValue("m1", intM1)
            cmd.Parameters.AddWithValue("m2", intM2)
            cmd.Parameters.AddWithValue("z1", intZ1)
            cmd.Parameters.AddWithValue("z2", intZ2)
            Using dr = cmd.ExecuteReader()
                While dr.Read()
                    ' Range(2, 11) reads columns 2 to 12. Array index 0 is daily sales, 4 is
                    ' monthly sales, 7 prior-year sales, 8 budget, 9 gross profit and 10 stock.
                    dic(dr.GetInt32(0) & "," & dr.GetInt32(1)) = Enumerable.Range(2, 11).Select(Function(i) Convert.ToDecimal(dr.GetValue(i))).ToArray()
                End While
            End Using
        End Using
        Return dic
    End Function

    Private Function fnc率(ByVal decA As Decimal, ByVal decB As Decimal) As String
        ' The result is "0.00" when either side is zero, else a percentage with two decimals. For
        ' example, decA 50 and decB 200 give "25.00".
        Return If(decA = 0 Or decB = 0, "0.00", Format(decA / decB * 100, "###0.00"))
    End Function

    ''' <summary>ＣＳＶの明細行の期待値（店舗 99999 = 全店の合計。構成比は店舗の月合計に対して）。</summary>
    Private Function fnc期待行(ByVal dic As Dictionary(Of String, Decimal()), ByVal intTenpo As Integer, ByVal intBumon As Integer,
                               ByVal lstTenpo As Integer(), ByVal blnBunri As Boolean) As String
        ' For the all-store row 99999 the arrays of every store in lstTenpo are added element by
        ' element with Zip. Otherwise only that store's array is used, and lstTenpo is never read,
        ' so callers that ask for no 99999 row may pass Nothing.
        Dim decV() As Decimal = (If(intTenpo = 99999, lstTenpo, {intTenpo})).
            Select(Function(t) dic(t & "," & intBumon)).Aggregate(Function(a, b) a.Zip(b, Function(x, y) x + y).ToArray())
        ' The store's total over departments 1 to 5 is the denominator of the two share columns.
        ' For 99999 it is decV taken five times, but those share columns are written as "0.00" for
        ' 99999, so the sum is not used.
        Dim decStore() As Decimal = Enumerable.Range(1, 5).Select(Function(b) If(intTenpo = 99999, decV, dic(intTenpo & "," & b))).
            Aggregate(Function(a, b) a.Zip(b, Function(x, y) x + y).ToArray())
        ' gdtbMain is looked up by (store, department), so the form must already have filled it
        ' during the export. A missing row makes Find return Nothing and the indexing throw.
        Dim intBunri As Integer = CInt(gdtbMain.Rows.Find(New Object() {intTenpo, intBumon})("BUNRI"))
        ' The expected line is built as codes and names, with class columns when blnBunri is set
        ' and department columns otherwise. Next come the first seven figures as they are, then
        ' share of the store's monthly sales, monthly vs prior year, monthly vs budget, gross
        ' profit, profit rate on monthly sales, stock and stock share. The trailing comma matches
        ' the CSV lines.
        Return intTenpo & "," & If(intTenpo = 99999, "該当なし", gdtbTenpo.Rows.Find(intTenpo)("NM")) & "," &
            If(blnBunri, intBunri & "," & gdtbBunri.Rows.Find(intBunri)("NM"), intBumon & "," & gdtbBumon.Rows.Find(intBumon)("NM")) & "," &
            String.Join(",", decV.Take(7)) & "," &
            If(intTenpo = 99999, "0.00", fnc率(decV(4), decStore(4))) & "," & fnc率(decV(4), decV(7)) & "," & fnc率(decV(4), decV(8)) & "," &
            decV(9) & "," & fnc率(decV(9), decV(4)) & "," & decV(10) & "," &
            If(intTenpo = 99999, "0.00", fnc率(decV(10), decStore(10))) & ","
    End Function

    Private Function fnc明細行(ByVal strFile As String) As String()
        Return File.ReadAllLines(strFile, System.Text.Encoding.GetEncoding("Shift_JIS")).Skip(3).ToArray()
    End Function

    <Fact>
    Public Sub F8_個別店舗と店舗合計_部門別_CSVが元の数字の合計と合う()
        If File.Exists(mstrCSV) Then File.Delete(mstrCSV)
        Dim frm As mFrmMT1502 = fnc画面起動()
        Try
            sub入力(frm, C_日付)
            fncControl(Of CheckBox)(frm, "chk1_1").Checked = True
            fncControl(Of CheckBox)(frm, "chk1_2").Checked = True
            fncControl(Of RadioButton)(frm, "rbn1_1").Checked = True
            sub保存応答(frm, mstrCSV)
            ' F8 runs the export, and the dialog answer registered above supplies the file name.
            subKey(frm, 8)

            Assert.Equal("ＣＳＶファイル書出し処理が終了しました。", frm.CntFP.mcntFPstrMsg)
            Dim strLines() As String = File.ReadAllLines(mstrCSV, System.Text.Encoding.GetEncoding("Shift_JIS"))
            Assert.Equal("部 門 別 売 上 一 覧 表(MT1502)", strLines(0))
            Assert.StartsWith("店舗,店舗名称,部門,部門名称,売上高＿日計,点数＿日計,客数＿日計,", strLines(2))
            Dim dic = fnc元数字(20261110, 20261101, 20261130, 20251101, 20251130)
            Dim lstExpect As New List(Of String)
            ' The expected order is stores 1, 2 and 3 and then the total 99999, each with
            ' departments 1 to 5, giving 20 lines.
            For Each intTenpo As Integer In {1, 2, 3, 99999}
                For intBumon As Integer = 1 To 5
                    lstExpect.Add(fnc期待行(dic, intTenpo, intBumon, {1, 2, 3}, False))
                Next
            Next
            Assert.Equal(lstExpect, fnc明細行(mstrCSV))
            ' 2 度目も同じ数字（店舗の月合計は毎回作り直す）
            File.Delete(mstrCSV)
            ' A second export over the same form must give identical lines. This catches totals
            ' that pile up from the first run.
            sub保存応答(frm, mstrCSV)
            subKey(frm, 8)
            Assert.Equal(lstExpect, fnc明細行(mstrCSV))
            ' 見た目の確認: 本店・青果の日の売上は 2 枚のレシートで (1000 + 100 + 100) × (1 + 2)
            Assert.StartsWith("1,本店,1,青果,3600,5,2,30,", strLines(3))
        Finally
            frm.Close()
        End Try
    End Sub

    ''' <summary>店舗・大分類の範囲: 範囲外の店舗の行は出ず、範囲外の大分類の部門は 0。分類別は分類の列を書く。</summary>
    <Fact>
    Public Sub F8_範囲が行と数字を絞り_分類別は分類の列()
        If File.Exists(mstrCSV) Then File.Delete(mstrCSV)
        Dim frm As mFrmMT1502 = fnc画面起動()
        Try
            sub入力(frm, C_日付, "txt店舗From", "2", "txt店舗To", "3", "txt大分類From", "2", "txt大分類To", "2")
            fncControl(Of CheckBox)(frm, "chk1_1").Checked = True
            fncControl(Of CheckBox)(frm, "chk1_2").Checked = False
            fncControl(Of RadioButton)(frm, "rbn1_2").Checked = True
            sub保存応答(frm, mstrCSV)
            subKey(frm, 8)

            Dim dic = fnc元数字(20261110, 20261101, 20261130, 20251101, 20251130)
            ' 大分類 2 にあるのは部門 5（分類 30）だけ。ほかの部門の元の数字は 0 とみなす。
            For Each strKey As String In dic.Keys.ToList()
                If Not strKey.EndsWith(",5") Then dic(strKey) = New Decimal(10) {}
            Next
            Dim lstExpect As New List(Of String)
            For Each intTenpo As Integer In {2, 3}
                For intBumon As Integer = 1 To 5
                    ' blnBunri is True because rbn1_2 was checked, which gives class columns. No
                    ' 99999 row is expected for the store range 2 to 3, so lstTenpo can be
                    ' Nothing.
                    lstExpect.Add(fnc期待行(dic, intTenpo, intBumon, Nothing, True))
                Next
            Next
            Assert.Equal(lstExpect, fnc明細行(mstrCSV))
            ' Index 4 is the fifth line, store 2 and department 5.
            Assert.StartsWith("2,駅前店,30,雑貨,", lstExpect(4))
        Finally
            frm.Close()
        End Try
    End Sub

    ''' <summary>
    ''' 客数は段階ごとのキーで入る: 部門 (店,0,0,部門)、分類 (店,0,分類,9999)、大分類 (店,大分類,9999,9999)、
    ''' 店 (店,9999,9999,9999)。レシートは店・日ごとに数えるので、店の客数は部門の客数の和ではない。
    ''' 全店 99999 は店ごとの和。保存を取り消すと 21。
    ''' </summary>
    <Fact>
    Public Sub F8_客数は段階ごとのキー_取消は21()
        Dim frm As mFrmMT1502 = fnc画面起動()
        Try
            sub入力(frm, C_日付)
            fncControl(Of CheckBox)(frm, "chk1_1").Checked = True
            fncControl(Of CheckBox)(frm, "chk1_2").Checked = True
            sub保存応答(frm, Nothing)
            subKey(frm, 8)
            Assert.Equal("書出しを中止しました。", frm.CntFP.mcntFPstrMsg)

            ' Customers are counted as distinct (tenpo, hiduke, receipt) for the day and for the
            ' month. Departments are joined to classes through b.grup and classes to major classes
            ' through n.grup. strWhere is concatenated only from the fixed case strings below.
            Dim fnc客数 = Function(strWhere As String) As Decimal()
                              Using cmd As New Npgsql.NpgsqlCommand("SELECT COUNT(DISTINCT (tenpo, hiduke, receipt)) FILTER (WHERE hiduke = 20261110)," &
                                  " COUNT(DISTINCT (tenpo, hiduke, receipt)) FROM t_uriage u JOIN m_bumon b ON b.cd = u.bumon JOIN m_bunri n ON n.cd = b.grup" &
                                  " WHERE hiduke BETWEEN 20261101 AND 20261130 AND " & strWhere, gobjCommDB.mcnnMate)
                                  Using dr = cmd.ExecuteReader()
                                      dr.Read()
                                      Return {Convert.ToDecimal(dr(0)), Convert.ToDecimal(dr(1))}
                                  End Using
                              End Using
                          End Function
            ' Each case pairs a gdtbKyaku key with the SQL filter for the same level. For example,
            ' {2,0,10,9999} is class 10 in store 2, matching b.grup = 10.
            For Each objCase In {New With {.Key = {1, 0, 0, 3}, .Where = "tenpo = 1 AND bumon = 3"},
                                 New With {.Key = {2, 0, 10, 9999}, .Where = "tenpo = 2 AND b.grup = 10"},
                                 New With {.Key = {3, 1, 9999, 9999}, .Where = "tenpo = 3 AND n.grup = 1"},
                                 New With {.Key = {1, 9999, 9999, 9999}, .Where = "tenpo = 1"},
                                 New With {.Key = {99999, 9999, 9999, 9999}, .Where = "true"},
                                 New With {.Key = {99999, 0, 20, 9999}, .Where = "b.grup = 20"}}
                Dim dr As DataRow = gdtbKyaku.Rows.Find(objCase.Key.Cast(Of Object).ToArray())
                Dim decExpect() As Decimal = fnc客数(objCase.Where)
                Assert.Equal(decExpect(0), CDec(dr("D_KYAKU")))
                Assert.Equal(decExpect(1), CDec(dr("M_KYAKU")))
            Next
            ' The day count for store 1 is 2, the same two receipts as in the 3600 example of the
            ' first test.
            Assert.Equal(2D, CDec(gdtbKyaku.Rows.Find(New Object() {1, 9999, 9999, 9999})("D_KYAKU")))
        Finally
            frm.Close()
        End Try
    End Sub

    ''' <summary>
    ''' 締日 20: 2026/11/25 は 2026/12 月度（2026/11/21～12/20）で、月累計と前年はその範囲。年をまたぐ月度と
    ''' データのない日は 15。締日 0 は暦の月。
    ''' </summary>
    <Fact>
    Public Sub F8_締日の月度_年末_データなしは15()
        Dim frm As mFrmMT1502 = fnc画面起動()
        Try
            ' With closing day 20, 11/25 falls after the closing day, so the expected period is
            ' 2026/11/21 to 12/20, and the prior year uses the same days one year earlier.
            gint締日 = 20
            sub入力(frm, "2026/11/25")
            fncControl(Of CheckBox)(frm, "chk1_2").Checked = False
            sub保存応答(frm, Nothing)
            subKey(frm, 8)
            Assert.Equal({20261121, 20261220}, {gobj日付管理.mintStart月日付, gobj日付管理.mintEnd月日付})
            Dim dic = fnc元数字(20261125, 20261121, 20261220, 20251121, 20251220)
            Dim dr As DataRow = gdtbMain.Rows.Find(New Object() {2, 4})
            Assert.Equal(dic("2,4")(4), CDec(dr("M_URKEI")))
            Assert.Equal(dic("2,4")(7), CDec(dr("ZY_URKEI")))
            Assert.Equal(dic("2,4")(8), CDec(dr("M_YOSAN")))

            ' 12/25 after closing day 20 gives a period that crosses the year end. 1/20, the
            ' closing day itself, stays in that same period. Closing day 0 gives the calendar
            ' month.
            For Each objCase In {New With {.Sime = 20, .D = "2026/12/25", .From = 20261221, .To = 20270120},
                                 New With {.Sime = 20, .D = "2027/01/20", .From = 20261221, .To = 20270120},
                                 New With {.Sime = 0, .D = "2026/12/31", .From = 20261201, .To = 20261231},
                                 New With {.Sime = 0, .D = "2027/01/01", .From = 20270101, .To = 20270131}}
                gint締日 = objCase.Sime
                sub入力(frm, objCase.D)
                Dim lstMsg As New List(Of String)
                ' Message boxes are collected into lstMsg. Single then requires that exactly one
                ' appeared.
                subMsgBox応答(frm, lstMsg)
                subKey(frm, 8)
                Assert.Equal({objCase.From, objCase.To}, {gobj日付管理.mintStart月日付, gobj日付管理.mintEnd月日付})
                Assert.StartsWith("対象データがありません。", lstMsg.Single())
            Next
        Finally
            frm.Close()
        End Try
    End Sub

    <Fact>
    Public Sub F8_どちらの箱もなしは17()
        Dim frm As mFrmMT1502 = fnc画面起動()
        Try
            sub入力(frm, C_日付)
            fncControl(Of CheckBox)(frm, "chk1_1").Checked = False
            fncControl(Of CheckBox)(frm, "chk1_2").Checked = False
            ' No save answer is registered because the export is expected to stop at input
            ' checking. The empty gdtbMain shows that no aggregation ran.
            subKey(frm, 8)
            Assert.Equal("入力内容にエラーがあります。", frm.CntFP.mcntFPstrMsg)
            Assert.Equal(0, gdtbMain.Rows.Count)
        Finally
            frm.Close()
        End Try
    End Sub
End Class
