''' <summary>担当者変更（Shift+F1）と設定画面（Shift+F5）のパスワード</summary>
Public Class PasswordTests
    Implements IDisposable

    ''' <summary>閉じる時に書き戻した担当者を、次のテストのために最初の設定ファイルへ戻す。</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' xUnit disposes the test class instance after each test, so every test here ends with the
        ' settings file restored, the definition file removed and the shared objects recreated.
        subTest_初期化()
    End Sub

    ''' <summary>担当者のマスタ検索（Home 14）で intCd を選んだことにして閉じる。</summary>
    Private Function fnc担当者検索(ByVal intCd As Integer) As Func(Of Form, Boolean)
        Return Function(frm)
                   ' The answer returns False for any modal that is not the search with master
                   ' number 14, so the sequencing helper keeps waiting instead of consuming this
                   ' step.
                   Dim frmMs = TryCast(frm, frmMASTER_GET.mfrmMASTER_GET)
                   If frmMs Is Nothing OrElse frmMs.mintInMaster <> 14 Then Return False
                   ' Setting the out flag and code before Close reproduces what the search returns
                   ' when the user picks a row.
                   frmMs.mblnOutFlag = True
                   frmMs.mlngOutCD = intCd
                   frmMs.Close()
                   Return True
               End Function
    End Function

    ''' <summary>
    ''' パスワード画面に strPassWord を打って OK。開いた時の入力欄を lstMsg に残す。blnMsgBox なら続く
    ''' メッセージボックスにも答え、その文と題を lstMsg に足す。
    ''' </summary>
    Private Function fncパスワード(ByVal strPassWord As String, ByVal lstMsg As List(Of String), ByVal blnMsgBox As Boolean) As Func(Of Form, Boolean)
        Return Function(frm)
                   If TypeOf frm IsNot cls共通処理.mfrmPassWord Then Return False
                   Dim txt As TextBox = fncControls(frm).OfType(Of TextBox).First()
                   ' The box content is recorded at the moment the dialog opens, so a test can
                   ' prove that an earlier entry was cleared.
                   lstMsg.Add("入力欄:" & txt.Text)
                   txt.Text = strPassWord
                   ' The message-box responder must be armed before the click, because the message
                   ' opens modally from inside it. The owner to exclude is the settings form if
                   ' one is open, otherwise Nothing.
                   If blnMsgBox Then subMsgBox応答(Application.OpenForms.OfType(Of FrmMT1502_設定).FirstOrDefault(), lstMsg)
                   ' The first Button in the dialog is clicked as the OK button.
                   fncControls(frm).OfType(Of Button).First().PerformClick()
                   Return True
               End Function
    End Function

    ''' <summary>モーダル画面に順に答える。</summary>
    Private Sub sub順に応答(ByVal frmOwner As Form, ByVal ParamArray objAnswers() As Func(Of Form, Boolean))
        ' intStep is captured by the closure and shared across timer ticks. Each visible modal is
        ' offered to the current answer only, and the step advances only when that answer returns
        ' True.
        Dim intStep As Integer = 0
        subDialog応答(frmOwner, Function(frm)
                                 If objAnswers(intStep)(frm) Then intStep += 1
                                 ' The responder stops once every answer has handled a dialog. For
                                 ' example, with two answers, after the search returns True the
                                 ' step is 1 and polling continues; after the password it is 2 and
                                 ' the timer stops.
                                 Return intStep = objAnswers.Length
                             End Function)
    End Sub

    <Fact>
    Public Sub 担当者変更_パスワード違いは警告で元の担当者_正しければ切替わる()
        Dim frm As mFrmMT1502 = fnc画面起動()
        Try
            Dim lstMsg As New List(Of String)
            sub順に応答(frm, fnc担当者検索(2), fncパスワード("1111", lstMsg, True))
            ' 13 is Shift+F1 per subKey's numbering.
            subKey(frm, 13)
            subDoEvents()
            Assert.Equal({"入力欄:", "パスワードが違います。|警告"}, lstMsg)
            Assert.Equal("00001", frm.CntHP.mcntHP_NAME(8))
            Assert.Equal("佐藤一郎", frm.CntHP.mcntHP_NAME(9))
            Assert.Equal(1, glngIni担当者)

            lstMsg.Clear()
            '警告を閉じたら利用者は入力欄に戻る（ウィンドウマネージャーのない Xvfb では手前に戻らないので入れる）
            fncControl(Of TextBox)(frm, "txt店舗From").Focus()
            subDoEvents()
            ' The search has to be answered again because each change of person reopens it before
            ' the password prompt.
            sub順に応答(frm, fnc担当者検索(2), fncパスワード("1234", lstMsg, False))
            subKey(frm, 13)
            subDoEvents()
            Assert.Equal({"入力欄:"}, lstMsg)        '前回の入力は消えている
            Assert.Equal("00002", frm.CntHP.mcntHP_NAME(8))
            Assert.Equal("鈴木花子", frm.CntHP.mcntHP_NAME(9))
            Assert.Equal(2, glngIni担当者)
        Finally
            frm.Close()
        End Try
    End Sub

    <Fact>
    Public Sub 担当者変更_パスワードなしは聞かずに切替わり_終了で書き戻して次の起動で出る()
        Dim frm As mFrmMT1502 = fnc画面起動()
        Dim blnPassWord As Boolean = False
        ' The handler is attached to the shared password form, so any showing is recorded and
        ' closed at once instead of blocking the test.
        AddHandler gobjPassWord.Shown, Sub()
                                           blnPassWord = True
                                           gobjPassWord.Close()
                                       End Sub
        ' Only the search is answered; if a password prompt appeared, the handler above would
        ' catch it.
        sub順に応答(frm, fnc担当者検索(3))
        subKey(frm, 13)
        subDoEvents()
        Assert.False(blnPassWord)
        Assert.Equal("00003", frm.CntHP.mcntHP_NAME(8))
        Assert.Equal("高橋次郎", frm.CntHP.mcntHP_NAME(9))
        ' F1 closes the form, which writes the chosen person back to the settings file.
        subKey(frm, 1)
        Assert.Contains("<Xml担当者>00003</Xml担当者>", File.ReadAllText(gstrIniFile))

        '次の起動（書き戻した設定ファイルのまま）
        Dim strIni As String = File.ReadAllText(gstrIniFile)
        subTest_初期化(True)
        File.WriteAllText(gstrIniFile, strIni)
        ' The form is built directly because fnc画面起動 would reset the settings file again.
        frm = New mFrmMT1502
        frm.Show()
        subDoEvents()
        Try
            Assert.Equal("00003", frm.CntHP.mcntHP_NAME(8))
            Assert.Equal("高橋次郎", frm.CntHP.mcntHP_NAME(9))
        Finally
            frm.Close()
        End Try
    End Sub

    <Fact>
    Public Sub 設定画面_管理者パスワード違いは閉じ_正しければ開いたままでF1で閉じる()
        Dim frm As mFrmMT1502 = fnc画面起動()
        Try
            Dim lstMsg As New List(Of String)
            sub順に応答(frm, fncパスワード("1234", lstMsg, True))
            subKey(frm, 17)
            ' Only the text before "|" is compared, so the message-box caption is ignored here.
            Assert.Equal({"入力欄:", "パスワードが違います。処理を終了します。"}, lstMsg.Select(Function(s) s.Split("|"c)(0)))
            ' After the failed admin password, no settings form remains open.
            Assert.Empty(Application.OpenForms.OfType(Of FrmMT1502_設定))

            '正しいパスワード：ヘッダーとキーが描かれて開いたまま、F1 で閉じる
            lstMsg.Clear()
            Dim frm設定 As FrmMT1502_設定 = Nothing
            Dim strHeader As String = ""
            Dim blnF1 As Boolean = False
            ' Two steps: the password dialog, then the settings form itself. The settings form is
            ' read while it is still open, then closed through its own panel with F1.
            sub順に応答(frm, fncパスワード("9999", lstMsg, False),
                        Function(f)
                            frm設定 = TryCast(f, FrmMT1502_設定)
                            If frm設定 Is Nothing Then Return False
                            strHeader = frm設定.CntHP.mcntHP_NAME(0)
                            blnF1 = frm設定.CntFP.mcntFPintF_FUNC(1)
                            frm設定.CntFP.cntFkey_Down_Chk(1)
                            Return True
                        End Function)
            subKey(frm, 17)
            Assert.Equal({"入力欄:"}, lstMsg)
            Assert.Equal("部門別売上日報　設定", strHeader)
            Assert.True(blnF1)
            Assert.False(frm設定.Visible)
        Finally
            frm.Close()
        End Try
    End Sub
End Class
