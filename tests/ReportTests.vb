''' <summary>帳票（F5 表示、F6 即印字、F7 ＰＤＦ）</summary>
Public Class ReportTests

#Region "共通"
    ''' <summary>次に開く帳票画面のビューアの文を読んで閉じる。</summary>
    Private Sub sub帳票応答(ByVal frmOwner As Form, ByVal lstText As List(Of String))
        subDialog応答(frmOwner, Function(frm)
                                 ' Only report forms are answered. The viewer's Text is captured
                                 ' as the rendered report before the form is closed.
                                 If Not TypeOf frm Is mFrmRptPrint Then Return False
                                 lstText.Add(fncControls(frm).OfType(Of DataDynamics.ActiveReports.Viewer.Viewer)().First().Text)
                                 frm.Close()
                                 Return True
                             End Function)
    End Sub

    ''' <summary>条件画面を起動し、利用者のように日付 2026/11/10 を入れて次の欄へ移る。</summary>
    Private Function fnc起動_日付() As mFrmMT1502
        Dim frm As mFrmMT1502 = fnc画面起動()
        Dim txtDate As TextBox = fncControl(Of TextBox)(frm, "txt日付From")
        txtDate.Focus() : subDoEvents(50)
        ' The date is assigned directly while the box has focus, and moving focus to the next box
        ' then triggers its leave-time validation.
        txtDate.Text = "2026/11/10"
        fncControl(Of TextBox)(frm, "txt大分類From").Focus() : subDoEvents(100)
        Return frm
    End Function

    ''' <summary>
    ''' 知っているデータ：店舗 1、大分類 1、分類 10 に部門 1・2。店舗の月売上 100,000、在庫 100,000。
    ''' 部門 1 は月売上 30,000（前年 25,000、予算 40,000）、部門 2 は 50,000（前年 50,000、予算 40,000）。
    ''' その後に店舗 2 の行（月売上 40,000、前年 20,000、店舗の月売上 40,000）が続く。
    ''' </summary>
    Private Function fnc既知データの帳票(ByVal blnBunri As Boolean) As String
        ' The shared objects are reset, but no condition form is started; the panel, header and
        ' tables are then built by hand.
        subTest_初期化()
        gcntFP = New cntFkeyPanel.cntFkeyPanel
        gHeaderTitle = "部門別売上日報"
        gudt項目Data(4).mintFlag = 1
        ' The two radio flags are set opposite to each other, chosen by blnBunri.
        gintRbnFlag1 = If(blnBunri, 0, 1)
        gintRbnFlag2 = If(blnBunri, 1, 0)
        For Each objT In {New With {.dt = gdtbTenpo, .cd = 1, .nm = "本店"}, New With {.dt = gdtbDbnri, .cd = 1, .nm = "食品"},
                          New With {.dt = gdtbBunri, .cd = 10, .nm = "生鮮"}, New With {.dt = gdtbBumon, .cd = 1, .nm = "青果"}}
            ' Each master table gets CD and NM columns, with CD as the primary key so that
            ' Rows.Find lookups work.
            objT.dt.Columns.Add("CD", GetType(Integer)) : objT.dt.Columns.Add("NM", GetType(String))
            objT.dt.PrimaryKey = {objT.dt.Columns("CD")}
            objT.dt.Rows.Add(objT.cd, objT.nm)
        Next
        gdtbBumon.Rows.Add(2, "精肉")
        gdtbTenpo.Rows.Add(2, "駅前店")
        ' The Decimal columns are added in the exact order used by the Rows.Add values below.
        For Each strCol In "TENPO DBNRI BUNRI BUMON D_URKEI D_KOSU D_NEBIKI M_URKEI M_NEBIKI ZY_URKEI M_YOSAN M_ARA_KIN M_ZAIKO".Split(" "c)
            gdtbMain.Columns.Add(strCol, GetType(Decimal))
        Next
        ' Department 1 of store 1: day sales 1,000, quantity 10, discount 5, month sales 30,000,
        ' month discount 100, prior year 25,000, budget 40,000, gross 6,000, stock 50,000.
        gdtbMain.Rows.Add(1, 1, 10, 1, 1000, 10, 5, 30000, 100, 25000, 40000, 6000, 50000)
        gdtbMain.Rows.Add(1, 1, 10, 2, 2000, 20, 0, 50000, 0, 50000, 40000, 10000, 30000)
        gdtbMain.Rows.Add(2, 1, 10, 1, 0, 0, 0, 40000, 0, 20000, 40000, 8000, 10000)
        For Each strCol In "TENPO K1 K2 BUMON D_KYAKU M_KYAKU".Split(" "c)
            gdtbKyaku.Columns.Add(strCol, GetType(Decimal))
        Next
        ' The key is the first four columns (TENPO, K1, K2, BUMON). Only department 1 of store 1
        ' has customers, so the subtotal's 7 and 300 come from that row alone.
        gdtbKyaku.PrimaryKey = gdtbKyaku.Columns.Cast(Of DataColumn).Take(4).ToArray()
        gdtbKyaku.Rows.Add(1, 0, 0, 1, 7, 300)
        gdtbTenpoTotal.Columns.Add("TENPO", GetType(Decimal))
        gdtbTenpoTotal.Columns.Add("M_URKEI", GetType(Decimal))
        gdtbTenpoTotal.Columns.Add("M_ZAIKO", GetType(Decimal))
        ' Store totals are keyed by TENPO and give the denominators, such as 30,000 / 100,000 =
        ' 30.00%.
        gdtbTenpoTotal.PrimaryKey = {gdtbTenpoTotal.Columns(0)}
        gdtbTenpoTotal.Rows.Add(1, 100000, 100000)
        gdtbTenpoTotal.Rows.Add(2, 40000, 10000)

        gintPrintType = 1
        Dim lstText As New List(Of String)
        ' With a Nothing owner, any visible modal report form is answered.
        sub帳票応答(Nothing, lstText)
        Using frm As New mFrmRptPrint
            frm.ShowDialog()
        End Using
        ' Single also checks that exactly one report was captured.
        Return lstText.Single()
    End Function
#End Region

    <Fact>
    Public Sub F5_表示_窓に店舗と部門と小計が出て閉じると条件へ戻る()
        Dim frm As mFrmMT1502 = fnc起動_日付()
        Try
            Dim lstText As New List(Of String)
            sub帳票応答(frm, lstText)
            subKey(frm, 5)
            Dim strText As String = lstText.Single()
            Assert.Contains("部 門 別 売 上 一 覧 表", strText)
            Assert.Contains("本店", strText)
            Assert.Contains("分類計", strText)
            Assert.Contains("店舗計", strText)
            Assert.True(gdtbBumon.Rows.Cast(Of DataRow).All(Function(r) strText.Contains(CStr(r("NM")))))
            Assert.True(frm.Visible)
            ' Progress-bar slot 1 must reach the number of rows in the main table, so every row
            ' was read.
            Assert.Equal(gdtbMain.Rows.Count, gcntFP.mcntFPintPbar(1))
        Finally
            frm.Close()
        End Try
    End Sub

    <Fact>
    Public Sub F6_即印字_既定のプリンターのスプールに頁を書く()
        Dim strSpool As String = Path.Combine(gstrTestPath, "spool", "default.txt")
        ' The spool file is deleted first, so reading it afterwards proves that this run wrote the
        ' page.
        If File.Exists(strSpool) Then File.Delete(strSpool)
        Dim frm As mFrmMT1502 = fnc起動_日付()
        Try
            subKey(frm, 6)
            Dim strText As String = File.ReadAllText(strSpool)
            Assert.Contains("本店", strText)
            Assert.Contains("店舗計", strText)
            ' No report form is left open, so F6 printed without showing the viewer.
            Assert.Empty(Application.OpenForms.OfType(Of mFrmRptPrint)())
        Finally
            frm.Close()
        End Try
    End Sub

    <Fact>
    Public Sub F7_PDF_保存先に帳票と同じ行を書きメッセージ29()
        Dim strPdf As String = Path.Combine(Path.GetTempPath(), "MT1502_test.PDF")
        If File.Exists(strPdf) Then File.Delete(strPdf)
        Dim frm As mFrmMT1502 = fnc起動_日付()
        Try
            subDialog応答(frm, Function(dlg)
                                  ' The save dialog's path field is found as the first visible
                                  ' drop-down-style combo box. Any other modal returns False and
                                  ' is left alone.
                                  Dim cmb = fncControls(dlg).OfType(Of ComboBox)().FirstOrDefault(Function(c) c.Visible AndAlso c.DropDownStyle = ComboBoxStyle.DropDown)
                                  If cmb Is Nothing Then Return False
                                  cmb.Text = strPdf
                                  CType(dlg.AcceptButton, Button).PerformClick()
                                  Return True
                              End Function)
            subKey(frm, 7)
            ' "-layout" keeps column positions, and "-" sends the extracted text to standard
            ' output, which is read as UTF-8.
            Dim psi As New System.Diagnostics.ProcessStartInfo("pdftotext", "-layout """ & strPdf & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True, .StandardOutputEncoding = System.Text.Encoding.UTF8}
            Dim strText As String = System.Diagnostics.Process.Start(psi).StandardOutput.ReadToEnd()
            Assert.Contains("本店", strText)
            Assert.Contains("分類計", strText)
            Assert.Contains("店舗計", strText)
            ' FncGET_MSG loads message 29 into mstrMsg_1, and the panel must show that same text.
            Assert.True(gobjCommDB.FncGET_MSG(29, 29))
            Assert.Equal(gobjCommDB.mstrMsg_1, frm.CntFP.mcntFPstrMsg)
        Finally
            frm.Close()
        End Try
    End Sub

    <Fact>
    Public Sub 既知のデータ_明細行と分類計の合計と構成比と前年比()
        ' The store-1 subtotal adds up the two department rows: day sales 1,000 + 2,000 = 3,000,
        ' quantity 10 + 20 = 30, gross 6,000 + 10,000 = 16,000 (20.00% of 80,000), and stock
        ' 50,000 + 30,000 = 80,000 (80.00% of 100,000). Customers and discounts stay 7/300 and
        ' 5/100 because department 2 adds zero.
        Dim strLines() As String = fnc既知データの帳票(False).Split({vbCrLf}, StringSplitOptions.None)
        ' 部門 1：日売上 1,000 数量 10 客数 7 値引 5、月売上 30,000 客数 300 値引 100、
        ' 構成比 30,000/100,000、前年比 30,000/25,000、達成率 30,000/40,000、粗利 6,000 (20%)、在庫 50,000 (50%)
        Assert.Contains(strLines, Function(s) System.Text.RegularExpressions.Regex.IsMatch(s,
            "^\s+1 青果\s+1,000\s+10\s+7\s+5\s+30,000\s+300\s+100\s+30\.00%\s+120\.00%\s+75\.00%\s+6,000\s+20\.00%\s+50,000\s+50\.00%$"))
        ' 店舗 1 の分類計（次の店舗の行が読まれた後に印字される）：合計 80,000、構成比 80,000/100,000、
        ' 前年比 80,000/75,000、達成率 80,000/80,000 で、店舗 2 の行は入らない
        Assert.Contains(strLines, Function(s) System.Text.RegularExpressions.Regex.IsMatch(s,
            "^\s+10 生鮮\s+分類計\s+3,000\s+30\s+7\s+5\s+80,000\s+300\s+100\s+80\.00%\s+106\.67%\s+100\.00%\s+16,000\s+20\.00%\s+80,000\s+80\.00%$"))
        ' The major-category total line and the store heading must also be printed.
        Assert.Contains(strLines, Function(s) s.Contains("食品") AndAlso s.Contains("大分類計"))
        Assert.Contains(strLines, Function(s) s.Contains("店舗") AndAlso s.Contains("本店"))
    End Sub

    <Fact>
    Public Sub 分類別_明細行を出さず小計だけ()
        Dim strText As String = fnc既知データの帳票(True)
        ' With blnBunri True, neither department name appears, yet the subtotal lines are still
        ' printed.
        Assert.DoesNotContain("青果", strText)
        Assert.DoesNotContain("精肉", strText)
        Assert.Contains("分類計", strText)
        Assert.Contains("店舗計", strText)
    End Sub
End Class
