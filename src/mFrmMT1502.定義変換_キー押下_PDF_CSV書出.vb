' Turns split definition rows into entries of the shared arrays for checkbox groups, radio groups
' and item definitions, handles keys pressed on the form, and runs the PDF and CSV exports. Both
' exports follow the same steps: set the title, folder, file name and filter on gobjCommDB, call
' pfcCSV_Write_Main, then branch on mintCSV_Write_Status to pick a message number for FncGET_MSG
' and show it with CntFP.cntsubFP_Disp(5). Only when the CSV status is 0 does the program write
' its lines, in this order: a header line, a column title line (fncCSV_Write_Head, which calls
' fncCSV_Write_Title), and then the item rows from fncCSV_Write_Item.
#Region "クラス参照"
Imports System 
Imports System.Math 
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Runtime.InteropServices
#End Region

Partial Public Class mFrmMT1502
    Inherits System.Windows.Forms.Form

    '----------------------
    '   定数
    '----------------------

#Region "チェックボックス データ変換処理"
    ''' <summary>
    ''' チェックボックス定義変換処理(コントロールデータの設定)
    ''' </summary>
    ''' <param name="strData">チェックボックス情報</param>
    ''' <remarks></remarks>
    Private Sub subチェックボックス定義変換処理(ByVal strData() As String, ByVal intI As Integer)

        ' Copies one parsed row into slot intI of gudtチェックボックス項目Data, so that slot must already
        ' exist or the first assignment throws IndexOutOfRangeException. When a field fails to
        ' convert, the fields before it have already been written into the slot. After index 6 the
        ' fields come in six blocks of four (flag, X, Y, text), and block n starts at index 7 +
        ' 4×(n−1), so block 6 reads indexes 27 to 30.
        Dim intIndex As Integer

        intIndex = intI

        ' strData needs at least 31 elements, because index 30 is read last. Index 0 is
        ' never read. CInt and CBool throw InvalidCastException on text that does not convert, so
        ' one bad field stops the whole row.
        gudtチェックボックス項目Data(intIndex).mintFlag = CInt(strData(1))                   '項目有効フラグ
        ' Text fields are stored exactly as they arrive, with no trimming or conversion.
        gudtチェックボックス項目Data(intIndex).mstrGbxNm = strData(2)                   'グループボックス名
        gudtチェックボックス項目Data(intIndex).mintLocationX = CInt(strData(3))               'グループボックスのreflocationX
        gudtチェックボックス項目Data(intIndex).mintLocationY = CInt(strData(4))               'グループボックスのreflocationY
        gudtチェックボックス項目Data(intIndex).mintSizeWidth = CInt(strData(5))               'グループボックスのrefSizeWidth
        gudtチェックボックス項目Data(intIndex).mintSizeHeight = CInt(strData(6))              'グループボックスのrefSizeHeight
        ' CBool accepts "True" or "False" in any letter case, and also numeric text, where "0"
        ' gives False and any other number gives True.
        gudtチェックボックス項目Data(intIndex).mblnchkNm1Flag = CBool(strData(7))             '表示するかどうか
        gudtチェックボックス項目Data(intIndex).mintchkNm1_X = CInt(strData(8))                'ラベルの位置X
        gudtチェックボックス項目Data(intIndex).mintchkNm1_Y = CInt(strData(9))                'ラベルの位置Y
        gudtチェックボックス項目Data(intIndex).mstrchkNm1 = strData(10)                 'ラベルの内容
        gudtチェックボックス項目Data(intIndex).mblnchkNm2Flag = CBool(strData(11))            '表示するかどうか
        gudtチェックボックス項目Data(intIndex).mintchkNm2_X = CInt(strData(12))               'ラベルの位置X
        gudtチェックボックス項目Data(intIndex).mintchkNm2_Y = CInt(strData(13))               'ラベルの位置Y
        gudtチェックボックス項目Data(intIndex).mstrchkNm2 = strData(14)                 'ラベルの内容
        gudtチェックボックス項目Data(intIndex).mblnchkNm3Flag = CBool(strData(15))           '表示するかどうか
        gudtチェックボックス項目Data(intIndex).mintchkNm3_X = CInt(strData(16))              'ラベルの位置X
        gudtチェックボックス項目Data(intIndex).mintchkNm3_Y = CInt(strData(17))              'ラベルの位置Y
        gudtチェックボックス項目Data(intIndex).mstrchkNm3 = strData(18)               'ラベルの内容
        gudtチェックボックス項目Data(intIndex).mblnchkNm4Flag = CBool(strData(19))           '表示するかどうか
        gudtチェックボックス項目Data(intIndex).mintchkNm4_X = CInt(strData(20))              'ラベルの位置X
        gudtチェックボックス項目Data(intIndex).mintchkNm4_Y = CInt(strData(21))           'ラベルの位置Y
        gudtチェックボックス項目Data(intIndex).mstrchkNm4 = strData(22)             'ラベルの内容
        gudtチェックボックス項目Data(intIndex).mblnchkNm5Flag = CBool(strData(23))            '表示するかどうか
        gudtチェックボックス項目Data(intIndex).mintchkNm5_X = CInt(strData(24))           'ラベルの位置X
        gudtチェックボックス項目Data(intIndex).mintchkNm5_Y = CInt(strData(25))           'ラベルの位置Y
        gudtチェックボックス項目Data(intIndex).mstrchkNm5 = strData(26)             'ラベルの内容
        gudtチェックボックス項目Data(intIndex).mblnchkNm6Flag = CBool(strData(27))          '表示するかどうか
        gudtチェックボックス項目Data(intIndex).mintchkNm6_X = CInt(strData(28))          'ラベルの位置X
        gudtチェックボックス項目Data(intIndex).mintchkNm6_Y = CInt(strData(29))          'ラベルの位置Y
        gudtチェックボックス項目Data(intIndex).mstrchkNm6 = strData(30)           'ラベルの内容

    End Sub
#End Region

#Region "ラジオボックス データ変換処理"
    ''' <summary>
    ''' ラジオボックス定義変換処理(コントロールデータの設定)
    ''' </summary>
    ''' <param name="strData">ラジオボックス情報</param>
    ''' <remarks></remarks>
    Private Sub subラジオボックス定義変換処理(ByVal strData() As String, ByVal intI As Integer)
        ' Uses the same field layout and the same parsing rules as the checkbox conversion, but
        ' stores into gudtラジオボックス項目Data(intI). strData needs at least 31 elements, index 0 is not
        ' read, and a field that does not convert throws and leaves the earlier fields of the slot
        ' already overwritten.
        Dim intIndex As Integer

        intIndex = intI

        gudtラジオボックス項目Data(intIndex).mintFlag = CInt(strData(1))                   '項目有効フラグ
        gudtラジオボックス項目Data(intIndex).mstrGbxNm = strData(2)                   'グループボックス名
        gudtラジオボックス項目Data(intIndex).mintLocationX = CInt(strData(3))               'グループボックスのreflocationX
        gudtラジオボックス項目Data(intIndex).mintLocationY = CInt(strData(4))               'グループボックスのreflocationY
        gudtラジオボックス項目Data(intIndex).mintSizeWidth = CInt(strData(5))               'グループボックスのrefSizeWidth
        gudtラジオボックス項目Data(intIndex).mintSizeHeight = CInt(strData(6))              'グループボックスのrefSizeHeight
        gudtラジオボックス項目Data(intIndex).mblnchkNm1Flag = CBool(strData(7))             '表示するかどうか
        gudtラジオボックス項目Data(intIndex).mintchkNm1_X = CInt(strData(8))                'ラベルの位置X
        gudtラジオボックス項目Data(intIndex).mintchkNm1_Y = CInt(strData(9))                'ラベルの位置Y
        gudtラジオボックス項目Data(intIndex).mstrchkNm1 = strData(10)                 'ラベルの内容
        gudtラジオボックス項目Data(intIndex).mblnchkNm2Flag = CBool(strData(11))            '表示するかどうか
        gudtラジオボックス項目Data(intIndex).mintchkNm2_X = CInt(strData(12))               'ラベルの位置X
        gudtラジオボックス項目Data(intIndex).mintchkNm2_Y = CInt(strData(13))               'ラベルの位置Y
        gudtラジオボックス項目Data(intIndex).mstrchkNm2 = strData(14)                 'ラベルの内容
        gudtラジオボックス項目Data(intIndex).mblnchkNm3Flag = CBool(strData(15))           '表示するかどうか
        gudtラジオボックス項目Data(intIndex).mintchkNm3_X = CInt(strData(16))              'ラベルの位置X
        gudtラジオボックス項目Data(intIndex).mintchkNm3_Y = CInt(strData(17))              'ラベルの位置Y
        gudtラジオボックス項目Data(intIndex).mstrchkNm3 = strData(18)               'ラベルの内容
        gudtラジオボックス項目Data(intIndex).mblnchkNm4Flag = CBool(strData(19))           '表示するかどうか
        gudtラジオボックス項目Data(intIndex).mintchkNm4_X = CInt(strData(20))              'ラベルの位置X
        gudtラジオボックス項目Data(intIndex).mintchkNm4_Y = CInt(strData(21))           'ラベルの位置Y
        gudtラジオボックス項目Data(intIndex).mstrchkNm4 = strData(22)             'ラベルの内容
        gudtラジオボックス項目Data(intIndex).mblnchkNm5Flag = CBool(strData(23))            '表示するかどうか
        gudtラジオボックス項目Data(intIndex).mintchkNm5_X = CInt(strData(24))           'ラベルの位置X
        gudtラジオボックス項目Data(intIndex).mintchkNm5_Y = CInt(strData(25))           'ラベルの位置Y
        gudtラジオボックス項目Data(intIndex).mstrchkNm5 = strData(26)             'ラベルの内容
        gudtラジオボックス項目Data(intIndex).mblnchkNm6Flag = CBool(strData(27))          '表示するかどうか
        gudtラジオボックス項目Data(intIndex).mintchkNm6_X = CInt(strData(28))          'ラベルの位置X
        gudtラジオボックス項目Data(intIndex).mintchkNm6_Y = CInt(strData(29))          'ラベルの位置Y
        gudtラジオボックス項目Data(intIndex).mstrchkNm6 = strData(30)           'ラベルの内容

    End Sub
#End Region

#Region "各項目定義データ変換処理"
    ''' <summary>
    ''' 各項目定義変換処理(コントロールデータの設定)
    ''' </summary>
    ''' <param name="strData">各項目定義情報</param>
    ''' <remarks></remarks>
    Private Sub sub各項目定義変換処理(ByVal strData() As String, ByVal intI As Integer)
        ' Fills gudt項目Data(intI) from a row of at least 19 elements: indexes 1 to 18 are read and
        ' index 0 is unused. The name, note text and the two memo fields are kept as text, and
        ' every other field is converted.
        Dim intIndex As Integer

        intIndex = intI

        gudt項目Data(intIndex).mstrName = strData(1)                    'NAME
        gudt項目Data(intIndex).mintFlag = CInt(strData(2))                    'FLAG
        gudt項目Data(intIndex).mintKey = CInt(strData(3))                     'KEY
        gudt項目Data(intIndex).mintPosX = CInt(strData(4))                    'X座標
        gudt項目Data(intIndex).mintPosY = CInt(strData(5))                    'Y座標
        gudt項目Data(intIndex).mintIndex = CInt(strData(6))                   'INDEX値
        gudt項目Data(intIndex).mintTabStop = CInt(strData(7))                 'TABSTOP値
        gudt項目Data(intIndex).mintHome = CInt(strData(8))                    '遷移先
        gudt項目Data(intIndex).mintOrder = CInt(strData(9))                   'ORDER値
        gudt項目Data(intIndex).mintNoteFlag = CInt(strData(10))               '注釈使用
        gudt項目Data(intIndex).mstrNoteContents = strData(11)           '注釈内容
        gudt項目Data(intIndex).mintToTxtFlag = CInt(strData(12))              '項目連動
        ' The two initial-value bounds use CLng, so they accept numbers past Integer range, while
        ' the CInt fields throw OverflowException above 2,147,483,647.
        gudt項目Data(intIndex).mlngInitFrom = CLng(strData(13))               '初期値From
        gudt項目Data(intIndex).mlngInitTo = CLng(strData(14))                 '初期値To
        gudt項目Data(intIndex).mintNnsMaxByte = CInt(strData(15))             '入力最大バイト
        gudt項目Data(intIndex).mintCopyFlag = CInt(strData(16))               '項目コピーフラグ
        gudt項目Data(intIndex).mstrMemo1 = strData(17)                  '備考
        gudt項目Data(intIndex).mstrMemo2 = strData(18)                 '備考
    End Sub
#End Region

#Region "キー押下処理"
    ''' <summary>
    ''' Keys pressed inside child controls reach this handler only when the form's KeyPreview is on.
    ''' Function keys are passed on as 1 to 24: Keys.F1 is 112, so F1 gives 112 − 111 = 1 and F24
    ''' gives 24. Pressing Shift calls cntsubFP_Disp(2). Up and Down move focus backward or forward
    ''' in tab order; the arguments let focus wrap at the ends and enter nested containers.
    ''' </summary>
    Private Sub FrmMT1502_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        '機能キーが押されたかをチェック
        If e.KeyCode = Keys.ShiftKey Then
            'SHIFT
            CntFP.cntsubFP_Disp(2)
        ElseIf e.KeyCode >= Keys.F1 And e.KeyCode <= Keys.F24 Then
            'F1キー～F24キー
            Call CntFP.cntFkey_Down_Chk(e.KeyCode - (Keys.F1 - 1))
        ElseIf e.KeyCode = Keys.Home Then
            'HOMEキー
            Call subタグ処理()
        ElseIf e.KeyCode = Keys.Up Then
            '[↑]キー
            Call Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
        ElseIf e.KeyCode = Keys.Down Then
            '[↓]キー
            Call Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf e.KeyCode = Keys.PageUp Then
            '[Page↑]キー
            If Me.txt店舗From.Enabled = True Then
                ' When the store start box is enabled, stepping backward from txt店舗To lands on the
                ' control just before it in tab order. Otherwise focus steps forward from
                ' txt店舗From, which goes past the disabled box. PageDown steps backward from
                ' gbox_chk_1 in the same way.
                Call Me.SelectNextControl(Me.txt店舗To, False, True, True, True)
            Else
                Call Me.SelectNextControl(Me.txt店舗From, True, True, True, True)
            End If
        ElseIf e.KeyCode = Keys.PageDown Then
            '[Page↓]キー
            Call Me.SelectNextControl(Me.gbox_chk_1, False, True, True, True)

        End If

    End Sub
    ''' <summary>
    ''' Releasing Shift calls cntsubFP_Disp(1), which pairs with the 2 sent on key down. e.Handled
    ''' is set for every key that is released, not only Shift.
    ''' </summary>
    Private Sub FrmMT1502_KeyUp(sender As Object, e As KeyEventArgs) Handles Me.KeyUp
        '機能キーが離されたかをチェック
        If e.KeyCode = Keys.ShiftKey Then
            'SHIFT
            CntFP.cntsubFP_Disp(1)
        End If
        e.Handled = True
    End Sub
#End Region

#Region "PDF書出処理"
    ''' <summary>
    ''' PDF書出処理
    ''' </summary>
    ''' <remarks></remarks>
    Private Function subPDFFile_Out() As Integer

        '********************************************************************************************
        ''#Issue863# 20090929 START *****************************************************
        'ＰＤＦファイル出力
        gobjCommDB.mstrCSV_Write_Title = Replace(Replace(gHeaderTitle, "　", ""), " ", "") & "ＰＤＦ書出し"
        ' Full-width and half-width spaces are both removed from the header title before it goes
        ' into the dialog title and the file name. For example, the title "売上 日報" with program ID
        ' "ABC" gives the name "売上日報_ABC.PDF". The folder is always the PDF path from the ini
        ' settings, with no last-used path as the CSV export has.
        gobjCommDB.mstrCSV_Write_Path = gstrIniPDF_PATH
        gobjCommDB.mstrCSV_Write_Name = Replace(Replace(gHeaderTitle, "　", ""), " ", "") & "_" & gstrPGMID & ".PDF"
        ' The filter text uses the "description|pattern" form.
        gobjCommDB.mstrCSV_Write_Filter = "PDFファイル(*.pdf)|*.PDF"
        gobjCommDB.mstrCSV_Write_Filter_Chk = ".PDF"

        ' The result is read back from mintCSV_Write_Status after the call. Statuses 0, 1 and 2
        ' each have their own message number (29, 21, 23), and any other value uses 20.
        Call gobjCommDB.pfcCSV_Write_Main()
        Select Case gobjCommDB.mintCSV_Write_Status
            Case 0
                With gobjCommDB
                    ' When FncGET_MSG returns False, mcntFPstrMsg keeps its earlier text, but
                    ' cntsubFP_Disp(5) still runs in every branch.
                    If .FncGET_MSG(29, 29) = True Then
                        CntFP.mcntFPstrMsg = .mstrMsg_1
                    End If
                End With
                CntFP.cntsubFP_Disp(5)
            Case 1
                With gobjCommDB
                    If .FncGET_MSG(21, 21) = True Then
                        CntFP.mcntFPstrMsg = .mstrMsg_1
                    End If
                    CntFP.cntsubFP_Disp(5)
                End With
            Case 2
                With gobjCommDB
                    If .FncGET_MSG(23, 23) = True Then
                        CntFP.mcntFPstrMsg = .mstrMsg_1
                    End If
                    CntFP.cntsubFP_Disp(5)
                End With
            Case Else
                With gobjCommDB
                    If .FncGET_MSG(20, 20) = True Then
                        CntFP.mcntFPstrMsg = .mstrMsg_1
                    End If
                    CntFP.cntsubFP_Disp(5)
                End With
        End Select
        ' Returns the same status code the branches above used, so a caller can branch on it in
        ' the same way.
        subPDFFile_Out = gobjCommDB.mintCSV_Write_Status

        '********************************************************************************************
        ''#Issue863# 20090929 END   *****************************************************
    End Function
#End Region

    ''' <summary>
    ''' EXCEL SPREAD用データ取得処理
    ''' </summary>
    ''' <remarks></remarks>
    Private Function fcGet_Exec() As Boolean

        Dim mblnResult As Boolean

        Return mblnResult

    End Function

#Region "メニュー状態制御"
    ''' <summary>
    ''' 権限による機能キー有効無効処理を実行
    ''' </summary>
    ''' <param name="mode"></param>
    ''' <remarks></remarks>
    Private Sub subChangeState(ByVal mode As Integer)
        ' mode 0 sets Fkey(3) to False, and any other value sets it to True. When mbln有効(0) is
        ' False, Fkey 5 to 8 are all set True, and otherwise all False. subFkey_Function is called
        ' only after both settings, so it sees the finished array.
        If mode = 0 Then
            Fkey(3) = False   '排他／解除
        Else
            Fkey(3) = True
        End If
        If mbln有効(0) = False Then
            Fkey(5) = True   '登録
            Fkey(6) = True   'PDF
            Fkey(7) = True   'CSV
            Fkey(8) = True   '削除
        Else
            Fkey(5) = False   '登録
            Fkey(6) = False   'PDF
            Fkey(7) = False   'CSV
            Fkey(8) = False   '削除
        End If

        Call subFkey_Function()
    End Sub
#End Region

    ''' <summary>
    ''' ＣＳＶ書出処理
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub subＣＳＶ書出処理()

        '指定ファイル名重複確認”よろしいですか？”
        With gobjCommDB
            ' Message 26 is loaded and shown before pfcCSV_Write_Main runs, separate from the
            ' result message shown afterwards.
            If .FncGET_MSG(26, 26) = True Then
                CntFP.mcntFPstrMsg = .mstrMsg_1
            End If
        End With

        CntFP.cntsubFP_Disp(5)
        'ＣＳＶファイル出力
        gobjCommDB.mstrCSV_Write_Title = Replace(Replace(gHeaderTitle, "　", ""), " ", "") & "ＣＳＶ書出し"
        ' The last-used folder is chosen only when the flag is exactly 1; any other value falls
        ' back to the default CSV path.
        If gintIniCSV_WRITE_Last = 1 Then
            gobjCommDB.mstrCSV_Write_Path = gstrIniCSV_WRITE_PATHLast
        Else
            gobjCommDB.mstrCSV_Write_Path = gstrIniCSV_WRITE_PATH
        End If
        ' The name ends in lower-case ".csv", while the filter and the check value are written in
        ' upper case.
        gobjCommDB.mstrCSV_Write_Name = Replace(Replace(gHeaderTitle, "　", ""), " ", "") & "_" & gstrPGMID & ".csv"
        gobjCommDB.mstrCSV_Write_Filter = "CSVファイル(*.csv)|*.CSV"
        gobjCommDB.mstrCSV_Write_Filter_Chk = ".CSV"
        Call gobjCommDB.pfcCSV_Write_Main()
        Select Case gobjCommDB.mintCSV_Write_Status
            Case 0
                ' The header must be written before the item rows. If either step fails, this sub
                ' shows no completion message and does not update the last-used path; the header
                ' and title functions show their own MsgBox when a write fails.
                If fncCSV_Write_Head() = True Then
                    If fncCSV_Write_Item() = True Then
                        '"CSVファイル書出し処理が終了しました。"
                        With gobjCommDB
                            If .FncGET_MSG(27, 27) = True Then
                                CntFP.mcntFPstrMsg = .mstrMsg_1
                            End If
                        End With
                        CntFP.cntsubFP_Disp(5)
                        '前回読込みフォルダパス書き込み
                        gstrIniCSV_WRITE_PATHLast = gobjCommDB.mstrCSV_Write_Path   ''CSV書き込みパス（前回使用したパス）
                    End If
                End If
            Case 1
                With gobjCommDB
                    If .FncGET_MSG(21, 21) = True Then
                        CntFP.mcntFPstrMsg = .mstrMsg_1
                    End If
                    CntFP.cntsubFP_Disp(5)
                End With
            Case 2
                With gobjCommDB
                    ' Status 2 shows message 22 here, while the PDF export shows 23 for the same
                    ' status.
                    If .FncGET_MSG(22, 22) = True Then
                        CntFP.mcntFPstrMsg = .mstrMsg_1
                    End If
                    CntFP.cntsubFP_Disp(5)
                End With
            Case Else
                With gobjCommDB
                    If .FncGET_MSG(20, 20) = True Then
                        CntFP.mcntFPstrMsg = .mstrMsg_1
                    End If
                    CntFP.cntsubFP_Disp(5)
                End With
        End Select

    End Sub

    ''' <summary>
    ''' ＣＳＶ書出し用ヘッダ部の作成・出力処理
    ''' </summary>
    ''' <remarks></remarks>
    Private Function fncCSV_Write_Head() As Boolean

        ' The header line removes only full-width spaces, keeping half-width ones, unlike the file
        ' name, and ends in CRLF. For example, "売上 日報" with program ID "ABC" gives "売上 日報(ABC)".
        ' This call passes False as the second argument, while the title line passes True.
        Dim strData As String
        strData = Replace(gHeaderTitle, "　", "") & "(" & gstrPGMID & ")" & vbCrLf
        ' The column title line is written only after the header line succeeds, and the function
        ' then returns the title line's result.
        If gobjCommDB.pfcCSV_Write_Item(gstrPGMID, False, strData) = True Then
            If fncCSV_Write_Title() = True Then
                fncCSV_Write_Head = True
            Else
                fncCSV_Write_Head = False
            End If
        Else
            With gobjCommDB
                If .FncGET_MSG(20, 20) = True Then
                    MsgBox(.mstrMsg_1)
                End If
            End With
            fncCSV_Write_Head = False
        End If

    End Function

    ''' <summary>
    ''' ＣＳＶ書出し用タイトル部の作成・出力処理
    ''' </summary>
    ''' <remarks></remarks>
    Private Function fncCSV_Write_Title() As Boolean

        Dim strData As String
        strData = ""

        ' gintRbnFlag1 is checked first, so when both flags are 1 the department columns are used.
        ' When neither flag is 1, the four leading columns are left out and the line starts at
        ' 売上高＿日計.
        If gintRbnFlag1 = 1 Then
            '部門ごと
            strData = "店舗,店舗名称,部門,部門名称,"
        ElseIf gintRbnFlag2 = 1 Then
            'グループごと
            strData = "店舗,店舗名称,ｸﾞﾙｰﾌﾟ,ｸﾞﾙｰﾌﾟ名称,"
        End If

        strData = strData & "売上高＿日計,点数＿日計,客数＿日計,値引高＿日計,"
        strData = strData & "売上高＿月累計,客数＿月累計,値引高＿月累計,"
        strData = strData & "構成比＿月累計,前年比＿月累計,達成率＿月累計,"
        ' 14 fixed columns follow the optional four, making 18 when a grouping is chosen, and the
        ' last column has no trailing comma.
        strData = strData & "粗利額＿月累計,粗利率＿月累計,在庫高＿月累計,構成比（在庫）＿月累計"

        ' A failed write shows message 20 in a MsgBox rather than through CntFP, and then returns
        ' False so the header step fails too.
        If gobjCommDB.pfcCSV_Write_Item(gstrPGMID, True, strData) = True Then
            fncCSV_Write_Title = True
        Else
            With gobjCommDB
                If .FncGET_MSG(20, 20) = True Then
                    MsgBox(.mstrMsg_1)
                End If
            End With
            fncCSV_Write_Title = False
        End If


    End Function

End Class
