''' <summary>起動と終了</summary>
Public Class StartTests

    <Fact>
    Public Sub 起動_マスタ名と既定の行とヘッダーの担当者()
        Dim frm As mFrmMT1502 = fnc画面起動()
        Try
            ' TrimEnd ignores trailing spaces after the caption.
            Assert.Equal("MT1502部 門 別 売 上 一 覧 表", frm.Text.TrimEnd())
            Assert.Equal("本店", gdtbTenpo.Rows.Find(1)("NM"))
            Assert.Equal("日用品", gdtbDbnri.Rows.Find(2)("NM"))
            Assert.Equal("加工食品", gdtbBunri.Rows.Find(20)("NM"))
            ' The masters are loaded into the shared tables during Load; the department table
            ' holds 5 rows.
            Assert.Equal(5, gdtbBumon.Rows.Count)
            For Each strRow As String In {"店舗", "日付", "大分類", "分類", "部門"}
                Assert.True(fncControl(Of TextBox)(frm, "txt" & strRow & "From").Visible, strRow)
            Next
            For Each strRow As String In {"年月", "仕入先", "メーカー", "商品", "得意先", "担当者", "クラス", "委託", "レポート", "レジ"}
                Assert.False(fncControl(Of TextBox)(frm, "txt" & strRow & "From").Visible, strRow)
            Next
            Assert.Equal("00001", frm.CntHP.mcntHP_NAME(8))
            Assert.Equal("佐藤一郎", frm.CntHP.mcntHP_NAME(9))
            ' The reset deletes the definition file, so its presence shows that the start wrote
            ' it.
            Assert.True(File.Exists(gstr画面定義File))
        Finally
            frm.Close()
        End Try
    End Sub

    <Fact>
    Public Sub 終了_F1で閉じて担当者を設定へ書き戻す()
        Dim frm As mFrmMT1502 = fnc画面起動()
        glngIni担当者 = 3
        subKey(frm, 1)
        Assert.False(frm.Visible)
        ' The person code is written back as five digits, zero-padded, from the value 3 set just
        ' before F1.
        Assert.Contains("<Xml担当者>00003</Xml担当者>", File.ReadAllText(gstrIniFile))
    End Sub
End Class
