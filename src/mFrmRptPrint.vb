''' <summary>
''' 帳票出力画面。RptMT1502_Out を実行し、gintPrintType により 1:表示 2:印刷 3:ＰＤＦ出力 を行う。
''' </summary>
Public Class mFrmRptPrint
    Inherits System.Windows.Forms.Form
End Class
