' Drives the function-key bar of the form. A key press resets the CntFP progress display and the
' shared gintRbnFlag1-4 globals, then closes the form, clears the screen, or runs the input check
' and subプリント実行処理 before opening mFrmRptPrint, making a PDF or writing CSV. fncCSV_Write_Item
' reads those flags and walks gdtbMain, joining lookups in gdtbTenpo, gdtbBumon, gdtbBunri,
' gdtbKyaku and gdtbTenpoTotal into one comma-separated line per row. subタグ処理 maps the focused
' from/to field to its item and calls subHome_Key_Down.
Option Strict Off
Option Explicit On

Partial Public Class mFrmMT1502
	Inherits System.Windows.Forms.Form

	'----------------
	'* Textboxｴﾗｰ制御
	'----------------
	'----------------
	'*　変数
	'----------------
	'抽出件数

	Private Const C_担当者変更 As Integer = 91


	'------------------------------------------
	'* ファンクション名　：fncCSV_Write_Item
	'* 機能　　　　　　　：項目印字
	'* 備考　　　　　　　：
	'------------------------------------------
	Private Function fncCSV_Write_Item() As Boolean
		Dim qty行数 As Integer


		Dim rec店舗 As DataRow
		Dim rec部門 As DataRow
		Dim rec分類 As DataRow
		Dim rec客単価 As DataRow
		Dim rec店舗売上 As DataRow
		Dim strBuff作成 As String

		qty行数 = 0

		Dim objIFind店舗(0) As Object
		Dim objIFind部門(0) As Object
		Dim objIFind分類(0) As Object
		Dim objIFind客単価(3) As Object
		Dim objIFind店舗売上(0) As Object

		'進捗状況フォーム
		'最大値を設定し、カウントをクリアしておく

		CntFP.mcntFPintPbar(0) = gdtbMain.Rows.Count
		' Slot 0 is the bar maximum (the row count) and slot 1 the current position, advanced once
		' per row below.
		CntFP.mcntFPintPbar(1) = qty行数

		fncCSV_Write_Item = True

		Dim rec As DataRow

		For Each rec In gdtbMain.Rows


			qty行数 = qty行数 + 1
			CntFP.mcntFPintPbar(1) = qty行数
			'進捗状況フォーム進捗加算
			CntFP.cntsubFP_Disp(6)
			'
			'各テーブルデータのレコードセットを取得
			'

			strBuff作成 = ""

			strBuff作成 = strBuff作成 & rec("TENPO").ToString & ","


			'対応レコード検索
			objIFind店舗(0) = CInt(rec("TENPO"))
			rec店舗 = gdtbTenpo.Rows.Find(objIFind店舗)
			' When no gdtbTenpo row matches, message 87 fills the name column; if that message
			' lookup fails, nothing is appended, not even the comma.
			If rec店舗 Is Nothing Then
				With gobjCommDB
					If .FncGET_MSG(87, 87) Then
						strBuff作成 = strBuff作成 & .mstrMsg_1 & ","
					End If
				End With
			Else
				strBuff作成 = strBuff作成 & rec店舗("NM").ToString & ","
			End If

            ' The column set depends on the radio flags set by the key handler: flag 1 adds BUMON
            ' code and name, flag 2 adds BUNRI code and name, and flags 3 or 4 add neither.
            If gintRbnFlag1 = 1 Then
                strBuff作成 = strBuff作成 & rec("BUMON").ToString & ","

                '対応レコード検索
                objIFind部門(0) = CInt(rec("BUMON"))
                rec部門 = gdtbBumon.Rows.Find(objIFind部門)
                If rec部門 Is Nothing Then
                    With gobjCommDB
                        If .FncGET_MSG(87, 87) Then
                            strBuff作成 = strBuff作成 & .mstrMsg_1 & ","
                        End If
                    End With
                Else
                    strBuff作成 = strBuff作成 & rec部門("NM").ToString & ","
                End If
            ElseIf gintRbnFlag2 = 1 Then

                strBuff作成 = strBuff作成 & rec("BUNRI").ToString & ","

                '対応レコード検索
                objIFind分類(0) = CInt(rec("BUNRI"))
                rec分類 = gdtbBunri.Rows.Find(objIFind分類)
                If rec分類 Is Nothing Then
                    With gobjCommDB
                        If .FncGET_MSG(87, 87) Then
                            strBuff作成 = strBuff作成 & .mstrMsg_1 & ","
                        End If
                    End With
                Else
                    strBuff作成 = strBuff作成 & rec分類("NM").ToString & ","
                End If
            End If


			strBuff作成 = strBuff作成 & rec("D_URKEI").ToString & ","

			strBuff作成 = strBuff作成 & rec("D_KOSU").ToString & ","

			' The gdtbKyaku key is TENPO, 0, 0, BUMON, so Rows.Find needs a four-column primary
			' key in that order; BUMON is used even in BUNRI mode.
			objIFind客単価(0) = rec("TENPO")
			objIFind客単価(1) = 0
			objIFind客単価(2) = 0
			objIFind客単価(3) = rec("BUMON")

			rec客単価 = gdtbKyaku.Rows.Find(objIFind客単価)

			If rec客単価 Is Nothing Then
				' A missing gdtbKyaku row is written as a literal 0.
				strBuff作成 = strBuff作成 & "0,"
			Else
				strBuff作成 = strBuff作成 & rec客単価("D_KYAKU").ToString & ","

			End If

			strBuff作成 = strBuff作成 & rec("D_NEBIKI").ToString & ","

			strBuff作成 = strBuff作成 & rec("M_URKEI").ToString & ","

			' Same key as the lookup above, repeated to read M_KYAKU.
			objIFind客単価(0) = rec("TENPO")
			objIFind客単価(1) = 0
			objIFind客単価(2) = 0
			objIFind客単価(3) = rec("BUMON")

			rec客単価 = gdtbKyaku.Rows.Find(objIFind客単価)

			If rec客単価 Is Nothing Then
				strBuff作成 = strBuff作成 & "0,"
			Else
				strBuff作成 = strBuff作成 & rec客単価("M_KYAKU").ToString & ","

			End If

			strBuff作成 = strBuff作成 & rec("M_NEBIKI").ToString & ","

			objIFind店舗売上(0) = rec("TENPO")
			rec店舗売上 = gdtbTenpoTotal.Rows.Find(objIFind店舗売上)
			' Share of the store total. With M_URKEI 1234 and the store's M_URKEI 5000, 1234 /
			' 5000 * 100 gives 24.68. A missing total row or a zero on either side writes 0.00 and
			' avoids a division by zero.
			If rec店舗売上 Is Nothing Then
				'ゼロ
				strBuff作成 = strBuff作成 & Format(0, "###0.00") & ","
			ElseIf CDec(rec("M_URKEI")) = 0 Or _
				CDec(rec店舗売上("M_URKEI")) = 0 Then

				strBuff作成 = strBuff作成 & Format(0, "###0.00") & ","
			Else
				strBuff作成 = strBuff作成 & Format((CDec(rec("M_URKEI")) / CDec(rec店舗売上("M_URKEI"))) * 100, "###0.00") & ","
			End If

			' Ratio of M_URKEI to ZY_URKEI as a percentage, forced to 0.00 when either value is
			' zero.
			If CDec(rec("M_URKEI")) = 0 Or _
				CDec(rec("ZY_URKEI")) = 0 Then

				strBuff作成 = strBuff作成 & Format(0, "###0.00") & ","
			Else
				strBuff作成 = strBuff作成 & Format((CDec(rec("M_URKEI")) / CDec(rec("ZY_URKEI"))) * 100, "###0.00") & ","
			End If

			' Ratio of M_URKEI to M_YOSAN as a percentage, with the same zero guard.
			If CDec(rec("M_URKEI")) = 0 Or _
				CDec(rec("M_YOSAN")) = 0 Then

				strBuff作成 = strBuff作成 & Format(0, "###0.00") & ","
			Else
				strBuff作成 = strBuff作成 & Format((CDec(rec("M_URKEI")) / CDec(rec("M_YOSAN"))) * 100, "###0.00") & ","
			End If

			strBuff作成 = strBuff作成 & rec("M_ARA_KIN").ToString & ","

			' M_ARA_KIN as a percentage of M_URKEI. For 300 over 1200 this is 25.00.
			If CDec(rec("M_ARA_KIN")) = 0 Or _
				CDec(rec("M_URKEI")) = 0 Then

				strBuff作成 = strBuff作成 & Format(0, "###0.00") & ","
			Else
				strBuff作成 = strBuff作成 & Format((CDec(rec("M_ARA_KIN")) / CDec(rec("M_URKEI"))) * 100, "###0.00") & ","
			End If


			strBuff作成 = strBuff作成 & rec("M_ZAIKO").ToString & ","

			objIFind店舗売上(0) = rec("TENPO")
			rec店舗売上 = gdtbTenpoTotal.Rows.Find(objIFind店舗売上)
			' M_ZAIKO as a share of the store's M_ZAIKO total, using the same missing-row and zero
			' rules as the sales share.
			If rec店舗売上 Is Nothing Then
				'ゼロ
				strBuff作成 = strBuff作成 & Format(0, "###0.00") & ","
			ElseIf CDec(rec("M_ZAIKO")) = 0 Or _
				CDec(rec店舗売上("M_ZAIKO")) = 0 Then

				strBuff作成 = strBuff作成 & Format(0, "###0.00") & ","
			Else
				strBuff作成 = strBuff作成 & Format((CDec(rec("M_ZAIKO")) / CDec(rec店舗売上("M_ZAIKO"))) * 100, "###0.00") & ","
			End If


			'CSVファイル出力
			If gobjCommDB.pfcCSV_Write_Item(gstrPGMID, True, strBuff作成) Then
			Else
				With gobjCommDB
					If .FncGET_MSG(20, 20) Then
						MsgBox(.mstrMsg_1)
					End If
				End With
				' The loop stops here, so later rows are not written after a failed write.
				fncCSV_Write_Item = False
				Exit Function
			End If
		Next

	End Function
	''' <summary>
	''' When e is False, the flags are reset and the textbox exit check is turned back on. When e is
	''' True for the end, cancel or staff keys, the exit check is switched off so the pending field
	''' is not validated. If a field error is pending and no function key is already active,
	''' mblnChk_Cancel is set.
	''' </summary>
	Private Sub CntFP_cntFkey_Mouse(ByVal e As Boolean, ByVal intI As Integer) Handles CntFP.cntFkey_Mouse
		If e = False Then
			mblnChk_Cancel = False
			mblnFButton_On = False
			NnsTextBox.NnsTextBox.NnsExitCheckSh = True
		ElseIf C_F終了 = intI Or C_F中止 = intI Or C_F担当 = intI Then
			NnsTextBox.NnsTextBox.NnsExitCheckSh = False
			If mblnERR_On = True Then
				If mblnFButton_On = False Then
					mblnChk_Cancel = True
				End If
			End If

		End If
	End Sub

	Private Sub CntFP_cntFkey_Down(ByVal e As Integer) Handles CntFP.cntFkey_Down
		Dim objForm As mFrmRptPrint

		' The report form is created before the key is known. The branches that show it dispose it
		' and set it to Nothing, and the disposal after the Select covers every other branch.
		objForm = New mFrmRptPrint
		'***************************************************
		'***  変数の初期化など共通カット処理
		'***************************************************
		'進捗状況コントロールを設定

		gcntFP = CntFP

		'進捗状況要素をクリアし、グリッドクリアしておく
		CntFP.mcntFPintPbar(1) = 0
		CntFP.cntsubFP_Disp(6)
		CntFP.mcntFPstrMsg = ""
		CntFP.cntsubFP_Disp(5)

		'ハンドルを設定。
		gHandle = lbl処理区分.Handle

		'ラジオボタンのフラグ
		gintRbnFlag1 = 0
		' Flags are cleared on every key, so a branch that does not set one leaves all four at 0.
		gintRbnFlag2 = 0
		gintRbnFlag3 = 0
		gintRbnFlag4 = 0

		'***************************************************
		'***  ファンクション処理
		'***************************************************
		Select Case e
			Case C_F終了
				'終了
				Me.Close()

			Case C_F中止
				'クリア
				sub画面初期化()

			Case C_F印刷
				'実行
				If fnc実行条件チェック() = True Then
					'ラジオボタンのフラグ

					If rbn1_1.Checked = True Then
						gintRbnFlag1 = 1
					ElseIf rbn1_2.Checked = True Then
						gintRbnFlag2 = 1
					ElseIf rbn1_3.Checked = True Then
						gintRbnFlag3 = 1
					ElseIf rbn1_4.Checked = True Then
						gintRbnFlag4 = 1
					End If

					' The print and preview branches set the radio flags before subプリント実行処理. The
					' CSV branch sets them only after it, and only when records were found.
					subプリント実行処理()
					If mdecRec_Cnt > 0 Then
						' gintPrintType is set before ShowDialog: 1 for print, 2 for preview, 3
						' for PDF.
						gintPrintType = 1
						objForm.ShowDialog()
						objForm.Dispose()
						objForm = Nothing
					End If
				End If


			Case C_F即印刷
				'見本
				If fnc実行条件チェック() = True Then
					'ラジオボタンのフラグ
					If rbn1_1.Checked = True Then
						gintRbnFlag1 = 1
					ElseIf rbn1_2.Checked = True Then
						gintRbnFlag2 = 1
					ElseIf rbn1_3.Checked = True Then
						gintRbnFlag3 = 1
					ElseIf rbn1_4.Checked = True Then
						gintRbnFlag4 = 1
					End If

					subプリント実行処理()
					If mdecRec_Cnt > 0 Then
						gintPrintType = 2
						objForm.ShowDialog()
						objForm.Dispose()
						objForm = Nothing
					End If
				End If

			Case C_FＰＤＦ
				'ＰＤＦ
				If fnc実行条件チェック() = True Then
					'ラジオボタンのフラグ
					If rbn1_1.Checked = True Then
						gintRbnFlag1 = 1
					ElseIf rbn1_2.Checked = True Then
						gintRbnFlag2 = 1
					ElseIf rbn1_3.Checked = True Then
						gintRbnFlag3 = 1
					ElseIf rbn1_4.Checked = True Then
						gintRbnFlag4 = 1
					End If

					subプリント実行処理()
					If mdecRec_Cnt > 0 Then
						With gobjCommDB
							If .FncGET_MSG(28, 28) Then
								CntFP.mcntFPstrMsg = .mstrMsg_1
							End If
						End With

						CntFP.cntsubFP_Disp(5)

						Dim intPDFFileFlg As Integer
						intPDFFileFlg = subPDFFile_Out()
						' The report form opens only when subPDFFile_Out returns 0.
						If intPDFFileFlg = 0 Then
							gintPrintType = 3
							objForm.ShowDialog()
							objForm.Dispose()
							objForm = Nothing
						End If
					Else
						With gobjCommDB
							CntFP.mcntFPstrMsg = ""
						End With
						CntFP.cntsubFP_Disp(5)
					End If
				End If


			Case C_FＣＳＶ
				'ＣＳＶ出力
				If fnc実行条件チェック() = True Then
					subプリント実行処理()
					If mdecRec_Cnt > 0 Then
						If rbn1_1.Checked = True Then
							gintRbnFlag1 = 1
						ElseIf rbn1_2.Checked = True Then
							gintRbnFlag2 = 1
						ElseIf rbn1_3.Checked = True Then
							gintRbnFlag3 = 1
						ElseIf rbn1_4.Checked = True Then
							gintRbnFlag4 = 1
						End If

						subＣＳＶ書出処理()
					Else
						CntFP.mcntFPstrMsg = ""
						CntFP.cntsubFP_Disp(5)
					End If
				End If

			Case C_F実行

			Case C_F担当
				'メニュー
				mblnChk_Cancel = True
				' mblnChk_Cancel and mintTag are set before subHome_Key_Down receives C_担当者変更
				' (91).
				mintTag = C_担当者変更
				subHome_Key_Down(C_担当者変更)

			Case C_F設定
				'設定
				Dim frmSetting As FrmMT1502_設定
				frmSetting = New FrmMT1502_設定
				frmSetting.ShowDialog()
				frmSetting.Dispose()
				frmSetting = Nothing

				' Redraws the bar after the settings dialog closes.
				CntFP.cntsubFP_Disp(1)

		End Select
		If Not objForm Is Nothing Then objForm.Dispose()
		e = 0
	End Sub

	''' <summary>
	''' Fails with message 17 on the status line when a field error is pending or when neither
	''' chk1_1 nor chk1_2 is checked; otherwise it returns True.
	''' </summary>
	Private Function fnc実行条件チェック() As Boolean

		fnc実行条件チェック = True

		If mblnERR_On Then
			With gobjCommDB
				If .FncGET_MSG(17, 17) Then
					CntFP.mcntFPstrMsg = .mstrMsg_1
				End If
			End With

			CntFP.cntsubFP_Disp(5)
			fnc実行条件チェック = False
			Exit Function
		End If

		'チェックボックスのチェック
		If chk1_1.Checked = False And _
			chk1_2.Checked = False Then
			With gobjCommDB
				If .FncGET_MSG(17, 17) Then
					CntFP.mcntFPstrMsg = .mstrMsg_1
				End If
			End With

			CntFP.cntsubFP_Disp(5)
			fnc実行条件チェック = False
			Exit Function
		End If
	End Function
	'------------------------------------------
	'* サブルーチン名　：subタグ処理
	'* 機能　　　　　　：タグ処理
	'* 備考　　　　　　：
	'------------------------------------------
	Public Sub subタグ処理()

		mintTag = 0

		' The active control's Tag is converted to an integer implicitly under Option Strict Off.
		mintTag = Me.ActiveControl.Tag

		Dim int項目 As Integer

		' Each F/T pair maps to one item index. A tag outside these pairs leaves int項目 at 0, so
		' entry 0 of gudt項目Data is checked.
		Select Case mintTag

			Case C_店舗F, C_店舗T
				int項目 = C_店舗

			Case C_年月F, C_年月T
				int項目 = C_年月

			Case C_日付F, C_日付T
				int項目 = C_日付

			Case C_大分F, C_大分T
				int項目 = C_大分

			Case C_分類F, C_分類T
				int項目 = C_分類

			Case C_部門F, C_部門T
				int項目 = C_部門

			Case C_仕入先F, C_仕入先T
				int項目 = C_仕入先

			Case C_メーカーF, C_メーカーT
				int項目 = C_メーカー

			Case C_商品F, C_商品T
				int項目 = C_商品

			Case C_得意先F, C_得意先T
				int項目 = C_得意先

			Case C_担当者F, C_担当者T
				int項目 = C_担当者

			Case C_クラスF, C_クラスT
				int項目 = C_クラス

		End Select

		' subHome_Key_Down runs only for items whose mintHome is above 0.
		If gudt項目Data(int項目).mintHome > 0 Then
			subHome_Key_Down(int項目)
		End If

	End Sub


End Class
