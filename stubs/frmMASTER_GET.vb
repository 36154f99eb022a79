' 外部ライブラリ frmMASTER_GET（マスタ検索画面）の代替（スタブ）。
Namespace frmMASTER_GET
    ''' <summary>
    ''' mintInMaster のマスタ（会社 mintInKaisya）を一覧にするモーダル画面。Enter・ダブルクリックで選んだ行を
    ''' mblnOutFlag / mlngOutCD / mstrOutNM に返して閉じ、Esc は選ばずに閉じる。
    ''' </summary>
    Public Class mfrmMASTER_GET
        Inherits System.Windows.Forms.Form

        Public mcnnMate As Npgsql.NpgsqlConnection
        Public mintInKaisya As Integer
        Public mintInMaster As Integer
        Public mintIn処理店舗 As Integer
        Public mblnInCond1_Flag As Boolean
        Public mlngInCond1_From As Long
        Public mlngInCond1_To As Long
        Public mstrInCond1_Name As String = ""
        Public mblnInCond2_Flag As Boolean
        Public mlngInCond2_From As Long
        Public mlngInCond2_To As Long
        Public mstrInCond2_Name As String = ""
        Public mblnOutFlag As Boolean
        Public mlngOutCD As Long
        Public mstrOutNM As String = ""

        Private mdgvList As New DataGridView

        Public Sub New()
            Text = "マスタ検索"
            StartPosition = FormStartPosition.CenterScreen
            ClientSize = New Size(480, 400)
            KeyPreview = True
            Font = New Font(Font.FontFamily, 12)
            With mdgvList
                .Dock = DockStyle.Fill
                .ReadOnly = True
                .AllowUserToAddRows = False
                .AllowUserToDeleteRows = False
                .RowHeadersVisible = False
                .MultiSelect = False
                .SelectionMode = DataGridViewSelectionMode.FullRowSelect
                .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            End With
            AddHandler mdgvList.CellDoubleClick, AddressOf subList_CellDoubleClick
            Controls.Add(mdgvList)
        End Sub

        ''' <summary>マスタ区分 → （表題, テーブル名）</summary>
        Private Function fncMaster(ByVal intMaster As Integer) As String()
            Select Case intMaster
                Case 3 : Return {"店舗", "m_tenpo"}
                Case 5 : Return {"部門", "m_bumon"}
                Case 6 : Return {"分類", "m_bunri"}
                Case 7 : Return {"大分類", "m_dbnri"}
                Case 8 : Return {"仕入先", "m_siire"}
                Case 9 : Return {"メーカー", "m_maker"}
                Case 14 : Return {"担当者", "m_tanto"}
                Case 22 : Return {"得意先", "m_kmf"}
                Case 23 : Return {"クラス", "m_class"}
                Case 101 : Return {"商品", "m_syohn"}
            End Select
            Return Nothing
        End Function

        ''' <summary>開く度に選択を消し、マスタを読み直す。商品は InCond1（分類）・InCond2（部門）の範囲で絞る。</summary>
        Protected Overrides Sub OnVisibleChanged(ByVal e As EventArgs)
            MyBase.OnVisibleChanged(e)
            If Not Visible Then Exit Sub
            mblnOutFlag = False
            mlngOutCD = 0
            mstrOutNM = ""
            Dim strMaster() As String = fncMaster(mintInMaster)
            If strMaster Is Nothing Then
                BeginInvoke(New MethodInvoker(AddressOf Close))
                Exit Sub
            End If
            Text = strMaster(0) & "検索"

            Dim strSQL As String = "SELECT cd AS ""コード"", nm AS ""名称"" FROM " & strMaster(1) & " WHERE kaisya = @kaisya"
            Dim dtbList As New DataTable
            Using cmd As New Npgsql.NpgsqlCommand("", mcnnMate)
                cmd.Parameters.AddWithValue("kaisya", mintInKaisya)
                If mintInMaster = 101 AndAlso mblnInCond1_Flag Then
                    strSQL &= " AND bunri BETWEEN @from1 AND @to1"
                    cmd.Parameters.AddWithValue("from1", mlngInCond1_From)
                    cmd.Parameters.AddWithValue("to1", mlngInCond1_To)
                End If
                If mintInMaster = 101 AndAlso mblnInCond2_Flag Then
                    strSQL &= " AND bumon BETWEEN @from2 AND @to2"
                    cmd.Parameters.AddWithValue("from2", mlngInCond2_From)
                    cmd.Parameters.AddWithValue("to2", mlngInCond2_To)
                End If
                cmd.CommandText = strSQL & " ORDER BY cd"
                Using da As New Npgsql.NpgsqlDataAdapter(cmd)
                    da.Fill(dtbList)
                End Using
            End Using
            mdgvList.DataSource = dtbList
            mdgvList.Focus()
        End Sub

        ''' <summary>Enter は選択行を返し、Esc は何も返さずに閉じる。</summary>
        Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
            If keyData = Keys.Enter Then
                subPick()
                Return True
            ElseIf keyData = Keys.Escape Then
                Close()
                Return True
            End If
            Return MyBase.ProcessCmdKey(msg, keyData)
        End Function

        Private Sub subList_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs)
            If e.RowIndex >= 0 Then subPick()
        End Sub

        Private Sub subPick()
            If mdgvList.CurrentRow Is Nothing Then Exit Sub
            mlngOutCD = CLng(mdgvList.CurrentRow.Cells(0).Value)
            mstrOutNM = CStr(mdgvList.CurrentRow.Cells(1).Value)
            mblnOutFlag = True
            Close()
        End Sub
    End Class
End Namespace
