' 外部ライブラリ cntHaedPanel の代替（スタブ）。画面上部のヘッダーパネルの、このプログラムが呼ぶ部分だけを持つ。
Namespace cntHaedPanel
    ''' <summary>
    ''' mcntHP_NAME の 0:タイトル（中央） 1:プログラム名 2:版（上段） 3～10:店舗・端末・担当者の見出しと値
    ''' 11:プリンター（下段、右寄せ）をラベルに出す。
    ''' </summary>
    Public Class cntHeadPanel
        Inherits System.Windows.Forms.UserControl

        Public mcntHP_NAME(11) As String

        Private mlblName(11) As Label

        Public Sub New()
            Dim pnlTop As New FlowLayoutPanel With {.Dock = DockStyle.Top, .Height = 20}
            Dim pnlBottom As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 24, .FlowDirection = FlowDirection.RightToLeft}
            For i As Integer = 0 To 11
                mlblName(i) = New Label With {.AutoSize = True, .Margin = New Padding(4, 2, 8, 0)}
            Next
            mlblName(0).AutoSize = False
            mlblName(0).Dock = DockStyle.Fill
            mlblName(0).TextAlign = ContentAlignment.MiddleCenter
            mlblName(0).Font = New Font(Font.FontFamily, 18, FontStyle.Bold)
            pnlTop.Controls.AddRange(New Control() {mlblName(1), mlblName(2)})
            For i As Integer = 11 To 3 Step -1
                pnlBottom.Controls.Add(mlblName(i))
            Next
            Controls.Add(mlblName(0))
            Controls.Add(pnlTop)
            Controls.Add(pnlBottom)
        End Sub

        Public Sub mcntHP_Init()
            For i As Integer = 0 To 11
                mcntHP_NAME(i) = ""
            Next
            mcntHP_Disp()
        End Sub

        Public Sub mcntHP_Disp()
            For i As Integer = 0 To 11
                mlblName(i).Text = mcntHP_NAME(i)
            Next
        End Sub
    End Class
End Namespace
