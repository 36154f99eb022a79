''' <summary>
''' Sets up a settings screen, then demands a password before it can be used. When the form is first
''' shown it names the header and enables F1, F3 and F12 on the function-key panel. It then copies
''' the enabled flags, draws the panel and only after that runs the password check. Form key presses
''' are turned into panel key numbers, and the panel's key event closes the form on F1.
''' </summary>
Public Class FrmMT1502_設定

    Private Fkey(24) As Boolean

    Private Const F終了 As Integer = 1
    Private Const F中止 As Integer = 3

    Private Const F実行 As Integer = 12


    '-20080326-↓
#Region "初期処理"
    Private Sub FrmMT1502_設定_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Dim i As Integer

        CntHP.mcntHP_Init()
        CntFP.mcntFP_Init()

        CntHP.mcntHP_NAME(0) = "部門別売上日報　設定"
        CntHP.mcntHP_Disp()

        CntFP.mcntFPintF_FUNC(0) = True
        CntFP.mcntFPintF_FUNC(F終了) = True      'F1
        CntFP.mcntFPstrL_NAME(F終了) = "F1"
        CntFP.mcntFPstrB_NAME(F終了) = "終了"
        CntFP.mcntFPcolBColor(F終了) = Color.LightCoral
        CntFP.mcntFPcolFColor(F終了) = Color.Black
        CntFP.mcntFPintF_FUNC(F中止) = True     'F3
        CntFP.mcntFPstrL_NAME(F中止) = "F3"
        CntFP.mcntFPstrB_NAME(F中止) = "中止"
        CntFP.mcntFPcolBColor(F中止) = Color.LightPink
        CntFP.mcntFPcolFColor(F中止) = Color.Red
        CntFP.mcntFPintF_FUNC(F実行) = True      'F12
        CntFP.mcntFPstrL_NAME(F実行) = "F12"
        CntFP.mcntFPstrB_NAME(F実行) = "実行"
        CntFP.mcntFPcolBColor(F実行) = Color.WhiteSmoke
        CntFP.mcntFPcolFColor(F実行) = Color.DarkGreen

        ' Copies the flags for keys 1 to 24 only after all three keys are enabled, so Fkey matches
        ' what the panel draws; slot 0 is never copied.
        For i = 1 To 24
            Fkey(i) = CntFP.mcntFPintF_FUNC(i)
        Next i
        CntFP.cntsubFP_Disp(1)

        Call sub処理開始()

    End Sub

#End Region

    Private Sub FrmMT1502_設定_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode >= Keys.F1 And e.KeyCode <= Keys.F12 Then
            ' Offsetting from F1 maps F1 to F12 onto panel numbers 1 to 12, e.g. F12 gives 12,
            ' matching F終了, F中止 and F実行.
            CntFP.cntFkey_Down_Chk(e.KeyCode - (Keys.F1 - 1))
        End If
    End Sub

    Private Sub CntFP_cntFkey_Down(ByVal e As Integer) Handles CntFP.cntFkey_Down
        Select Case e
            Case F終了
                Me.Close()
            Case F中止
            Case F実行
        End Select
    End Sub

    '-20080326-↑
    '--------------------------------------------------------------------------------------------------------------------
    '初期処理開始
    Private Sub sub処理開始()
        'パスワードチェック
        'パスワード入力
        gobjPassWord.ShowDialog()

        ' Runs once the modal dialog returns; any mismatch closes this form at once.
        If gobjPassWord.mintPassWord <> gintIniSuperPassWord Then
            MsgBox("パスワードが違います。処理を終了します。")
            Me.Close()
        End If

    End Sub
End Class
