''' <summary>
''' 帳票出力画面。RptMT1502_Out を実行し、gintPrintType により 1:表示 2:印刷 3:ＰＤＦ出力 を行う。
''' 印刷とＰＤＦ出力は画面を出さずにすぐ閉じる。
''' </summary>
Public Class mFrmRptPrint
    Inherits System.Windows.Forms.Form

    Private WithEvents mobjViewer As DataDynamics.ActiveReports.Viewer.Viewer

    Public Sub New()
        MyBase.New()
        Call InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.mobjViewer = New DataDynamics.ActiveReports.Viewer.Viewer
        Me.SuspendLayout()
        Me.mobjViewer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.mobjViewer.Name = "mobjViewer"
        Me.ClientSize = New System.Drawing.Size(1200, 800)
        Me.Controls.Add(Me.mobjViewer)
        Me.Name = "mFrmRptPrint"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)
    End Sub

#Region "初期処理"
    Private Sub mFrmRptPrint_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim objRpt As RptMT1502_Out

        ' Full-width spaces are stripped from the header title, and the result is appended
        ' directly to the program ID to form the window caption.
        Me.Text = gstrPGMID & Replace(gHeaderTitle, "　", "")

        '帳票作成（New でレイアウトを読み込む）
        objRpt = New RptMT1502_Out
        ' Run builds every page into objRpt.Document before the branch below, so display, printing
        ' and PDF export all use the same finished pages.
        objRpt.Run()

        ' Any other value leaves the form open with an empty viewer.
        Select Case gintPrintType
            Case 1
                '表示
                Me.mobjViewer.Document = objRpt.Document
            Case 2
                '即印字
                If Len(gstrPrinterNm.Trim) > 0 Then
                    objRpt.Document.Printer.PrinterName = gstrPrinterNm
                End If
                objRpt.Document.Print()
                Me.Close()
            Case 3
                'ＰＤＦ出力
                Dim objPdf As New DataDynamics.ActiveReports.Export.Pdf.PdfExport
                objPdf.Export(objRpt.Document, gobjCommDB.mstrCSV_Write_File_Name)
                Me.Close()
        End Select
    End Sub
#End Region

End Class
