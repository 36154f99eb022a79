' Lays out a range-entry filter screen from configuration arrays that are filled before this
' routine runs. gudt項目Data supplies one row per item: a caption label, From and To text boxes,
' combo boxes, and name and note labels. gudtチェックボックス項目Data and gudtラジオボックス項目Data supply two
' check-box groups and two radio-button groups. The single routine first takes the header title
' from entry 0. It then walks the item entries and, for each one flagged ON, copies its caption,
' tab order, input length, position, visibility and initial value onto the matching controls.
' Finally it configures the four groups. It only reads the arrays and writes control properties,
' so it can be rerun after the arrays change.
Option Strict Off
Option Explicit On

Partial Public Class mFrmMT1502
    Inherits System.Windows.Forms.Form

#Region "処理・サブルーチン"

#Region "項目制御"

    ' //  -------------------------------------------------------------------------------
    ' //　NAME　　: sub画面項目セット処理
    ' //　         着目しているRecordの情報をセットする
    ' //  　RENEW 　2010/09/28 v1.31
    ' //  ------------------------------------------------------------------------------- 
    Private Sub sub画面項目セット処理()
        ' p selects which item row is being configured. iCnt holds the array index, which equals p
        ' inside the loop. After the loop, iCnt is reused as 1 and 2 to pick the check-box and
        ' radio-button group entries.
        Dim p As Integer
        Dim iCnt As Integer

        ' Entry 0 of gudt項目Data is used only for this title, because the item loop below starts at
        ' 1. RTrim strips trailing spaces only, so a fixed-width memo such as "Sales   " becomes
        ' "Sales" while leading spaces stay.
        gHeaderTitle = RTrim(gudt項目Data(0).mstrMemo1)


        '  該当する画面項目制御処理。
        '    -> mintFlag = 0 の場合、対象項目を非表示に設定。 1 の場合、項目名称等の設定処理

        '  画面項目制御処理で利用する繰り返しをループ
        For p = 1 To CInt(mintMax_項目 / 2)
            ' The loop runs from 1 to half of mintMax_項目. CInt rounds a .5 result to the even
            ' integer: 26 gives 13, 27 gives 14 (13.5 rounds up to even 14), and 25 gives 12 (12.5
            ' rounds down to even 12). Every entry from 1 up to that bound must exist in
            ' gudt項目Data, or the indexing below throws. iCnt simply copies p, so the array index
            ' and the Case value always match.
            iCnt = p
            '      >>>2005/09/16 0:14  Debug ４画面のコーディング後、コントロールの増減処理とコーディングで
            '      　対応するとあそこに対して修正で分かりづらくなるため、別コーディングを設ける。
            Select Case p
                ' Each Case compares p with a C_ constant. A p that equals no constant configures
                ' nothing. A row's controls change only when its entry's mintFlag equals
                ' pFlag.cFlag_ON. A row whose flag is off keeps whatever visibility and text it
                ' already had, because this routine does not hide it. Here the store row is
                ' special because its initial value and its lock state also depend on gintIni処理店舗.
                Case C_店舗  ' 店舗
                    If (gudt項目Data(iCnt).mintFlag = pFlag.cFlag_ON) Then
                        '  項目設定処理に対象の名称をセット
                        lbl店舗.Text = gudt項目Data(iCnt).mstrName
                        ' Each item takes two consecutive tab positions derived from its
                        ' mintIndex: From gets mintIndex*2-1 and To gets mintIndex*2. For example,
                        ' mintIndex 3 gives tab indexes 5 and 6, and mintIndex 1 gives 1 and 2.
                        ' Items with distinct mintIndex values therefore never share a TabIndex,
                        ' and tab order follows mintIndex rather than screen position.
                        txt店舗From.TabIndex = gudt項目Data(iCnt).mintIndex * 2 - 1
                        ' CBool turns 0 into False and any other number into True. The same
                        ' setting is applied to both boxes, so a row is either fully in the tab
                        ' order or fully skipped by Tab.
                        txt店舗From.TabStop = CBool(gudt項目Data(iCnt).mintTabStop)
                        txt店舗To.TabIndex = gudt項目Data(iCnt).mintIndex * 2
                        txt店舗To.TabStop = CBool(gudt項目Data(iCnt).mintTabStop)

                        ' The same configured length goes to both the custom NnsMaxByte property
                        ' and the standard MaxLength. The standard MaxLength caps the number of
                        ' characters typed, so a value of 5 stops input at five characters in each
                        ' box.
                        txt店舗From.NnsMaxByte = gudt項目Data(iCnt).mintNnsMaxByte
                        txt店舗To.NnsMaxByte = gudt項目Data(iCnt).mintNnsMaxByte

                        txt店舗From.MaxLength = gudt項目Data(iCnt).mintNnsMaxByte
                        txt店舗To.MaxLength = gudt項目Data(iCnt).mintNnsMaxByte


                        ' Every control on the row gets the same Top, taken from mintPosY, so they
                        ' line up on one line.
                        lbl店舗.Top = gudt項目Data(iCnt).mintPosY
                        txt店舗From.Top = gudt項目Data(iCnt).mintPosY
                        cbo店舗From.Top = gudt項目Data(iCnt).mintPosY

                        lbl店舗から.Top = gudt項目Data(iCnt).mintPosY
                        txt店舗To.Top = gudt項目Data(iCnt).mintPosY
                        cbo店舗To.Top = gudt項目Data(iCnt).mintPosY

                        ' Horizontal placement is mintPosX plus the fixed column offsets C_Left_A
                        ' to C_Left_E. Changing one offset moves that column on every row at once.
                        ' For example, with mintPosX 20 the caption sits at 20 and the From box at
                        ' 20 + C_Left_A.
                        lbl店舗.Left = gudt項目Data(iCnt).mintPosX
                        txt店舗From.Left = gudt項目Data(iCnt).mintPosX + C_Left_A
                        cbo店舗From.Left = gudt項目Data(iCnt).mintPosX + C_Left_B


                        ' The "から" label goes at offset C, the To box at offset D and its combo
                        ' box at offset E, mirroring the From side at offsets A and B.
                        lbl店舗から.Left = gudt項目Data(iCnt).mintPosX + C_Left_C
                        txt店舗To.Left = gudt項目Data(iCnt).mintPosX + C_Left_D
                        cbo店舗To.Left = gudt項目Data(iCnt).mintPosX + C_Left_E


                        ' The name and note labels sit 28 pixels below the row's Top. NmFrom and
                        ' Note share the From column (offset A), so they occupy the same spot.
                        ' That is why the note branch below hides the name labels when it shows a
                        ' note.
                        lbl店舗NmFrom.Top = gudt項目Data(iCnt).mintPosY + 28
                        lbl店舗NmTo.Top = gudt項目Data(iCnt).mintPosY + 28
                        lbl店舗Note.Top = gudt項目Data(iCnt).mintPosY + 28
                        lbl店舗NmFrom.Left = gudt項目Data(iCnt).mintPosX + C_Left_A
                        lbl店舗NmTo.Left = gudt項目Data(iCnt).mintPosX + C_Left_D
                        lbl店舗Note.Left = gudt項目Data(iCnt).mintPosX + C_Left_A


                        ' The labels are emptied each time the routine runs, so no name or note
                        ' text carries over from a previous layout. Only the note branch refills
                        ' Note.
                        lbl店舗NmFrom.Text = ""
                        lbl店舗NmTo.Text = ""
                        lbl店舗Note.Text = ""

                        ' Only the From side is shown unconditionally. The To side (から label, To
                        ' box and combo box) is shown only in the initial-value branch further
                        ' down.
                        lbl店舗.Visible = True
                        txt店舗From.Visible = True
                        cbo店舗From.Visible = True
                        lbl店舗NmFrom.Visible = True

                        ' mintNoteFlag chooses among three outcomes. Value 2 changes nothing, so
                        ' NmFrom stays visible from the line above and NmTo keeps its prior state.
                        ' Value 1 shows the configured note text and hides both name labels. Any
                        ' other value shows NmFrom, and shows NmTo only when the row has a To side
                        ' (mintToTxtFlag 1).
                        If gudt項目Data(iCnt).mintNoteFlag = 2 Then
                        ElseIf gudt項目Data(iCnt).mintNoteFlag = 1 Then
                            lbl店舗Note.Visible = True
                            lbl店舗Note.Text = gudt項目Data(iCnt).mstrNoteContents
                            lbl店舗NmFrom.Visible = False
                            lbl店舗NmTo.Visible = False
                        Else

                            lbl店舗NmFrom.Visible = True
                            If gudt項目Data(iCnt).mintToTxtFlag = 1 Then
                                lbl店舗NmTo.Visible = True
                            End If
                        End If

                        '  初期表示登録
                        If gintIni処理店舗 = 99999 And gudt項目Data(iCnt).mintToTxtFlag = 1 Then
                            ' The range controls and both configured initial values are used only
                            ' when gintIni処理店舗 is exactly 99999 and the row has a To side. For
                            ' example, mlngInitFrom 1 and mlngInitTo 500 appear as "1" and "500",
                            ' because the pattern "####0" adds no padding.
                            lbl店舗から.Visible = True
                            txt店舗To.Visible = True
                            cbo店舗To.Visible = True
                            txt店舗From.Text = Format(gudt項目Data(iCnt).mlngInitFrom, "####0")
                            txt店舗To.Text = Format(gudt項目Data(iCnt).mlngInitTo, "####0")
                        Else
                            ' On every other path, the From box shows gintIni処理店舗 itself and
                            ' ignores mlngInitFrom, and the To controls are not made visible here.
                            ' So 99999 on a row without a To side shows "99999" in a box that
                            ' stays editable.
                            txt店舗From.Text = Format(gintIni処理店舗, "####0")
                            If gintIni処理店舗 <> 99999 Then
                                ' Any value other than 99999, such as 12 (shown as "12"), locks
                                ' both the From box and its combo box. It also hides NmTo,
                                ' overriding whatever the note step decided, because this step
                                ' runs after it.
                                txt店舗From.Enabled = False
                                cbo店舗From.Enabled = False
                                lbl店舗NmTo.Visible = False
                            End If
                        End If
                    End If
                ' The year-month row follows the same layout rules as the store row. Its initial
                ' values, however, come only from mlngInitFrom and mlngInitTo, and gintIni処理店舗
                ' plays no part. Whether the To side appears depends on mintToTxtFlag alone.
                Case C_年月  ' 年月
                    '  項目設定処理に対象の名称をセット
                    If (gudt項目Data(iCnt).mintFlag = pFlag.cFlag_ON) Then

                        lbl年月.Text = gudt項目Data(iCnt).mstrName
                        ' The same pairing as for the store row applies: mintIndex 2 gives From
                        ' tab index 3 and To tab index 4.
                        txt年月From.TabIndex = gudt項目Data(iCnt).mintIndex * 2 - 1
                        txt年月From.TabStop = CBool(gudt項目Data(iCnt).mintTabStop)
                        txt年月To.TabIndex = gudt項目Data(iCnt).mintIndex * 2
                        txt年月To.TabStop = CBool(gudt項目Data(iCnt).mintTabStop)

                        ' Both boxes get the same length cap, so a From value and a To value are
                        ' limited to the same number of characters.
                        txt年月From.NnsMaxByte = gudt項目Data(iCnt).mintNnsMaxByte
                        txt年月From.MaxLength = gudt項目Data(iCnt).mintNnsMaxByte
                        txt年月To.NnsMaxByte = gudt項目Data(iCnt).mintNnsMaxByte
                        txt年月To.MaxLength = gudt項目Data(iCnt).mintNnsMaxByte


                        ' All controls of this row share mintPosY as their Top, so they stay
                        ' aligned if the configured position changes.
                        lbl年月.Top = gudt項目Data(iCnt).mintPosY
                        txt年月From.Top = gudt項目Data(iCnt).mintPosY
                        cbo年月From.Top = gudt項目Data(iCnt).mintPosY

                        lbl年月から.Top = gudt項目Data(iCnt).mintPosY
                        txt年月To.Top = gudt項目Data(iCnt).mintPosY
                        cbo年月To.Top = gudt項目Data(iCnt).mintPosY

                        ' The column offsets are the same as on every other row, so the year-month
                        ' From box lines up vertically with the other rows' From boxes.
                        lbl年月.Left = gudt項目Data(iCnt).mintPosX
                        txt年月From.Left = gudt項目Data(iCnt).mintPosX + C_Left_A
                        cbo年月From.Left = gudt項目Data(iCnt).mintPosX + C_Left_B


                        lbl年月から.Left = gudt項目Data(iCnt).mintPosX + C_Left_C
                        txt年月To.Left = gudt項目Data(iCnt).mintPosX + C_Left_D
                        cbo年月To.Left = gudt項目Data(iCnt).mintPosX + C_Left_E


                        ' These labels are placed 28 pixels below the row, in the From column
                        ' (NmFrom, Note) and the To column (NmTo).
                        lbl年月NmFrom.Top = gudt項目Data(iCnt).mintPosY + 28
                        lbl年月NmTo.Top = gudt項目Data(iCnt).mintPosY + 28
                        lbl年月Note.Top = gudt項目Data(iCnt).mintPosY + 28

                        lbl年月NmFrom.Left = gudt項目Data(iCnt).mintPosX + C_Left_A
                        lbl年月NmTo.Left = gudt項目Data(iCnt).mintPosX + C_Left_D
                        lbl年月Note.Left = gudt項目Data(iCnt).mintPosX + C_Left_A


                        ' The labels are cleared so that only the note logic below can put text
                        ' back into them.
                        lbl年月NmFrom.Text = ""
                        lbl年月NmTo.Text = ""
                        lbl年月Note.Text = ""
                        lbl年月.Visible = True
                        txt年月From.Visible = True
                        cbo年月From.Visible = True

                        ' With mintToTxtFlag 1, the から label, the To box and its combo box appear,
                        ' and both boxes are filled. Any other value fills only the From box and
                        ' leaves the To controls' visibility unchanged.
                        If gudt項目Data(iCnt).mintToTxtFlag = 1 Then


                            lbl年月から.Visible = True
                            txt年月To.Visible = True
                            cbo年月To.Visible = True

                            ' The pattern "0000/00" pads to at least six digits and inserts a
                            ' literal slash before the last two. 123456 gives "1234/56", 5 gives
                            ' "0000/05", and 0 gives "0000/00". A seven-digit value keeps its
                            ' extra digit on the left, so 1234567 gives "12345/67".
                            txt年月From.Text = Format(gudt項目Data(iCnt).mlngInitFrom, "0000/00")
                            txt年月To.Text = Format(gudt項目Data(iCnt).mlngInitTo, "0000/00")
                        Else
                            txt年月From.Text = Format(gudt項目Data(iCnt).mlngInitFrom, "0000/00")
                        End If

                        ' When mintNoteFlag is 1, this block shows the note and hides NmFrom. The
                        ' chain that follows then sets the same values again and also hides NmTo,
                        ' so the chain decides the final state.
                        If gudt項目Data(iCnt).mintNoteFlag = 1 Then
                            lbl年月Note.Visible = True
                            lbl年月Note.Text = gudt項目Data(iCnt).mstrNoteContents
                            lbl年月NmFrom.Visible = False
                        End If

                        ' This chain applies the three-way note rule. Unlike the store row, this
                        ' case does not make NmFrom visible beforehand, so with note flag 2 both
                        ' name labels keep whatever visibility they had before this routine.
                        If gudt項目Data(iCnt).mintNoteFlag = 2 Then
                        ElseIf gudt項目Data(iCnt).mintNoteFlag = 1 Then
                            lbl年月Note.Visible = True
                            lbl年月Note.Text = gudt項目Data(iCnt).mstrNoteContents
                            lbl年月NmFrom.Visible = False
                            lbl年月NmTo.Visible = False
                        Else

                            lbl年月NmFrom.Visible = True
                            If gudt項目Data(iCnt).mintToTxtFlag = 1 Then
                                lbl年月NmTo.Visible = True
                            End If
                        End If
                    End If
                ' The date row is laid out the same way as the year-month row and differs only in
                ' its eight-digit display pattern.
                Case C_日付  ' 日付
                    '  項目設定処理に対象の名称をセット
                    If (gudt項目Data(iCnt).mintFlag = pFlag.cFlag_ON) Then

                        lbl日付.Text = gudt項目Data(iCnt).mstrName
                        ' For example, mintIndex 4 gives the date From box tab index 7 and the To
                        ' box tab index 8.
                        txt日付From.TabIndex = gudt項目Data(iCnt).mintIndex * 2 - 1
                        txt日付From.TabStop = CBool(gudt項目Data(iCnt).mintTabStop)
                        txt日付To.TabIndex = gudt項目Data(iCnt).mintIndex * 2
                        txt日付To.TabStop = CBool(gudt項目Data(iCnt).mintTabStop)

                        ' The two boxes share one length cap, applied through both the custom and
                        ' the standard property.
                        txt日付From.NnsMaxByte = gudt項目Data(iCnt).mintNnsMaxByte
                        txt日付From.MaxLength = gudt項目Data(iCnt).mintNnsMaxByte
                        txt日付To.NnsMaxByte = gudt項目Data(iCnt).mintNnsMaxByte
                        txt日付To.MaxLength = gudt項目Data(iCnt).mintNnsMaxByte


                        ' The date row's controls share the configured Top so they render on one
                        ' line.
                        lbl日付.Top = gudt項目Data(iCnt).mintPosY
                        txt日付From.Top = gudt項目Data(iCnt).mintPosY
                        cbo日付From.Top = gudt項目Data(iCnt).mintPosY

                        lbl日付から.Top = gudt項目Data(iCnt).mintPosY
                        txt日付To.Top = gudt項目Data(iCnt).mintPosY
                        cbo日付To.Top = gudt項目Data(iCnt).mintPosY

                        ' As on the other rows, horizontal positions are mintPosX plus the shared
                        ' offsets.
                        lbl日付.Left = gudt項目Data(iCnt).mintPosX
                        txt日付From.Left = gudt項目Data(iCnt).mintPosX + C_Left_A
                        cbo日付From.Left = gudt項目Data(iCnt).mintPosX + C_Left_B


                        lbl日付から.Left = gudt項目Data(iCnt).mintPosX + C_Left_C
                        txt日付To.Left = gudt項目Data(iCnt).mintPosX + C_Left_D
                        cbo日付To.Left = gudt項目Data(iCnt).mintPosX + C_Left_E


                        ' The name and note labels go 28 pixels under the date row, in the same
                        ' From and To columns.
                        lbl日付NmFrom.Top = gudt項目Data(iCnt).mintPosY + 28
                        lbl日付NmTo.Top = gudt項目Data(iCnt).mintPosY + 28
                        lbl日付Note.Top = gudt項目Data(iCnt).mintPosY + 28
                        lbl日付NmFrom.Left = gudt項目Data(iCnt).mintPosX + C_Left_A
                        lbl日付NmTo.Left = gudt項目Data(iCnt).mintPosX + C_Left_D
                        lbl日付Note.Left = gudt項目Data(iCnt).mintPosX + C_Left_A


                        ' The labels are reset to empty before the note logic decides what to
                        ' show.
                        lbl日付NmFrom.Text = ""
                        lbl日付NmTo.Text = ""
                        lbl日付Note.Text = ""
                        lbl日付.Visible = True
                        txt日付From.Visible = True
                        cbo日付From.Visible = True

                        ' The To side is shown and filled only when mintToTxtFlag is 1. Otherwise
                        ' only the From box receives a value.
                        If gudt項目Data(iCnt).mintToTxtFlag = 1 Then


                            lbl日付から.Visible = True
                            txt日付To.Visible = True
                            cbo日付To.Visible = True

                            ' The pattern "0000/00/00" pads to eight digits with two literal
                            ' slashes: 12345678 gives "1234/56/78", and 0 gives "0000/00/00".
                            ' Values are formatted as plain numbers, so nothing checks that they
                            ' form a valid calendar day.
                            txt日付From.Text = Format(gudt項目Data(iCnt).mlngInitFrom, "0000/00/00")
                            txt日付To.Text = Format(gudt項目Data(iCnt).mlngInitTo, "0000/00/00")
                        Else
                            txt日付From.Text = Format(gudt項目Data(iCnt).mlngInitFrom, "0000/00/00")
                        End If

                        ' For note flag 1, this block and the chain below both show the note. The
                        ' chain additionally hides NmTo.
                        If gudt項目Data(iCnt).mintNoteFlag = 1 Then
                            lbl日付Note.Visible = True
                            lbl日付Note.Text = gudt項目Data(iCnt).mstrNoteContents
                            lbl日付NmFrom.Visible = False
                        End If

                        ' As for year-month, note flag 2 leaves both name labels as they were,
                        ' flag 1 leaves only the note showing, and other values show NmFrom plus
                        ' NmTo when a To side exists.
                        If gudt項目Data(iCnt).mintNoteFlag = 2 Then
                        ElseIf gudt項目Data(iCnt).mintNoteFlag = 1 Then
                            lbl日付Note.Visible = True
                            lbl日付Note.Text = gudt項目Data(iCnt).mstrNoteContents
                            lbl日付NmFrom.Visible = False
                            lbl日付NmTo.Visible = False
                        Else
                            lbl日付NmFrom.Visible = True
                            If gudt項目Data(iCnt).mintToTxtFlag = 1 Then
                                lbl日付NmTo.Visible = True
                            End If
                        End If
                    End If
                ' The major-category row uses the common layout with the pattern "###0". Its
                ' initial values come from mlngInitFrom and mlngInitTo according to mintToTxtFlag.
                Case C_大分  ' 大分類
                    ' 項目設定処理に対象の名称をセット
                    If (gudt項目Data(iCnt).mintFlag = pFlag.cFlag_ON) Then
                        lbl大分類.Text = gudt項目Data(iCnt).mstrName
                        ' For example, mintIndex 5 places this row's boxes at tab indexes 9 and
                        ' 10.
                        txt大分類From.TabIndex = gudt項目Data(iCnt).mintIndex * 2 - 1
                        txt大分類From.TabStop = CBool(gudt項目Data(iCnt).mintTabStop)
                        txt大分類To.TabIndex = gudt項目Data(iCnt).mintIndex * 2
                        txt大分類To.TabStop = CBool(gudt項目Data(iCnt).mintTabStop)

                        ' NnsMaxByte and MaxLength receive the same configured number for both
                        ' boxes.
                        txt大分類From.NnsMaxByte = gudt項目Data(iCnt).mintNnsMaxByte
                        txt大分類To.NnsMaxByte = gudt項目Data(iCnt).mintNnsMaxByte

                        txt大分類From.MaxLength = gudt項目Data(iCnt).mintNnsMaxByte
                        txt大分類To.MaxLength = gudt項目Data(iCnt).mintNnsMaxByte


                        ' The row's Top is shared by the caption, the boxes, the combo boxes and
                        ' the から label.
                        lbl大分類.Top = gudt項目Data(iCnt).mintPosY
                        txt大分類From.Top = gudt項目Data(iCnt).mintPosY
                        cbo大分類From.Top = gudt項目Data(iCnt).mintPosY

                        lbl大分類から.Top = gudt項目Data(iCnt).mintPosY
                        txt大分類To.Top = gudt項目Data(iCnt).mintPosY
                        cbo大分類To.Top = gudt項目Data(iCnt).mintPosY

                        ' The From and To combo boxes sit at offsets B and E, to the right of
                        ' their text boxes at offsets A and D.
                        lbl大分類.Left = gudt項目Data(iCnt).mintPosX
                        txt大分類From.Left = gudt項目Data(iCnt).mintPosX + C_Left_A
                        cbo大分類From.Left = gudt項目Data(iCnt).mintPosX + C_Left_B


                        lbl大分類から.Left = gudt項目Data(iCnt).mintPosX + C_Left_C
                        txt大分類To.Left = gudt項目Data(iCnt).mintPosX + C_Left_D
                        cbo大分類To.Left = gudt項目Data(iCnt).mintPosX + C_Left_E


                        ' The name labels are placed under the text boxes, and the note label is
                        ' placed under the From box.
                        lbl大分類NmFrom.Top = gudt項目Data(iCnt).mintPosY + 28
                        lbl大分類NmTo.Top = gudt項目Data(iCnt).mintPosY + 28
                        lbl大分類Note.Top = gudt項目Data(iCnt).mintPosY + 28
                        lbl大分類NmFrom.Left = gudt項目Data(iCnt).mintPosX + C_Left_A
                        lbl大分類NmTo.Left = gudt項目Data(iCnt).mintPosX + C_Left_D
                        lbl大分類Note.Left = gudt項目Data(iCnt).mintPosX + C_Left_A


                        ' The labels start empty on every run.
                        lbl大分類NmFrom.Text = ""
                        lbl大分類NmTo.Text = ""
                        lbl大分類Note.Text = ""

                        lbl大分類.Visible = True
                        txt大分類From.Visible = True
                        cbo大分類From.Visible = True

                        ' Only ToTxtFlag 1 brings up the To controls. Any other value leaves the
                        ' row as a single-value entry.
                        If gudt項目Data(iCnt).mintToTxtFlag = 1 Then


                            lbl大分類から.Visible = True
                            txt大分類To.Visible = True
                            cbo大分類To.Visible = True

                            ' "###0" pads nothing and prints at least one digit, so 0 gives "0"
                            ' and 7 gives "7". A value with more than four digits is still printed
                            ' in full, for example 12345 gives "12345".
                            txt大分類From.Text = Format(gudt項目Data(iCnt).mlngInitFrom, "###0")
                            txt大分類To.Text = Format(gudt項目Data(iCnt).mlngInitTo, "###0")
                        Else
                            txt大分類From.Text = Format(gudt項目Data(iCnt).mlngInitFrom, "###0")
                        End If

                        ' The note rule is the same as for the date row: note flag 1 replaces both
                        ' name labels with the note text.
                        If gudt項目Data(iCnt).mintNoteFlag = 2 Then
                        ElseIf gudt項目Data(iCnt).mintNoteFlag = 1 Then
                            lbl大分類Note.Visible = True
                            lbl大分類Note.Text = gudt項目Data(iCnt).mstrNoteContents
                            lbl大分類NmFrom.Visible = False
                            lbl大分類NmTo.Visible = False
                        Else

                            lbl大分類NmFrom.Visible = True
                            If gudt項目Data(iCnt).mintToTxtFlag = 1 Then
                                lbl大分類NmTo.Visible = True
                            End If
                        End If
                    End If
                ' The category row is configured exactly like the major-category row, with the
                ' same "###0" initial-value pattern.
                Case C_分類  ' 分類
                    ' 項目設定処理に対象の名称をセット
                    If (gudt項目Data(iCnt).mintFlag = pFlag.cFlag_ON) Then
                        lbl分類.Text = gudt項目Data(iCnt).mstrName
                        ' The tab pair follows mintIndex, for example 6 gives 11 and 12.
                        txt分類From.TabIndex = gudt項目Data(iCnt).mintIndex * 2 - 1
                        txt分類From.TabStop = CBool(gudt項目Data(iCnt).mintTabStop)
                        txt分類To.TabIndex = gudt項目Data(iCnt).mintIndex * 2
                        txt分類To.TabStop = CBool(gudt項目Data(iCnt).mintTabStop)

                        ' The same length cap is applied to both boxes.
                        txt分類From.NnsMaxByte = gudt項目Data(iCnt).mintNnsMaxByte
                        txt分類To.NnsMaxByte = gudt項目Data(iCnt).mintNnsMaxByte

                        txt分類From.MaxLength = gudt項目Data(iCnt).mintNnsMaxByte
                        txt分類To.MaxLength = gudt項目Data(iCnt).mintNnsMaxByte


                        ' The controls share the configured Top.
                        lbl分類.Top = gudt項目Data(iCnt).mintPosY
                        txt分類From.Top = gudt項目Data(iCnt).mintPosY
                        cbo分類From.Top = gudt項目Data(iCnt).mintPosY

                        lbl分類から.Top = gudt項目Data(iCnt).mintPosY
                        txt分類To.Top = gudt項目Data(iCnt).mintPosY
                        cbo分類To.Top = gudt項目Data(iCnt).mintPosY

                        ' Horizontal positions use the shared column offsets.
                        lbl分類.Left = gudt項目Data(iCnt).mintPosX
                        txt分類From.Left = gudt項目Data(iCnt).mintPosX + C_Left_A
                        cbo分類From.Left = gudt項目Data(iCnt).mintPosX + C_Left_B


                        lbl分類から.Left = gudt項目Data(iCnt).mintPosX + C_Left_C
                        txt分類To.Left = gudt項目Data(iCnt).mintPosX + C_Left_D
                        cbo分類To.Left = gudt項目Data(iCnt).mintPosX + C_Left_E


                        ' The name and note labels go 28 pixels below the row.
                        lbl分類NmFrom.Top = gudt項目Data(iCnt).mintPosY + 28
                        lbl分類NmTo.Top = gudt項目Data(iCnt).mintPosY + 28
                        lbl分類Note.Top = gudt項目Data(iCnt).mintPosY + 28
                        lbl分類NmFrom.Left = gudt項目Data(iCnt).mintPosX + C_Left_A
                        lbl分類NmTo.Left = gudt項目Data(iCnt).mintPosX + C_Left_D
                        lbl分類Note.Left = gudt項目Data(iCnt).mintPosX + C_Left_A


                        ' The labels are cleared before the visibility logic runs.
                        lbl分類NmFrom.Text = ""
                        lbl分類NmTo.Text = ""
                        lbl分類Note.Text = ""

                        lbl分類.Visible = True
                        txt分類From.Visible = True
                        cbo分類From.Visible = True

                        ' The To side appears only when mintToTxtFlag is 1.
                        If gudt項目Data(iCnt).mintToTxtFlag = 1 Then


                            lbl分類から.Visible = True
                            txt分類To.Visible = True
                            cbo分類To.Visible = True

                            ' As with the major category, 0 prints "0" and 42 prints "42", without
                            ' leading zeros.
                            txt分類From.Text = Format(gudt項目Data(iCnt).mlngInitFrom, "###0")
                            txt分類To.Text = Format(gudt項目Data(iCnt).mlngInitTo, "###0")
                        Else
                            txt分類From.Text = Format(gudt項目Data(iCnt).mlngInitFrom, "###0")
                        End If

                        ' Note flag 1 shows the note text and hides both name labels for this row.
                        If gudt項目Data(iCnt).mintNoteFlag = 2 Then
                        ElseIf gudt項目Data(iCnt).mintNoteFlag = 1 Then
                            lbl分類Note.Visible = True
                            lbl分類Note.Text = gudt項目Data(iCnt).mstrNoteContents
                            lbl分類NmFrom.Visible = False
                            lbl分類NmTo.Visible = False
                        Else

                            lbl分類NmFrom.Visible = True
                            If gudt項目Data(iCnt).mintToTxtFlag = 1 Then
                                lbl分類NmTo.Visible = True
                            End If
                        End If
                    End If
                ' The department row follows the common layout. Its note branch differs: flag 1
                ' shows the note but does not touch the name labels' visibility, so they keep
                ' their prior state.
                Case C_部門  ' 部門
                    '  項目設定処理に対象の名称をセット
                    If (gudt項目Data(iCnt).mintFlag = pFlag.cFlag_ON) Then
                        lbl部門.Text = gudt項目Data(iCnt).mstrName
                        ' For example, mintIndex 7 gives the department boxes tab indexes 13 and
                        ' 14.
                        txt部門From.TabIndex = gudt項目Data(iCnt).mintIndex * 2 - 1
                        txt部門From.TabStop = CBool(gudt項目Data(iCnt).mintTabStop)
                        txt部門To.TabIndex = gudt項目Data(iCnt).mintIndex * 2
                        txt部門To.TabStop = CBool(gudt項目Data(iCnt).mintTabStop)

                        ' Both department boxes share one length cap.
                        txt部門From.NnsMaxByte = gudt項目Data(iCnt).mintNnsMaxByte
                        txt部門To.NnsMaxByte = gudt項目Data(iCnt).mintNnsMaxByte

                        txt部門From.MaxLength = gudt項目Data(iCnt).mintNnsMaxByte
                        txt部門To.MaxLength = gudt項目Data(iCnt).mintNnsMaxByte


                        ' The department controls share the configured Top.
                        lbl部門.Top = gudt項目Data(iCnt).mintPosY
                        txt部門From.Top = gudt項目Data(iCnt).mintPosY
                        cbo部門From.Top = gudt項目Data(iCnt).mintPosY

                        lbl部門から.Top = gudt項目Data(iCnt).mintPosY
                        txt部門To.Top = gudt項目Data(iCnt).mintPosY
                        cbo部門To.Top = gudt項目Data(iCnt).mintPosY

                        ' The department row uses the same column offsets as the other rows.
                        lbl部門.Left = gudt項目Data(iCnt).mintPosX
                        txt部門From.Left = gudt項目Data(iCnt).mintPosX + C_Left_A
                        cbo部門From.Left = gudt項目Data(iCnt).mintPosX + C_Left_B


                        lbl部門から.Left = gudt項目Data(iCnt).mintPosX + C_Left_C
                        txt部門To.Left = gudt項目Data(iCnt).mintPosX + C_Left_D
                        cbo部門To.Left = gudt項目Data(iCnt).mintPosX + C_Left_E


                        ' The department name and note labels are offset 28 pixels downward.
                        lbl部門NmFrom.Top = gudt項目Data(iCnt).mintPosY + 28
                        lbl部門NmTo.Top = gudt項目Data(iCnt).mintPosY + 28
                        lbl部門Note.Top = gudt項目Data(iCnt).mintPosY + 28
                        lbl部門NmFrom.Left = gudt項目Data(iCnt).mintPosX + C_Left_A
                        lbl部門NmTo.Left = gudt項目Data(iCnt).mintPosX + C_Left_D
                        lbl部門Note.Left = gudt項目Data(iCnt).mintPosX + C_Left_A


                        ' The department labels are emptied on each run.
                        lbl部門NmFrom.Text = ""
                        lbl部門NmTo.Text = ""
                        lbl部門Note.Text = ""

                        lbl部門.Visible = True
                        txt部門From.Visible = True
                        cbo部門From.Visible = True

                        ' The department To controls are shown only for mintToTxtFlag 1.
                        If gudt項目Data(iCnt).mintToTxtFlag = 1 Then


                            lbl部門から.Visible = True
                            txt部門To.Visible = True
                            cbo部門To.Visible = True

                            ' "###0" prints the code without padding, for example 305 becomes
                            ' "305".
                            txt部門From.Text = Format(gudt項目Data(iCnt).mlngInitFrom, "###0")
                            txt部門To.Text = Format(gudt項目Data(iCnt).mlngInitTo, "###0")
                        Else
                            txt部門From.Text = Format(gudt項目Data(iCnt).mlngInitFrom, "###0")
                        End If

                        ' Note flag 2 does nothing. Flag 1 sets and shows the note only. Any other
                        ' value shows NmFrom, and NmTo when a To side exists.
                        If gudt項目Data(iCnt).mintNoteFlag = 2 Then
                        ElseIf gudt項目Data(iCnt).mintNoteFlag = 1 Then
                            lbl部門Note.Visible = True
                            lbl部門Note.Text = gudt項目Data(iCnt).mstrNoteContents
                        Else

                            lbl部門NmFrom.Visible = True
                            If gudt項目Data(iCnt).mintToTxtFlag = 1 Then
                                lbl部門NmTo.Visible = True
                            End If
                        End If
                    End If
                ' The supplier row has the same structure as the department row, with a six-place
                ' display pattern and the same note handling.
                Case C_仕入先  ' 仕入先
                    '  項目設定処理に対象の名称をセット
                    If (gudt項目Data(iCnt).mintFlag = pFlag.cFlag_ON) Then
                        lbl仕入先.Text = gudt項目Data(iCnt).mstrName
                        ' For example, mintIndex 8 gives tab indexes 15 and 16.
                        txt仕入先From.TabIndex = gudt項目Data(iCnt).mintIndex * 2 - 1
                        txt仕入先From.TabStop = CBool(gudt項目Data(iCnt).mintTabStop)
                        txt仕入先To.TabIndex = gudt項目Data(iCnt).mintIndex * 2
                        txt仕入先To.TabStop = CBool(gudt項目Data(iCnt).mintTabStop)

                        ' Both supplier boxes share one length cap.
                        txt仕入先From.NnsMaxByte = gudt項目Data(iCnt).mintNnsMaxByte
                        txt仕入先To.NnsMaxByte = gudt項目Data(iCnt).mintNnsMaxByte

                        txt仕入先From.MaxLength = gudt項目Data(iCnt).mintNnsMaxByte
                        txt仕入先To.MaxLength = gudt項目Data(iCnt).mintNnsMaxByte


                        lbl仕入先.Top = gudt項目Data(iCnt).mintPosY
                        txt仕入先From.Top = gudt項目Data(iCnt).mintPosY
                        ' cbo仕入先from differs only in letter case from the other From combo names.
                        ' Visual Basic identifiers are case-insensitive, so this refers to the
                        ' field however it is cased in its declaration.
                        cbo仕入先from.Top = gudt項目Data(iCnt).mintPosY

                        lbl仕入先から.Top = gudt項目Data(iCnt).mintPosY
                        txt仕入先To.Top = gudt項目Data(iCnt).mintPosY
                        cbo仕入先To.Top = gudt項目Data(iCnt).mintPosY

                        ' Horizontal placement follows the shared offsets.
                        lbl仕入先.Left = gudt項目Data(iCnt).mintPosX
                        txt仕入先From.Left = gudt項目Data(iCnt).mintPosX + C_Left_A
                        cbo仕入先from.Left = gudt項目Data(iCnt).mintPosX + C_Left_B


                        lbl仕入先から.Left = gudt項目Data(iCnt).mintPosX + C_Left_C
                        txt仕入先To.Left = gudt項目Data(iCnt).mintPosX + C_Left_D
                        cbo仕入先To.Left = gudt項目Data(iCnt).mintPosX + C_Left_E


                        ' The supplier name and note labels sit 28 pixels below the row.
                        lbl仕入先NmFrom.Top = gudt項目Data(iCnt).mintPosY + 28
                        lbl仕入先NmTo.Top = gudt項目Data(iCnt).mintPosY + 28
                        lbl仕入先Note.Top = gudt項目Data(iCnt).mintPosY + 28
                        lbl仕入先NmFrom.Left = gudt項目Data(iCnt).mintPosX + C_Left_A
                        lbl仕入先NmTo.Left = gudt項目Data(iCnt).mintPosX + C_Left_D
                        lbl仕入先Note.Left = gudt項目Data(iCnt).mintPosX + C_Left_A


                        ' The supplier labels are cleared first.
                        lbl仕入先NmFrom.Text = ""
                        lbl仕入先NmTo.Text = ""
                        lbl仕入先Note.Text = ""

                        lbl仕入先.Visible = True
                        txt仕入先From.Visible = True
                        cbo仕入先from.Visible = True

                        ' Only mintToTxtFlag 1 reveals the supplier To side.
                        If gudt項目Data(iCnt).mintToTxtFlag = 1 Then


                            lbl仕入先から.Visible = True
                            txt仕入先To.Visible = True
                            cbo仕入先To.Visible = True

                            ' "#####0" prints at least one digit without padding, for example 0
                            ' gives "0" and 123 gives "123".
                            txt仕入先From.Text = Format(gudt項目Data(iCnt).mlngInitFrom, "#####0")
                            txt仕入先To.Text = Format(gudt項目Data(iCnt).mlngInitTo, "#####0")
                        Else
                            txt仕入先From.Text = Format(gudt項目Data(iCnt).mlngInitFrom, "#####0")
                        End If

                        ' Note flag 1 only adds the note text. The name labels keep their current
                        ' visibility.
                        If gudt項目Data(iCnt).mintNoteFlag = 2 Then
                        ElseIf gudt項目Data(iCnt).mintNoteFlag = 1 Then
                            lbl仕入先Note.Visible = True
                            lbl仕入先Note.Text = gudt項目Data(iCnt).mstrNoteContents
                        Else

                            lbl仕入先NmFrom.Visible = True
                            If gudt項目Data(iCnt).mintToTxtFlag = 1 Then
                                lbl仕入先NmTo.Visible = True
                            End If
                        End If
                    End If
                ' The maker row uses the common layout with a nine-place display pattern. Its note
                ' handling matches the department and supplier rows.
                Case C_メーカー  ' メーカー
                    '  項目設定処理に対象の名称をセット
                    If (gudt項目Data(iCnt).mintFlag = pFlag.cFlag_ON) Then
                        lblメーカー.Text = gudt項目Data(iCnt).mstrName
                        ' For example, mintIndex 9 gives tab indexes 17 and 18.
                        txtメーカーFrom.TabIndex = gudt項目Data(iCnt).mintIndex * 2 - 1
                        txtメーカーFrom.TabStop = CBool(gudt項目Data(iCnt).mintTabStop)
                        txtメーカーTo.TabIndex = gudt項目Data(iCnt).mintIndex * 2
                        txtメーカーTo.TabStop = CBool(gudt項目Data(iCnt).mintTabStop)

                        ' Both maker boxes share one length cap.
                        txtメーカーFrom.NnsMaxByte = gudt項目Data(iCnt).mintNnsMaxByte
                        txtメーカーTo.NnsMaxByte = gudt項目Data(iCnt).mintNnsMaxByte

                        txtメーカーFrom.MaxLength = gudt項目Data(iCnt).mintNnsMaxByte
                        txtメーカーTo.MaxLength = gudt項目Data(iCnt).mintNnsMaxByte


                        ' The maker controls share the configured Top.
                        lblメーカー.Top = gudt項目Data(iCnt).mintPosY
                        txtメーカーFrom.Top = gudt項目Data(iCnt).mintPosY
                        cboメーカーFrom.Top = gudt項目Data(iCnt).mintPosY

                        lblメーカーから.Top = gudt項目Data(iCnt).mintPosY
                        txtメーカーTo.Top = gudt項目Data(iCnt).mintPosY
                        cboメーカーTo.Top = gudt項目Data(iCnt).mintPosY

                        ' The maker row is placed with the shared offsets.
                        lblメーカー.Left = gudt項目Data(iCnt).mintPosX
                        txtメーカーFrom.Left = gudt項目Data(iCnt).mintPosX + C_Left_A
                        cboメーカーFrom.Left = gudt項目Data(iCnt).mintPosX + C_Left_B


                        lblメーカーから.Left = gudt項目Data(iCnt).mintPosX + C_Left_C
                        txtメーカーTo.Left = gudt項目Data(iCnt).mintPosX + C_Left_D
                        cboメーカーTo.Left = gudt項目Data(iCnt).mintPosX + C_Left_E

                        ' The maker name and note labels go 28 pixels below.
                        lblメーカーNmFrom.Top = gudt項目Data(iCnt).mintPosY + 28
                        lblメーカーNmTo.Top = gudt項目Data(iCnt).mintPosY + 28
                        lblメーカーNote.Top = gudt項目Data(iCnt).mintPosY + 28
                        lblメーカーNmFrom.Left = gudt項目Data(iCnt).mintPosX + C_Left_A
                        lblメーカーNmTo.Left = gudt項目Data(iCnt).mintPosX + C_Left_D
                        lblメーカーNote.Left = gudt項目Data(iCnt).mintPosX + C_Left_A

                        ' The maker labels are emptied on each run.
                        lblメーカーNmFrom.Text = ""
                        lblメーカーNmTo.Text = ""
                        lblメーカーNote.Text = ""

                        lblメーカー.Visible = True
                        txtメーカーFrom.Visible = True
                        cboメーカーFrom.Visible = True

                        ' The maker To side depends only on mintToTxtFlag being 1.
                        If gudt項目Data(iCnt).mintToTxtFlag = 1 Then


                            lblメーカーから.Visible = True
                            txtメーカーTo.Visible = True
                            cboメーカーTo.Visible = True

                            ' "########0" pads nothing, for example 1002 gives "1002" and 0 gives
                            ' "0".
                            txtメーカーFrom.Text = Format(gudt項目Data(iCnt).mlngInitFrom, "########0")
                            txtメーカーTo.Text = Format(gudt項目Data(iCnt).mlngInitTo, "########0")
                        Else
                            txtメーカーFrom.Text = Format(gudt項目Data(iCnt).mlngInitFrom, "########0")
                        End If

                        ' Note flag 1 shows the note and leaves the maker name labels untouched.
                        If gudt項目Data(iCnt).mintNoteFlag = 2 Then
                        ElseIf gudt項目Data(iCnt).mintNoteFlag = 1 Then
                            lblメーカーNote.Visible = True
                            lblメーカーNote.Text = gudt項目Data(iCnt).mstrNoteContents
                        Else

                            lblメーカーNmFrom.Visible = True
                            If gudt項目Data(iCnt).mintToTxtFlag = 1 Then
                                lblメーカーNmTo.Visible = True
                            End If
                        End If
                    End If
                ' The product row is laid out like the others with a thirteen-place display
                ' pattern.
                Case C_商品  ' 商品
                    '  項目設定処理に対象の名称をセット
                    If (gudt項目Data(iCnt).mintFlag = pFlag.cFlag_ON) Then
                        lbl商品.Text = gudt項目Data(iCnt).mstrName
                        ' For example, mintIndex 10 gives tab indexes 19 and 20.
                        txt商品From.TabIndex = gudt項目Data(iCnt).mintIndex * 2 - 1
                        txt商品From.TabStop = CBool(gudt項目Data(iCnt).mintTabStop)
                        txt商品To.TabIndex = gudt項目Data(iCnt).mintIndex * 2
                        txt商品To.TabStop = CBool(gudt項目Data(iCnt).mintTabStop)

                        ' Both product boxes share one length cap.
                        txt商品From.NnsMaxByte = gudt項目Data(iCnt).mintNnsMaxByte
                        txt商品To.NnsMaxByte = gudt項目Data(iCnt).mintNnsMaxByte

                        txt商品From.MaxLength = gudt項目Data(iCnt).mintNnsMaxByte
                        txt商品To.MaxLength = gudt項目Data(iCnt).mintNnsMaxByte


                        ' The product controls share the configured Top.
                        lbl商品.Top = gudt項目Data(iCnt).mintPosY
                        txt商品From.Top = gudt項目Data(iCnt).mintPosY
                        cbo商品From.Top = gudt項目Data(iCnt).mintPosY

                        lbl商品から.Top = gudt項目Data(iCnt).mintPosY
                        txt商品To.Top = gudt項目Data(iCnt).mintPosY
                        cbo商品To.Top = gudt項目Data(iCnt).mintPosY

                        ' The product row uses the shared column offsets.
                        lbl商品.Left = gudt項目Data(iCnt).mintPosX
                        txt商品From.Left = gudt項目Data(iCnt).mintPosX + C_Left_A
                        cbo商品From.Left = gudt項目Data(iCnt).mintPosX + C_Left_B


                        lbl商品から.Left = gudt項目Data(iCnt).mintPosX + C_Left_C
                        txt商品To.Left = gudt項目Data(iCnt).mintPosX + C_Left_D
                        cbo商品To.Left = gudt項目Data(iCnt).mintPosX + C_Left_E


                        ' The product name and note labels go 28 pixels below.
                        lbl商品NmFrom.Top = gudt項目Data(iCnt).mintPosY + 28
                        lbl商品NmTo.Top = gudt項目Data(iCnt).mintPosY + 28
                        lbl商品Note.Top = gudt項目Data(iCnt).mintPosY + 28
                        lbl商品NmFrom.Left = gudt項目Data(iCnt).mintPosX + C_Left_A
                        lbl商品NmTo.Left = gudt項目Data(iCnt).mintPosX + C_Left_D
                        lbl商品Note.Left = gudt項目Data(iCnt).mintPosX + C_Left_A


                        ' The product labels are cleared first.
                        lbl商品NmFrom.Text = ""
                        lbl商品NmTo.Text = ""
                        lbl商品Note.Text = ""

                        lbl商品.Visible = True
                        txt商品From.Visible = True
                        cbo商品From.Visible = True

                        ' The product To side appears only for mintToTxtFlag 1.
                        If gudt項目Data(iCnt).mintToTxtFlag = 1 Then


                            lbl商品から.Visible = True
                            txt商品To.Visible = True
                            cbo商品To.Visible = True

                            ' A long value such as 1234567890123 prints in full as
                            ' "1234567890123", and 0 prints as "0".
                            txt商品From.Text = Format(gudt項目Data(iCnt).mlngInitFrom, "############0")
                            txt商品To.Text = Format(gudt項目Data(iCnt).mlngInitTo, "############0")
                        Else
                            txt商品From.Text = Format(gudt項目Data(iCnt).mlngInitFrom, "############0")
                        End If

                        ' Note flag 1 shows the product note only and does not change the name
                        ' labels.
                        If gudt項目Data(iCnt).mintNoteFlag = 2 Then
                        ElseIf gudt項目Data(iCnt).mintNoteFlag = 1 Then
                            lbl商品Note.Visible = True
                            lbl商品Note.Text = gudt項目Data(iCnt).mstrNoteContents
                        Else

                            lbl商品NmFrom.Visible = True
                            If gudt項目Data(iCnt).mintToTxtFlag = 1 Then
                                lbl商品NmTo.Visible = True
                            End If
                        End If
                    End If
                ' The customer row mirrors the product row, including the thirteen-place pattern
                ' and the note handling.
                Case C_得意先  ' 得意先
                    '  項目設定処理に対象の名称をセット
                    If (gudt項目Data(iCnt).mintFlag = pFlag.cFlag_ON) Then
                        lbl得意先.Text = gudt項目Data(iCnt).mstrName
                        ' For example, mintIndex 11 gives tab indexes 21 and 22.
                        txt得意先From.TabIndex = gudt項目Data(iCnt).mintIndex * 2 - 1
                        txt得意先From.TabStop = CBool(gudt項目Data(iCnt).mintTabStop)
                        txt得意先To.TabIndex = gudt項目Data(iCnt).mintIndex * 2
                        txt得意先To.TabStop = CBool(gudt項目Data(iCnt).mintTabStop)

                        ' Both customer boxes share one length cap.
                        txt得意先From.NnsMaxByte = gudt項目Data(iCnt).mintNnsMaxByte
                        txt得意先To.NnsMaxByte = gudt項目Data(iCnt).mintNnsMaxByte

                        txt得意先From.MaxLength = gudt項目Data(iCnt).mintNnsMaxByte
                        txt得意先To.MaxLength = gudt項目Data(iCnt).mintNnsMaxByte


                        ' The customer controls share the configured Top.
                        lbl得意先.Top = gudt項目Data(iCnt).mintPosY
                        txt得意先From.Top = gudt項目Data(iCnt).mintPosY
                        cbo得意先From.Top = gudt項目Data(iCnt).mintPosY

                        lbl得意先から.Top = gudt項目Data(iCnt).mintPosY
                        txt得意先To.Top = gudt項目Data(iCnt).mintPosY
                        ' cbo得意先to resolves case-insensitively in Visual Basic, like the supplier
                        ' combo above.
                        cbo得意先to.Top = gudt項目Data(iCnt).mintPosY

                        lbl得意先.Left = gudt項目Data(iCnt).mintPosX
                        txt得意先From.Left = gudt項目Data(iCnt).mintPosX + C_Left_A
                        cbo得意先From.Left = gudt項目Data(iCnt).mintPosX + C_Left_B


                        lbl得意先から.Left = gudt項目Data(iCnt).mintPosX + C_Left_C
                        txt得意先To.Left = gudt項目Data(iCnt).mintPosX + C_Left_D
                        cbo得意先to.Left = gudt項目Data(iCnt).mintPosX + C_Left_E


                        ' The customer name and note labels go 28 pixels below.
                        lbl得意先NmFrom.Top = gudt項目Data(iCnt).mintPosY + 28
                        lbl得意先NmTo.Top = gudt項目Data(iCnt).mintPosY + 28
                        lbl得意先Note.Top = gudt項目Data(iCnt).mintPosY + 28
                        lbl得意先NmFrom.Left = gudt項目Data(iCnt).mintPosX + C_Left_A
                        lbl得意先NmTo.Left = gudt項目Data(iCnt).mintPosX + C_Left_D
                        lbl得意先Note.Left = gudt項目Data(iCnt).mintPosX + C_Left_A

                        ' The customer labels are emptied first.
                        lbl得意先NmFrom.Text = ""
                        lbl得意先NmTo.Text = ""
                        lbl得意先Note.Text = ""

                        lbl得意先.Visible = True
                        txt得意先From.Visible = True
                        cbo得意先From.Visible = True

                        ' The customer To side depends on mintToTxtFlag being 1.
                        If gudt項目Data(iCnt).mintToTxtFlag = 1 Then


                            lbl得意先から.Visible = True
                            txt得意先To.Visible = True
                            cbo得意先to.Visible = True

                            ' "############0" prints the number without leading zeros.
                            txt得意先From.Text = Format(gudt項目Data(iCnt).mlngInitFrom, "############0")
                            txt得意先To.Text = Format(gudt項目Data(iCnt).mlngInitTo, "############0")
                        Else
                            txt得意先From.Text = Format(gudt項目Data(iCnt).mlngInitFrom, "############0")
                        End If

                        ' Note flag 1 shows the customer note without touching the name labels.
                        If gudt項目Data(iCnt).mintNoteFlag = 2 Then
                        ElseIf gudt項目Data(iCnt).mintNoteFlag = 1 Then
                            lbl得意先Note.Visible = True
                            lbl得意先Note.Text = gudt項目Data(iCnt).mstrNoteContents
                        Else

                            lbl得意先NmFrom.Visible = True
                            If gudt項目Data(iCnt).mintToTxtFlag = 1 Then
                                lbl得意先NmTo.Visible = True
                            End If
                        End If
                    End If
                ' The staff row uses the common layout with the pattern "####0" and the same note
                ' handling as the customer row.
                Case C_担当者  ' 担当者
                    '  項目設定処理に対象の名称をセット
                    If (gudt項目Data(iCnt).mintFlag = pFlag.cFlag_ON) Then
                        lbl担当者.Text = gudt項目Data(iCnt).mstrName
                        ' For example, mintIndex 12 gives tab indexes 23 and 24.
                        txt担当者From.TabIndex = gudt項目Data(iCnt).mintIndex * 2 - 1
                        txt担当者From.TabStop = CBool(gudt項目Data(iCnt).mintTabStop)
                        txt担当者To.TabIndex = gudt項目Data(iCnt).mintIndex * 2
                        txt担当者To.TabStop = CBool(gudt項目Data(iCnt).mintTabStop)

                        ' Both staff boxes share one length cap.
                        txt担当者From.NnsMaxByte = gudt項目Data(iCnt).mintNnsMaxByte
                        txt担当者To.NnsMaxByte = gudt項目Data(iCnt).mintNnsMaxByte

                        txt担当者From.MaxLength = gudt項目Data(iCnt).mintNnsMaxByte
                        txt担当者To.MaxLength = gudt項目Data(iCnt).mintNnsMaxByte


                        ' The staff controls share the configured Top.
                        lbl担当者.Top = gudt項目Data(iCnt).mintPosY
                        txt担当者From.Top = gudt項目Data(iCnt).mintPosY
                        cbo担当者From.Top = gudt項目Data(iCnt).mintPosY

                        lbl担当者から.Top = gudt項目Data(iCnt).mintPosY
                        txt担当者To.Top = gudt項目Data(iCnt).mintPosY
                        cbo担当者To.Top = gudt項目Data(iCnt).mintPosY

                        ' The staff row uses the shared column offsets.
                        lbl担当者.Left = gudt項目Data(iCnt).mintPosX
                        txt担当者From.Left = gudt項目Data(iCnt).mintPosX + C_Left_A
                        cbo担当者From.Left = gudt項目Data(iCnt).mintPosX + C_Left_B


                        lbl担当者から.Left = gudt項目Data(iCnt).mintPosX + C_Left_C
                        txt担当者To.Left = gudt項目Data(iCnt).mintPosX + C_Left_D
                        cbo担当者To.Left = gudt項目Data(iCnt).mintPosX + C_Left_E

                        ' The staff name and note labels go 28 pixels below.
                        lbl担当者NmFrom.Top = gudt項目Data(iCnt).mintPosY + 28
                        lbl担当者NmTo.Top = gudt項目Data(iCnt).mintPosY + 28
                        lbl担当者Note.Top = gudt項目Data(iCnt).mintPosY + 28
                        lbl担当者NmFrom.Left = gudt項目Data(iCnt).mintPosX + C_Left_A
                        lbl担当者NmTo.Left = gudt項目Data(iCnt).mintPosX + C_Left_D
                        lbl担当者Note.Left = gudt項目Data(iCnt).mintPosX + C_Left_A

                        ' The staff labels are cleared first.
                        lbl担当者NmFrom.Text = ""
                        lbl担当者NmTo.Text = ""
                        lbl担当者Note.Text = ""

                        lbl担当者.Visible = True
                        txt担当者From.Visible = True
                        cbo担当者From.Visible = True

                        ' The staff To side appears only when mintToTxtFlag is 1.
                        If gudt項目Data(iCnt).mintToTxtFlag = 1 Then


                            lbl担当者から.Visible = True
                            txt担当者To.Visible = True
                            cbo担当者To.Visible = True

                            ' "####0" gives "0" for 0 and "15" for 15.
                            txt担当者From.Text = Format(gudt項目Data(iCnt).mlngInitFrom, "####0")
                            txt担当者To.Text = Format(gudt項目Data(iCnt).mlngInitTo, "####0")
                        Else
                            txt担当者From.Text = Format(gudt項目Data(iCnt).mlngInitFrom, "####0")
                        End If

                        ' Note flag 1 shows the staff note only.
                        If gudt項目Data(iCnt).mintNoteFlag = 2 Then
                        ElseIf gudt項目Data(iCnt).mintNoteFlag = 1 Then
                            lbl担当者Note.Visible = True
                            lbl担当者Note.Text = gudt項目Data(iCnt).mstrNoteContents
                        Else

                            lbl担当者NmFrom.Visible = True
                            If gudt項目Data(iCnt).mintToTxtFlag = 1 Then
                                lbl担当者NmTo.Visible = True
                            End If
                        End If
                    End If
                ' The class row is configured like the staff row, with the same "####0" pattern.
                Case C_クラス  ' クラス
                    '  項目設定処理に対象の名称をセット
                    If (gudt項目Data(iCnt).mintFlag = pFlag.cFlag_ON) Then
                        lblクラス.Text = gudt項目Data(iCnt).mstrName
                        ' For example, mintIndex 13 gives tab indexes 25 and 26.
                        txtクラスFrom.TabIndex = gudt項目Data(iCnt).mintIndex * 2 - 1
                        txtクラスFrom.TabStop = CBool(gudt項目Data(iCnt).mintTabStop)
                        txtクラスTo.TabIndex = gudt項目Data(iCnt).mintIndex * 2
                        txtクラスTo.TabStop = CBool(gudt項目Data(iCnt).mintTabStop)

                        ' Both class boxes share one length cap.
                        txtクラスFrom.NnsMaxByte = gudt項目Data(iCnt).mintNnsMaxByte
                        txtクラスTo.NnsMaxByte = gudt項目Data(iCnt).mintNnsMaxByte

                        txtクラスFrom.MaxLength = gudt項目Data(iCnt).mintNnsMaxByte
                        txtクラスTo.MaxLength = gudt項目Data(iCnt).mintNnsMaxByte


                        ' The class controls share the configured Top.
                        lblクラス.Top = gudt項目Data(iCnt).mintPosY
                        txtクラスFrom.Top = gudt項目Data(iCnt).mintPosY
                        cboクラスFrom.Top = gudt項目Data(iCnt).mintPosY

                        lblクラスから.Top = gudt項目Data(iCnt).mintPosY
                        txtクラスTo.Top = gudt項目Data(iCnt).mintPosY
                        cboクラスTo.Top = gudt項目Data(iCnt).mintPosY

                        ' The class row uses the shared column offsets.
                        lblクラス.Left = gudt項目Data(iCnt).mintPosX
                        txtクラスFrom.Left = gudt項目Data(iCnt).mintPosX + C_Left_A
                        cboクラスFrom.Left = gudt項目Data(iCnt).mintPosX + C_Left_B


                        lblクラスから.Left = gudt項目Data(iCnt).mintPosX + C_Left_C
                        txtクラスTo.Left = gudt項目Data(iCnt).mintPosX + C_Left_D
                        cboクラスTo.Left = gudt項目Data(iCnt).mintPosX + C_Left_E

                        ' The class name and note labels go 28 pixels below.
                        lblクラスNmFrom.Top = gudt項目Data(iCnt).mintPosY + 28
                        lblクラスNmTo.Top = gudt項目Data(iCnt).mintPosY + 28
                        lblクラスNote.Top = gudt項目Data(iCnt).mintPosY + 28
                        lblクラスNmFrom.Left = gudt項目Data(iCnt).mintPosX + C_Left_A
                        lblクラスNmTo.Left = gudt項目Data(iCnt).mintPosX + C_Left_D
                        lblクラスNote.Left = gudt項目Data(iCnt).mintPosX + C_Left_A

                        ' The class labels are cleared first.
                        lblクラスNmFrom.Text = ""
                        lblクラスNmTo.Text = ""
                        lblクラスNote.Text = ""

                        lblクラス.Visible = True
                        txtクラスFrom.Visible = True
                        cboクラスFrom.Visible = True

                        ' The class To side depends on mintToTxtFlag being 1.
                        If gudt項目Data(iCnt).mintToTxtFlag = 1 Then


                            lblクラスから.Visible = True
                            txtクラスTo.Visible = True
                            cboクラスTo.Visible = True

                            ' The class code prints without leading zeros.
                            txtクラスFrom.Text = Format(gudt項目Data(iCnt).mlngInitFrom, "####0")
                            txtクラスTo.Text = Format(gudt項目Data(iCnt).mlngInitTo, "####0")
                        Else
                            txtクラスFrom.Text = Format(gudt項目Data(iCnt).mlngInitFrom, "####0")
                        End If

                        ' Note flag 1 shows the class note only.
                        If gudt項目Data(iCnt).mintNoteFlag = 2 Then
                        ElseIf gudt項目Data(iCnt).mintNoteFlag = 1 Then
                            lblクラスNote.Visible = True
                            lblクラスNote.Text = gudt項目Data(iCnt).mstrNoteContents
                        Else

                            lblクラスNmFrom.Visible = True
                            If gudt項目Data(iCnt).mintToTxtFlag = 1 Then
                                lblクラスNmTo.Visible = True
                            End If
                        End If
                    End If
                ' The consignment row has no combo boxes and no name labels. Only the caption, the
                ' two boxes, the から label and the note label are placed, so offsets B and E go
                ' unused here.
                Case C_委託  ' 委託
                    '  項目設定処理に対象の名称をセット
                    If (gudt項目Data(iCnt).mintFlag = pFlag.cFlag_ON) Then
                        lbl委託.Text = gudt項目Data(iCnt).mstrName
                        ' For example, mintIndex 14 gives tab indexes 27 and 28.
                        txt委託From.TabIndex = gudt項目Data(iCnt).mintIndex * 2 - 1
                        txt委託From.TabStop = CBool(gudt項目Data(iCnt).mintTabStop)
                        txt委託To.TabIndex = gudt項目Data(iCnt).mintIndex * 2
                        txt委託To.TabStop = CBool(gudt項目Data(iCnt).mintTabStop)

                        ' Both consignment boxes share one length cap.
                        txt委託From.NnsMaxByte = gudt項目Data(iCnt).mintNnsMaxByte
                        txt委託To.NnsMaxByte = gudt項目Data(iCnt).mintNnsMaxByte

                        txt委託From.MaxLength = gudt項目Data(iCnt).mintNnsMaxByte
                        txt委託To.MaxLength = gudt項目Data(iCnt).mintNnsMaxByte


                        ' The consignment controls share the configured Top.
                        lbl委託.Top = gudt項目Data(iCnt).mintPosY
                        txt委託From.Top = gudt項目Data(iCnt).mintPosY

                        lbl委託から.Top = gudt項目Data(iCnt).mintPosY
                        txt委託To.Top = gudt項目Data(iCnt).mintPosY

                        lbl委託.Left = gudt項目Data(iCnt).mintPosX
                        txt委託From.Left = gudt項目Data(iCnt).mintPosX + C_Left_A

                        lbl委託から.Left = gudt項目Data(iCnt).mintPosX + C_Left_C
                        txt委託To.Left = gudt項目Data(iCnt).mintPosX + C_Left_D

                        ' The note label sits 28 pixels below the From box. It is the only
                        ' sub-label on this row.
                        lbl委託Note.Top = gudt項目Data(iCnt).mintPosY + 28
                        lbl委託Note.Left = gudt項目Data(iCnt).mintPosX + C_Left_A

                        lbl委託Note.Text = ""

                        lbl委託.Visible = True
                        txt委託From.Visible = True

                        ' With mintToTxtFlag 1, only the から label and the To box appear, since
                        ' this row has no combo box.
                        If gudt項目Data(iCnt).mintToTxtFlag = 1 Then
                            lbl委託から.Visible = True
                            txt委託To.Visible = True

                            txt委託From.Text = Format(gudt項目Data(iCnt).mlngInitFrom, "####0")
                            txt委託To.Text = Format(gudt項目Data(iCnt).mlngInitTo, "####0")
                        Else
                            txt委託From.Text = Format(gudt項目Data(iCnt).mlngInitFrom, "####0")
                        End If

                        ' Note flag 1 is the only value that changes anything here. Flag 2 and
                        ' every other value reach branches with no statements, so the note label
                        ' keeps its prior visibility.
                        If gudt項目Data(iCnt).mintNoteFlag = 2 Then
                        ElseIf gudt項目Data(iCnt).mintNoteFlag = 1 Then
                            lbl委託Note.Visible = True
                            lbl委託Note.Text = gudt項目Data(iCnt).mstrNoteContents

                        ElseIf gudt項目Data(iCnt).mintToTxtFlag = 1 Then
                        End If
                    End If
                ' The report row has the same reduced shape as the consignment row: no combo boxes
                ' and no name labels.
                Case C_レポート  ' レポート
                    '  項目設定処理に対象の名称をセット
                    If (gudt項目Data(iCnt).mintFlag = pFlag.cFlag_ON) Then
                        lblレポート.Text = gudt項目Data(iCnt).mstrName
                        ' The report row takes its tab pair from mintIndex, as every other row
                        ' does.
                        txtレポートFrom.TabIndex = gudt項目Data(iCnt).mintIndex * 2 - 1
                        txtレポートFrom.TabStop = CBool(gudt項目Data(iCnt).mintTabStop)
                        txtレポートTo.TabIndex = gudt項目Data(iCnt).mintIndex * 2
                        txtレポートTo.TabStop = CBool(gudt項目Data(iCnt).mintTabStop)

                        ' Both report boxes share one length cap.
                        txtレポートFrom.NnsMaxByte = gudt項目Data(iCnt).mintNnsMaxByte
                        txtレポートTo.NnsMaxByte = gudt項目Data(iCnt).mintNnsMaxByte

                        txtレポートFrom.MaxLength = gudt項目Data(iCnt).mintNnsMaxByte
                        txtレポートTo.MaxLength = gudt項目Data(iCnt).mintNnsMaxByte


                        ' The report controls share the configured Top.
                        lblレポート.Top = gudt項目Data(iCnt).mintPosY
                        txtレポートFrom.Top = gudt項目Data(iCnt).mintPosY

                        lblレポートから.Top = gudt項目Data(iCnt).mintPosY
                        txtレポートTo.Top = gudt項目Data(iCnt).mintPosY

                        lblレポート.Left = gudt項目Data(iCnt).mintPosX
                        txtレポートFrom.Left = gudt項目Data(iCnt).mintPosX + C_Left_A

                        lblレポートから.Left = gudt項目Data(iCnt).mintPosX + C_Left_C
                        txtレポートTo.Left = gudt項目Data(iCnt).mintPosX + C_Left_D

                        ' Only the note label is placed under the report row.
                        lblレポートNote.Top = gudt項目Data(iCnt).mintPosY + 28
                        lblレポートNote.Left = gudt項目Data(iCnt).mintPosX + C_Left_A

                        lblレポートNote.Text = ""

                        lblレポート.Visible = True
                        txtレポートFrom.Visible = True

                        ' The report To side appears without a combo box.
                        If gudt項目Data(iCnt).mintToTxtFlag = 1 Then
                            lblレポートから.Visible = True
                            txtレポートTo.Visible = True

                            ' "####0" prints the value without padding.
                            txtレポートFrom.Text = Format(gudt項目Data(iCnt).mlngInitFrom, "####0")
                            txtレポートTo.Text = Format(gudt項目Data(iCnt).mlngInitTo, "####0")
                        Else
                            txtレポートFrom.Text = Format(gudt項目Data(iCnt).mlngInitFrom, "####0")
                        End If

                        ' As on the consignment row, only note flag 1 changes the report note.
                        If gudt項目Data(iCnt).mintNoteFlag = 2 Then
                        ElseIf gudt項目Data(iCnt).mintNoteFlag = 1 Then
                            lblレポートNote.Visible = True
                            lblレポートNote.Text = gudt項目Data(iCnt).mstrNoteContents

                        ElseIf gudt項目Data(iCnt).mintToTxtFlag = 1 Then
                        End If
                    End If
                ' The register row has the same reduced shape as the consignment and report rows,
                ' and it is the last case the loop handles.
                Case C_レジ  ' レジ
                    '  項目設定処理に対象の名称をセット
                    If (gudt項目Data(iCnt).mintFlag = pFlag.cFlag_ON) Then
                        lblレジ.Text = gudt項目Data(iCnt).mstrName
                        ' The register row takes its tab pair from mintIndex.
                        txtレジFrom.TabIndex = gudt項目Data(iCnt).mintIndex * 2 - 1
                        txtレジFrom.TabStop = CBool(gudt項目Data(iCnt).mintTabStop)
                        txtレジTo.TabIndex = gudt項目Data(iCnt).mintIndex * 2
                        txtレジTo.TabStop = CBool(gudt項目Data(iCnt).mintTabStop)

                        ' Both register boxes share one length cap.
                        txtレジFrom.NnsMaxByte = gudt項目Data(iCnt).mintNnsMaxByte
                        txtレジTo.NnsMaxByte = gudt項目Data(iCnt).mintNnsMaxByte

                        txtレジFrom.MaxLength = gudt項目Data(iCnt).mintNnsMaxByte
                        txtレジTo.MaxLength = gudt項目Data(iCnt).mintNnsMaxByte


                        ' The register controls share the configured Top.
                        lblレジ.Top = gudt項目Data(iCnt).mintPosY
                        txtレジFrom.Top = gudt項目Data(iCnt).mintPosY

                        lblレジから.Top = gudt項目Data(iCnt).mintPosY
                        txtレジTo.Top = gudt項目Data(iCnt).mintPosY

                        lblレジ.Left = gudt項目Data(iCnt).mintPosX
                        txtレジFrom.Left = gudt項目Data(iCnt).mintPosX + C_Left_A

                        lblレジから.Left = gudt項目Data(iCnt).mintPosX + C_Left_C
                        txtレジTo.Left = gudt項目Data(iCnt).mintPosX + C_Left_D

                        ' Only the note label is placed under the register row.
                        lblレジNote.Top = gudt項目Data(iCnt).mintPosY + 28
                        lblレジNote.Left = gudt項目Data(iCnt).mintPosX + C_Left_A

                        lblレジNote.Text = ""

                        lblレジ.Visible = True
                        txtレジFrom.Visible = True

                        ' The register To side appears without a combo box.
                        If gudt項目Data(iCnt).mintToTxtFlag = 1 Then
                            lblレジから.Visible = True
                            txtレジTo.Visible = True

                            ' "####0" prints the register number without padding.
                            txtレジFrom.Text = Format(gudt項目Data(iCnt).mlngInitFrom, "####0")
                            txtレジTo.Text = Format(gudt項目Data(iCnt).mlngInitTo, "####0")
                        Else
                            txtレジFrom.Text = Format(gudt項目Data(iCnt).mlngInitFrom, "####0")
                        End If

                        ' Only note flag 1 shows the register note.
                        If gudt項目Data(iCnt).mintNoteFlag = 2 Then
                        ElseIf gudt項目Data(iCnt).mintNoteFlag = 1 Then
                            lblレジNote.Visible = True
                            lblレジNote.Text = gudt項目Data(iCnt).mstrNoteContents

                        ElseIf gudt項目Data(iCnt).mintToTxtFlag = 1 Then

                        End If
                    End If
            End Select
        Next

        '###########チェックボックス制御用###########
        'チェックボックス(その他集計区分1)
        iCnt = 1
        ' The first check-box group is configured from entry 1 of gudtチェックボックス項目Data. When its
        ' flag is ON, the group box is shown, enabled and captioned. Then each of the six boxes
        ' whose own Boolean flag is True gets its caption and position. A box whose flag is False
        ' keeps its prior state.
        If gudtチェックボックス項目Data(iCnt).mintFlag = pFlag.cFlag_ON Then
            gbox_chk_1.Visible = True
            gbox_chk_1.Enabled = True
            gbox_chk_1.Text = gudtチェックボックス項目Data(iCnt).mstrGbxNm
            If gudtチェックボックス項目Data(iCnt).mblnchkNm1Flag = True Then
                chk1_1.Visible = True
                chk1_1.Text = gudtチェックボックス項目Data(iCnt).mstrchkNm1
                ' Each check box takes its X and Y straight from the configuration, with no added
                ' offset. This differs from the item rows, which add the C_Left offsets.
                chk1_1.Top = gudtチェックボックス項目Data(iCnt).mintchkNm1_Y
                chk1_1.Left = gudtチェックボックス項目Data(iCnt).mintchkNm1_X
            End If
            If gudtチェックボックス項目Data(iCnt).mblnchkNm2Flag = True Then
                chk1_2.Visible = True
                chk1_2.Text = gudtチェックボックス項目Data(iCnt).mstrchkNm2
                chk1_2.Top = gudtチェックボックス項目Data(iCnt).mintchkNm2_Y
                chk1_2.Left = gudtチェックボックス項目Data(iCnt).mintchkNm2_X
            End If
            If gudtチェックボックス項目Data(iCnt).mblnchkNm3Flag = True Then
                chk1_3.Visible = True
                chk1_3.Text = gudtチェックボックス項目Data(iCnt).mstrchkNm3
                chk1_3.Top = gudtチェックボックス項目Data(iCnt).mintchkNm3_Y
                chk1_3.Left = gudtチェックボックス項目Data(iCnt).mintchkNm3_X
            End If
            If gudtチェックボックス項目Data(iCnt).mblnchkNm4Flag = True Then
                chk1_4.Visible = True
                chk1_4.Text = gudtチェックボックス項目Data(iCnt).mstrchkNm4
                chk1_4.Top = gudtチェックボックス項目Data(iCnt).mintchkNm4_Y
                chk1_4.Left = gudtチェックボックス項目Data(iCnt).mintchkNm4_X
            End If
            If gudtチェックボックス項目Data(iCnt).mblnchkNm5Flag = True Then
                chk1_5.Visible = True
                chk1_5.Text = gudtチェックボックス項目Data(iCnt).mstrchkNm5
                chk1_5.Top = gudtチェックボックス項目Data(iCnt).mintchkNm5_Y
                chk1_5.Left = gudtチェックボックス項目Data(iCnt).mintchkNm5_X
            End If
            If gudtチェックボックス項目Data(iCnt).mblnchkNm6Flag = True Then
                chk1_6.Visible = True
                chk1_6.Text = gudtチェックボックス項目Data(iCnt).mstrchkNm6
                chk1_6.Top = gudtチェックボックス項目Data(iCnt).mintchkNm6_Y
                chk1_6.Left = gudtチェックボックス項目Data(iCnt).mintchkNm6_X
            End If
        End If
        ' SetBounds sits outside the If, so entry 1's location and size are applied even when the
        ' group is off. For example, 10, 300, 200, 80 puts the top-left corner at (10, 300) with a
        ' size of 200 by 80. The entry therefore needs sensible bounds whatever its flag.
        gbox_chk_1.SetBounds(gudtチェックボックス項目Data(iCnt).mintLocationX, gudtチェックボックス項目Data(iCnt).mintLocationY,
                             gudtチェックボックス項目Data(iCnt).mintSizeWidth, gudtチェックボックス項目Data(iCnt).mintSizeHeight)

        'チェックボックス(その他集計区分2)
        iCnt = 2
        ' The second check-box group repeats the same steps, using entry 2 and the boxes chk2_1 to
        ' chk2_6.
        If gudtチェックボックス項目Data(iCnt).mintFlag = pFlag.cFlag_ON Then
            gbox_chk_2.Visible = True
            gbox_chk_2.Enabled = True
            gbox_chk_2.Text = gudtチェックボックス項目Data(iCnt).mstrGbxNm
            If gudtチェックボックス項目Data(iCnt).mblnchkNm1Flag = True Then
                chk2_1.Visible = True
                chk2_1.Text = gudtチェックボックス項目Data(iCnt).mstrchkNm1
                chk2_1.Top = gudtチェックボックス項目Data(iCnt).mintchkNm1_Y
                chk2_1.Left = gudtチェックボックス項目Data(iCnt).mintchkNm1_X
            End If
            If gudtチェックボックス項目Data(iCnt).mblnchkNm2Flag = True Then
                chk2_2.Visible = True
                chk2_2.Text = gudtチェックボックス項目Data(iCnt).mstrchkNm2
                chk2_2.Top = gudtチェックボックス項目Data(iCnt).mintchkNm2_Y
                chk2_2.Left = gudtチェックボックス項目Data(iCnt).mintchkNm2_X
            End If
            If gudtチェックボックス項目Data(iCnt).mblnchkNm3Flag = True Then
                chk2_3.Visible = True
                chk2_3.Text = gudtチェックボックス項目Data(iCnt).mstrchkNm3
                chk2_3.Top = gudtチェックボックス項目Data(iCnt).mintchkNm3_Y
                chk2_3.Left = gudtチェックボックス項目Data(iCnt).mintchkNm3_X
            End If
            If gudtチェックボックス項目Data(iCnt).mblnchkNm4Flag = True Then
                chk2_4.Visible = True
                chk2_4.Text = gudtチェックボックス項目Data(iCnt).mstrchkNm4
                chk2_4.Top = gudtチェックボックス項目Data(iCnt).mintchkNm4_Y
                chk2_4.Left = gudtチェックボックス項目Data(iCnt).mintchkNm4_X
            End If
            If gudtチェックボックス項目Data(iCnt).mblnchkNm5Flag = True Then
                chk2_5.Visible = True
                chk2_5.Text = gudtチェックボックス項目Data(iCnt).mstrchkNm5
                chk2_5.Top = gudtチェックボックス項目Data(iCnt).mintchkNm5_Y
                chk2_5.Left = gudtチェックボックス項目Data(iCnt).mintchkNm5_X
            End If
            If gudtチェックボックス項目Data(iCnt).mblnchkNm6Flag = True Then
                chk2_6.Visible = True
                chk2_6.Text = gudtチェックボックス項目Data(iCnt).mstrchkNm6
                chk2_6.Top = gudtチェックボックス項目Data(iCnt).mintchkNm6_Y
                chk2_6.Left = gudtチェックボックス項目Data(iCnt).mintchkNm6_X
            End If
        End If
        ' As with the first group, the bounds come from entry 2 and are applied regardless of its
        ' flag.
        gbox_chk_2.SetBounds(gudtチェックボックス項目Data(iCnt).mintLocationX, gudtチェックボックス項目Data(iCnt).mintLocationY,
                             gudtチェックボックス項目Data(iCnt).mintSizeWidth, gudtチェックボックス項目Data(iCnt).mintSizeHeight)

        '###########ラジオボックス制御用###########
        'ラジオボックス(商品区分・得意先区分)
        iCnt = 1
        ' The first radio-button group reads the same field names (group caption, six per-button
        ' flags, texts and coordinates) from gudtラジオボックス項目Data entry 1. No button's Checked state
        ' is set here.
        If gudtラジオボックス項目Data(iCnt).mintFlag = pFlag.cFlag_ON Then
            gbox_rbn_1.Visible = True
            gbox_rbn_1.Enabled = True
            gbox_rbn_1.Text = gudtラジオボックス項目Data(iCnt).mstrGbxNm
            If gudtラジオボックス項目Data(iCnt).mblnchkNm1Flag = True Then
                rbn1_1.Visible = True
                rbn1_1.Text = gudtラジオボックス項目Data(iCnt).mstrchkNm1
                rbn1_1.Top = gudtラジオボックス項目Data(iCnt).mintchkNm1_Y
                rbn1_1.Left = gudtラジオボックス項目Data(iCnt).mintchkNm1_X
            End If
            If gudtラジオボックス項目Data(iCnt).mblnchkNm2Flag = True Then
                rbn1_2.Visible = True
                rbn1_2.Text = gudtラジオボックス項目Data(iCnt).mstrchkNm2
                rbn1_2.Top = gudtラジオボックス項目Data(iCnt).mintchkNm2_Y
                rbn1_2.Left = gudtラジオボックス項目Data(iCnt).mintchkNm2_X
            End If
            If gudtラジオボックス項目Data(iCnt).mblnchkNm3Flag = True Then
                rbn1_3.Visible = True
                rbn1_3.Text = gudtラジオボックス項目Data(iCnt).mstrchkNm3
                rbn1_3.Top = gudtラジオボックス項目Data(iCnt).mintchkNm3_Y
                rbn1_3.Left = gudtラジオボックス項目Data(iCnt).mintchkNm3_X
            End If
            If gudtラジオボックス項目Data(iCnt).mblnchkNm4Flag = True Then
                rbn1_4.Visible = True
                rbn1_4.Text = gudtラジオボックス項目Data(iCnt).mstrchkNm4
                rbn1_4.Top = gudtラジオボックス項目Data(iCnt).mintchkNm4_Y
                rbn1_4.Left = gudtラジオボックス項目Data(iCnt).mintchkNm4_X
            End If
            If gudtラジオボックス項目Data(iCnt).mblnchkNm5Flag = True Then
                rbn1_5.Visible = True
                rbn1_5.Text = gudtラジオボックス項目Data(iCnt).mstrchkNm5
                rbn1_5.Top = gudtラジオボックス項目Data(iCnt).mintchkNm5_Y
                rbn1_5.Left = gudtラジオボックス項目Data(iCnt).mintchkNm5_X
            End If
            If gudtラジオボックス項目Data(iCnt).mblnchkNm6Flag = True Then
                rbn1_6.Visible = True
                rbn1_6.Text = gudtラジオボックス項目Data(iCnt).mstrchkNm6
                rbn1_6.Top = gudtラジオボックス項目Data(iCnt).mintchkNm6_Y
                rbn1_6.Left = gudtラジオボックス項目Data(iCnt).mintchkNm6_X
            End If
        End If
        ' The group's bounds come from entry 1 of the radio data whether or not the group is
        ' flagged ON.
        gbox_rbn_1.SetBounds(gudtラジオボックス項目Data(iCnt).mintLocationX, gudtラジオボックス項目Data(iCnt).mintLocationY, gudtラジオボックス項目Data(iCnt).mintSizeWidth, gudtラジオボックス項目Data(iCnt).mintSizeHeight)

        'ラジオボックス(ｿｰﾄ順)
        iCnt = 2
        ' The second radio-button group is configured the same way from entry 2, using the buttons
        ' rbn2_1 to rbn2_6.
        If gudtラジオボックス項目Data(iCnt).mintFlag = pFlag.cFlag_ON Then
            gbox_rbn_2.Visible = True
            gbox_rbn_2.Enabled = True
            gbox_rbn_2.Text = gudtラジオボックス項目Data(iCnt).mstrGbxNm
            If gudtラジオボックス項目Data(iCnt).mblnchkNm1Flag = True Then
                rbn2_1.Visible = True
                rbn2_1.Text = gudtラジオボックス項目Data(iCnt).mstrchkNm1
                rbn2_1.Top = gudtラジオボックス項目Data(iCnt).mintchkNm1_Y
                rbn2_1.Left = gudtラジオボックス項目Data(iCnt).mintchkNm1_X
            End If
            If gudtラジオボックス項目Data(iCnt).mblnchkNm2Flag = True Then
                rbn2_2.Visible = True
                rbn2_2.Text = gudtラジオボックス項目Data(iCnt).mstrchkNm2
                rbn2_2.Top = gudtラジオボックス項目Data(iCnt).mintchkNm2_Y
                rbn2_2.Left = gudtラジオボックス項目Data(iCnt).mintchkNm2_X
            End If
            If gudtラジオボックス項目Data(iCnt).mblnchkNm3Flag = True Then
                rbn2_3.Visible = True
                rbn2_3.Text = gudtラジオボックス項目Data(iCnt).mstrchkNm3
                rbn2_3.Top = gudtラジオボックス項目Data(iCnt).mintchkNm3_Y
                rbn2_3.Left = gudtラジオボックス項目Data(iCnt).mintchkNm3_X
            End If
            If gudtラジオボックス項目Data(iCnt).mblnchkNm4Flag = True Then
                rbn2_4.Visible = True
                rbn2_4.Text = gudtラジオボックス項目Data(iCnt).mstrchkNm4
                rbn2_4.Top = gudtラジオボックス項目Data(iCnt).mintchkNm4_Y
                rbn2_4.Left = gudtラジオボックス項目Data(iCnt).mintchkNm4_X
            End If
            If gudtラジオボックス項目Data(iCnt).mblnchkNm5Flag = True Then
                rbn2_5.Visible = True
                rbn2_5.Text = gudtラジオボックス項目Data(iCnt).mstrchkNm5
                rbn2_5.Top = gudtラジオボックス項目Data(iCnt).mintchkNm5_Y
                rbn2_5.Left = gudtラジオボックス項目Data(iCnt).mintchkNm5_X
            End If
            If gudtラジオボックス項目Data(iCnt).mblnchkNm6Flag = True Then
                rbn2_6.Visible = True
                rbn2_6.Text = gudtラジオボックス項目Data(iCnt).mstrchkNm6
                rbn2_6.Top = gudtラジオボックス項目Data(iCnt).mintchkNm6_Y
                rbn2_6.Left = gudtラジオボックス項目Data(iCnt).mintchkNm6_X
            End If
        End If
        ' The group's bounds come from entry 2 of the radio data regardless of its flag.
        gbox_rbn_2.SetBounds(gudtラジオボックス項目Data(iCnt).mintLocationX, gudtラジオボックス項目Data(iCnt).mintLocationY, gudtラジオボックス項目Data(iCnt).mintSizeWidth, gudtラジオボックス項目Data(iCnt).mintSizeHeight)
        ' BringToFront moves this group to the top of the z-order among its siblings. Where its
        ' configured bounds overlap other controls, it is drawn over them and receives their mouse
        ' clicks. It is the only group moved this way.
        gbox_rbn_2.BringToFront()

    End Sub
#End Region


#End Region
End Class
