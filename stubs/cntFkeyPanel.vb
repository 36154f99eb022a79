' 外部ライブラリ cntFkeyPanel の代替（スタブ）。ファンクションキーパネルの、このプログラムが呼ぶ部分だけを持つ。
Namespace cntFkeyPanel
    ''' <summary>
    ''' F1～F12 のキーを一列に並べ、その上にメッセージ行と進捗バーを置く。
    ''' 添字 1～12 が１行目、13～24 が２行目（Shift の間 F1～F12 の位置に出る）。
    ''' </summary>
    Public Class cntFkeyPanel
        Inherits System.Windows.Forms.UserControl

        Public Event cntFkey_Down(ByVal e As Integer)
        Public Event cntFkey_Mouse(ByVal blnOn As Boolean, ByVal e As Integer)

        Public mcntFPintF_FUNC(24) As Boolean
        Public mcntFPstrL_NAME(24) As String
        Public mcntFPstrB_NAME(24) As String
        Public mcntFPcolBColor(24) As Color
        Public mcntFPcolFColor(24) As Color
        Public mcntFPstrMsg As String = ""
        Public mcntFPintPbar(1) As Integer

        Private mlblMsg As New Label
        Private mpbrBar As New ProgressBar
        Private mbtnKey(12) As Button
        Private mintRow As Integer = 1              '表示中の行（1:１行目 2:Shift の２行目）

        Public Sub New()
            SuspendLayout()
            mlblMsg.ForeColor = Color.Red
            mlblMsg.Font = New Font(Font.FontFamily, 11, FontStyle.Bold)
            mlblMsg.TextAlign = ContentAlignment.MiddleLeft
            Controls.Add(mlblMsg)
            mpbrBar.Visible = False
            Controls.Add(mpbrBar)
            For i As Integer = 1 To 12
                mbtnKey(i) = New Button
                mbtnKey(i).TabStop = False
                mbtnKey(i).Font = New Font(Font.FontFamily, 10, FontStyle.Bold)
                mbtnKey(i).Enabled = False
                AddHandler mbtnKey(i).Click, AddressOf subKey_Click
                AddHandler mbtnKey(i).MouseEnter, AddressOf subKey_MouseEnter
                AddHandler mbtnKey(i).MouseLeave, AddressOf subKey_MouseLeave
                Controls.Add(mbtnKey(i))
            Next
            ResumeLayout()
        End Sub

        ''' <summary>キーの設定・メッセージ・進捗をすべて消す。</summary>
        Public Sub mcntFP_Init()
            For i As Integer = 0 To 24
                mcntFPintF_FUNC(i) = False
                mcntFPstrL_NAME(i) = ""
                mcntFPstrB_NAME(i) = ""
                mcntFPcolBColor(i) = Color.Empty
                mcntFPcolFColor(i) = Color.Empty
            Next
            mcntFPstrMsg = ""
            mcntFPintPbar(0) = 0
            mcntFPintPbar(1) = 0
            cntsubFP_Disp(1)
            cntsubFP_Disp(5)
            cntsubFP_Disp(6)
        End Sub

        ''' <summary>1:１行目 2:２行目（Shift）のキー 5:メッセージ行 6:進捗バー（最大 0 なら隠す）を描き直す。</summary>
        Public Sub cntsubFP_Disp(ByVal intType As Integer)
            Select Case intType
                Case 1, 2
                    mintRow = intType
                    For k As Integer = 1 To 12
                        Dim i As Integer = k + (mintRow - 1) * 12
                        With mbtnKey(k)
                            .Tag = i
                            .Text = Trim(mcntFPstrL_NAME(i)) & vbCrLf & mcntFPstrB_NAME(i)
                            .BackColor = If(mcntFPcolBColor(i).IsEmpty, SystemColors.Control, mcntFPcolBColor(i))
                            .ForeColor = If(mcntFPcolFColor(i).IsEmpty, SystemColors.ControlText, mcntFPcolFColor(i))
                            .Enabled = mcntFPintF_FUNC(i)
                        End With
                    Next
                Case 5
                    mlblMsg.Text = mcntFPstrMsg
                    mlblMsg.Refresh()
                Case 6
                    If mcntFPintPbar(0) <= 0 Then
                        mpbrBar.Visible = False
                    Else
                        mpbrBar.Maximum = mcntFPintPbar(0)
                        mpbrBar.Value = Math.Max(0, Math.Min(mcntFPintPbar(1), mcntFPintPbar(0)))
                        mpbrBar.Visible = True
                        mpbrBar.Refresh()
                    End If
            End Select
        End Sub

        ''' <summary>キー intKey（Shift の２行目表示中なら F1～F12 は 13～24）が有効なら cntFkey_Down を起こす。</summary>
        Public Sub cntFkey_Down_Chk(ByVal intKey As Integer)
            If mintRow = 2 AndAlso intKey >= 1 AndAlso intKey <= 12 Then intKey += 12
            If intKey >= 1 AndAlso intKey <= 24 AndAlso mcntFPintF_FUNC(intKey) Then RaiseEvent cntFkey_Down(intKey)
        End Sub

#Region "キーのクリック・マウス"
        Private Sub subKey_Click(ByVal sender As Object, ByVal e As EventArgs)
            Dim intKey As Integer = CInt(CType(sender, Button).Tag)
            If mcntFPintF_FUNC(intKey) Then RaiseEvent cntFkey_Down(intKey)
        End Sub

        Private Sub subKey_MouseEnter(ByVal sender As Object, ByVal e As EventArgs)
            RaiseEvent cntFkey_Mouse(True, CInt(CType(sender, Button).Tag))
        End Sub

        Private Sub subKey_MouseLeave(ByVal sender As Object, ByVal e As EventArgs)
            RaiseEvent cntFkey_Mouse(False, CInt(CType(sender, Button).Tag))
        End Sub
#End Region

        ''' <summary>上 1/4 にメッセージ行と進捗バー、下にキー 12 個（４個ごとに隙間）。</summary>
        Protected Overrides Sub OnLayout(ByVal e As LayoutEventArgs)
            MyBase.OnLayout(e)
            If mbtnKey(12) Is Nothing Then Exit Sub
            Dim intMsgH As Integer = ClientSize.Height \ 4
            Dim intGap As Integer = 8
            Dim intW As Integer = (ClientSize.Width - 4 - intGap * 2) \ 12
            mlblMsg.SetBounds(2, 0, ClientSize.Width * 2 \ 3, intMsgH)
            mpbrBar.SetBounds(ClientSize.Width * 2 \ 3 + 4, 2, ClientSize.Width \ 3 - 8, intMsgH - 4)
            For k As Integer = 1 To 12
                mbtnKey(k).SetBounds(2 + (k - 1) * intW + ((k - 1) \ 4) * intGap, intMsgH + 2, intW - 2, ClientSize.Height - intMsgH - 4)
            Next
        End Sub
    End Class
End Namespace
