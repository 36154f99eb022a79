' 外部ライブラリ NnsTextBox の代替（スタブ）。入力モード付きテキストボックスの、このプログラムが呼ぶ部分だけを持つ。
Namespace NnsTextBox
    Public Class NnsTextBox
        Inherits System.Windows.Forms.TextBox

        Public Enum USE_MODE
            COMMON = 0
            NUMERIC_ONLY = 1
            [DATE] = 2
            DATE_YYYYMM = 3
        End Enum

        Public Enum CHAR_MODE
            COMMON = 0
        End Enum

        ''' <summary>False の間は全ボックスの出口チェックを止める（終了・中止キーの上にマウスがある時など）</summary>
        Public Shared NnsExitCheckSh As Boolean = True

        Public Property NnsMode As USE_MODE = USE_MODE.COMMON
        Public Property NnsCharMode As CHAR_MODE = CHAR_MODE.COMMON
        Public Property NnsDecimal As Integer
        Public Property NnsDefault As String = ""
        Public Property NnsErrValue As Boolean
        Public Property NnsExitCheck As Boolean = True
        Public Property NnsFormat As String = ""
        Public Property NnsMaxByte As Integer
        Public Property NnsMaxValue As Decimal
        Public Property NnsMinValue As Decimal
        Public Property NnsMsg As String = ""
        Public Property NnsNextFocus As Boolean
        Public Property NnsOnlyChar As String = ""
        Public Property NnsSelAll As Boolean
        Public Property Nnsﾏｲﾅｽ As Boolean

        Private Shared ReadOnly mencSJIS As System.Text.Encoding = System.Text.Encoding.GetEncoding("Shift_JIS")
        Private mtipMsg As ToolTip

#Region "入力"
        ''' <summary>入って来た時、NnsSelAll なら全選択する。</summary>
        Protected Overrides Sub OnEnter(ByVal e As EventArgs)
            MyBase.OnEnter(e)
            If NnsSelAll Then SelectAll()
        End Sub

        ''' <summary>モードに合わない文字と NnsMaxByte（Shift_JIS）を超える文字を受け付けない。</summary>
        Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
            MyBase.OnKeyPress(e)
            If e.Handled OrElse Char.IsControl(e.KeyChar) Then Exit Sub

            Dim blnOK As Boolean
            Select Case NnsMode
                Case USE_MODE.NUMERIC_ONLY
                    blnOK = Char.IsDigit(e.KeyChar) OrElse (e.KeyChar = "-"c AndAlso Nnsﾏｲﾅｽ) OrElse (e.KeyChar = "."c AndAlso NnsDecimal > 0)
                Case USE_MODE.DATE, USE_MODE.DATE_YYYYMM
                    blnOK = Char.IsDigit(e.KeyChar) OrElse e.KeyChar = "/"c
                Case Else
                    blnOK = True
            End Select
            If blnOK AndAlso NnsMaxByte > 0 Then
                Dim strNew As String = Text.Remove(SelectionStart, SelectionLength).Insert(SelectionStart, e.KeyChar)
                blnOK = mencSJIS.GetByteCount(strNew) <= NnsMaxByte
            End If
            If Not blnOK Then e.Handled = True
        End Sub

        ''' <summary>Enter で、NnsNextFocus なら次のコントロールへ進む（フォームの KeyDown の後）。</summary>
        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            If e.KeyCode = Keys.Enter AndAlso NnsNextFocus AndAlso Not e.Handled Then
                e.SuppressKeyPress = True
                If FindForm() IsNot Nothing Then FindForm().SelectNextControl(Me, Not e.Shift, True, True, True)
            End If
        End Sub
#End Region

#Region "出口チェック"
        ''' <summary>フォームの LostFocus より先に値を調べ、NnsErrValue を立てる。</summary>
        Protected Overrides Sub OnLostFocus(ByVal e As EventArgs)
            subExitCheck()
            MyBase.OnLostFocus(e)
        End Sub

        ''' <summary>
        ''' 数値は NnsMinValue～NnsMaxValue、日付・年月は暦にある日か。正しければ NnsFormat で整え、
        ''' 誤りなら NnsMsg を出してフォーカスを戻す。
        ''' </summary>
        Private Sub subExitCheck()
            NnsErrValue = False
            If Not (NnsExitCheck AndAlso NnsExitCheckSh) OrElse Text = "" Then Exit Sub

            Dim strNum As String = Text.Replace("/", "")
            Select Case NnsMode
                Case USE_MODE.NUMERIC_ONLY
                    Dim decValue As Decimal
                    If Decimal.TryParse(Text, decValue) AndAlso decValue >= NnsMinValue AndAlso decValue <= NnsMaxValue Then
                        If NnsFormat <> "" Then Text = Format(decValue, NnsFormat)
                    Else
                        NnsErrValue = True
                    End If
                Case USE_MODE.DATE
                    If strNum Like "########" AndAlso IsDate(Format(CLng(strNum), "0000/00/00")) Then
                        Text = Format(CLng(strNum), "0000/00/00")
                    Else
                        NnsErrValue = True
                    End If
                Case USE_MODE.DATE_YYYYMM
                    If strNum Like "######" AndAlso IsDate(Format(CLng(strNum) * 100 + 1, "0000/00/00")) Then
                        Text = Format(CLng(strNum), "0000/00")
                    Else
                        NnsErrValue = True
                    End If
            End Select

            If NnsErrValue Then
                If mtipMsg Is Nothing Then mtipMsg = New ToolTip
                mtipMsg.Show(NnsMsg, Me, 0, Height, 3000)
                BeginInvoke(New MethodInvoker(AddressOf subErrFocus))
            End If
        End Sub

        Private Sub subErrFocus()
            If Not IsDisposed AndAlso CanFocus Then
                Focus()
                SelectAll()
            End If
        End Sub
#End Region

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing AndAlso mtipMsg IsNot Nothing Then mtipMsg.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class
End Namespace
