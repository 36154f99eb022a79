' Builds the in-memory DataTables this form totals into, fills code-to-name lookup tables from
' master objects for the configured company, and folds summary result rows into a main table and a
' per-store total table. subdtbData_To_dtbMain_Syori walks gFrm集計明細.gudtOutTable_1 and hands each
' row to subRowData_Syori. That routine copies the row's fields into the shared gItemData, then
' does a Find-or-insert against gdtbTenpoTotal and gdtbMain. The insert routines zero a new row
' and reuse the matching update routine to add the values. The schema routines call Columns.Add,
' so each must run once before its table is filled or searched. The class-code text box handlers
' show the code's name and use flag fields to stop a LostFocus pass from running twice.
Partial Public Class mFrmMT1502
    Inherits System.Windows.Forms.Form

#Region " ＭＥＭＢＥＲ定義 "
#End Region

#Region " 内部メソッド "
    ''' <summary>
    ''' Gives gdtbKyaku a four-column composite key in the order TENPO, DBNRI, BUNRI, BUMON, plus
    ''' five decimal amount columns that default to 0. Any Rows.Find on this table must pass its
    ''' four values in that same order.
    ''' </summary>
    Private Sub subKyakuDataTable_Set()

        ' Clear removes only rows, not columns, so a second call would hit Columns.Add with names
        ' that already exist, and that throws.
        gdtbKyaku.Clear()
        Dim pky(3) As DataColumn                            '主キーエリア
        pky(0) = gdtbKyaku.Columns.Add("TENPO", GetType(Integer))
        pky(1) = gdtbKyaku.Columns.Add("DBNRI", GetType(Integer))
        pky(2) = gdtbKyaku.Columns.Add("BUNRI", GetType(Integer))
        pky(3) = gdtbKyaku.Columns.Add("BUMON", GetType(Integer))
        gdtbKyaku.Columns("TENPO").DefaultValue = 0
        gdtbKyaku.Columns("BUMON").DefaultValue = 0
        gdtbKyaku.Columns("DBNRI").DefaultValue = 0
        gdtbKyaku.Columns("BUNRI").DefaultValue = 0
        gdtbKyaku.PrimaryKey = pky


        ' Amount columns default to 0 so that a new row can be summed with CDec at once; CDec on a
        ' DBNull value would throw.
        gdtbKyaku.Columns.Add("D_KYAKU", GetType(Decimal))
        gdtbKyaku.Columns("D_KYAKU").DefaultValue = 0
        gdtbKyaku.Columns.Add("W_KYAKU", GetType(Decimal))
        gdtbKyaku.Columns("W_KYAKU").DefaultValue = 0
        gdtbKyaku.Columns.Add("M_KYAKU", GetType(Decimal))
        gdtbKyaku.Columns("M_KYAKU").DefaultValue = 0
        gdtbKyaku.Columns.Add("K_KYAKU", GetType(Decimal))
        gdtbKyaku.Columns("K_KYAKU").DefaultValue = 0
        gdtbKyaku.Columns.Add("Y_KYAKU", GetType(Decimal))
        gdtbKyaku.Columns("Y_KYAKU").DefaultValue = 0


    End Sub

    ''' <summary>
    ''' Gives gdtbTenpoTotal a single TENPO key, which is why subRowData_Syori searches it with a
    ''' one-element array. M_ZAIKO receives type 7 stock values, and the other three columns receive
    ''' type 8 sales values.
    ''' </summary>
    Private Sub subTenpoTotalDataTable_Set()

        gdtbTenpoTotal.Clear()
        Dim pky(0) As DataColumn                            '主キーエリア

        pky(0) = gdtbTenpoTotal.Columns.Add("TENPO", GetType(Integer))
        gdtbTenpoTotal.Columns("TENPO").DefaultValue = 0
        gdtbTenpoTotal.PrimaryKey = pky


        gdtbTenpoTotal.Columns.Add("M_KOSU", GetType(Decimal))
        gdtbTenpoTotal.Columns("M_KOSU").DefaultValue = 0
        gdtbTenpoTotal.Columns.Add("M_URKEI", GetType(Decimal))
        gdtbTenpoTotal.Columns("M_URKEI").DefaultValue = 0
        gdtbTenpoTotal.Columns.Add("M_NEBIKI", GetType(Decimal))
        gdtbTenpoTotal.Columns("M_NEBIKI").DefaultValue = 0
        gdtbTenpoTotal.Columns.Add("M_ZAIKO", GetType(Decimal))
        gdtbTenpoTotal.Columns("M_ZAIKO").DefaultValue = 0


    End Sub

    ''' <summary>
    ''' Each subGet...NM routine gives its table a CD key and an NM column, then fills it through
    ''' the master object for gintIni会社. Lookups by code are then a single Rows.Find.
    ''' </summary>
    Private Sub subGetTenpoNM()

        Dim pky(0) As DataColumn                            '主キーエリア

        pky(0) = gdtbTenpo.Columns.Add("CD", GetType(Integer))
        gdtbTenpo.PrimaryKey = pky
        gdtbTenpo.Columns.Add("NM", GetType(String))

        ' The company must be set on the object before the fill call, because that call reads
        ' mintKAISYA.
        With gobjTenpo
            .mintKAISYA = gintIni会社
            .fncSQL_DataTable_Index_Get(gdtbTenpo)
        End With

    End Sub

    Private Sub subGetDbnriNM()

        Dim pky(0) As DataColumn                            '主キーエリア

        pky(0) = gdtbDbnri.Columns.Add("CD", GetType(Integer))
        gdtbDbnri.PrimaryKey = pky
        gdtbDbnri.Columns.Add("NM", GetType(String))

        With gobjDbnri
            .mintKAISYA = gintIni会社
            .fncSQL_DataTable_Index_Get(gdtbDbnri)
        End With

    End Sub

    Private Sub subGetBunriNM()

        Dim pky(0) As DataColumn                            '主キーエリア

        pky(0) = gdtbBunri.Columns.Add("CD", GetType(Integer))
        gdtbBunri.PrimaryKey = pky
        gdtbBunri.Columns.Add("NM", GetType(String))

        With gobjBunri
            .mintKAISYA = gintIni会社
            .fncSQL_DataTable_Index_Get(gdtbBunri)
        End With

    End Sub

    Private Sub subGetBumonNM()

        Dim pky(0) As DataColumn                            '主キーエリア

        pky(0) = gdtbBumon.Columns.Add("CD", GetType(Integer))
        gdtbBumon.PrimaryKey = pky
        gdtbBumon.Columns.Add("NM", GetType(String))

        With gobjBumon
            .mintKaisya = gintIni会社
            .fncSQL_DataTable_Index_Get(gdtbBumon)
        End With

    End Sub

    Private Sub subGetSiireNM()

        Dim pky(0) As DataColumn                            '主キーエリア

        pky(0) = gdtbSiire.Columns.Add("CD", GetType(Integer))
        gdtbSiire.PrimaryKey = pky
        gdtbSiire.Columns.Add("NM", GetType(String))

        With gobjSiire
            .mintKAISYA = gintIni会社
            .fncSQL_DataTable_Index_Get(gdtbSiire)
        End With

    End Sub

    Private Sub subGetMakerNM()

        Dim pky(0) As DataColumn                            '主キーエリア

        pky(0) = gdtbMaker.Columns.Add("CD", GetType(Integer))
        gdtbMaker.PrimaryKey = pky
        gdtbMaker.Columns.Add("NM", GetType(String))

        With gobjMaker
            .mintKaisya = gintIni会社
            .fncSQL_DataTable_Index_Get(gdtbMaker)
        End With

    End Sub


    ''' <summary>
    ''' Staff, product and gdtbKmf codes use a Long key, while store, group and class codes use
    ''' Integer.
    ''' </summary>
    Private Sub subGetTantoNM()

        Dim pky(0) As DataColumn                            '主キーエリア

        pky(0) = gdtbTanto.Columns.Add("CD", GetType(Long))
        gdtbTanto.PrimaryKey = pky
        gdtbTanto.Columns.Add("NM", GetType(String))

        With gobjTanto
            .mintKAISYA = gintIni会社
            .fncSQL_DataTable_Index_Get(gdtbTanto)
        End With

    End Sub


    ''' <summary>
    ''' Only builds the schema. Rows come later from subgdtbSyohn_Nm_Get, which loads every product,
    ''' or from subgdtbSyohn_Nm_Get条件, which loads a filtered set.
    ''' </summary>
    Private Sub subGetSyohnNM()

        Dim pky(0) As DataColumn                            '主キーエリア


        pky(0) = gdtbSyohn.Columns.Add("CD", GetType(Long))
        gdtbSyohn.PrimaryKey = pky
        gdtbSyohn.Columns.Add("NM", GetType(String))


    End Sub

    ''' <summary>
    ''' Clears the rows first so a refill replaces earlier data instead of adding to it; the key
    ''' would reject duplicate codes.
    ''' </summary>
    Private Sub subgdtbSyohn_Nm_Get()

        gdtbSyohn.Clear()

        With gobjSyohn
            .mintKaisya = gintIni会社

            .fncSQL_DataTable_Index_Get(gdtbSyohn)
        End With

    End Sub

    ''' <summary>
    ''' Loads products for the store being processed, limited to the group and department ranges
    ''' entered on screen. If FncSyohn_Home_Chk returns False, the table is left as it was.
    ''' </summary>
    Private Sub subgdtbSyohn_Nm_Get条件()

        If FncSyohn_Home_Chk() = False Then Exit Sub

        Dim intTenpo As Integer = gFrmMs_Get.mintIn処理店舗
        Dim intBumon_From As Integer
        Dim intBumon_To As Integer
        Dim intBunrui_From As Integer
        Dim intBunrui_To As Integer

        '分類範囲設定
        If gudt項目Data(C_分類).mintFlag = pFlag.cFlag_OFF Then
            intBunrui_From = 0
            intBunrui_To = 9999
        Else
            ' When the item is off, the range opens to 0–9999. When mintToTxtFlag is 0 only the
            ' From box counts, so From text "12" gives a range of 12–12. Otherwise the range is
            ' From to To. CInt throws if the text is empty or not numeric.
            If gudt項目Data(C_分類).mintToTxtFlag = 0 Then
                intBunrui_From = CInt(txt分類From.Text)
                intBunrui_To = CInt(txt分類From.Text)
            Else
                intBunrui_From = CInt(txt分類From.Text)
                intBunrui_To = CInt(txt分類To.Text)
            End If
        End If

        '部門範囲設定
        If gudt項目Data(C_部門).mintFlag = pFlag.cFlag_OFF Then
            intBumon_From = 0
            intBumon_To = 9999
        Else
            If gudt項目Data(C_部門).mintToTxtFlag = 0 Then
                intBumon_From = CInt(txt部門From.Text)
                intBumon_To = CInt(txt部門From.Text)
            Else
                intBumon_From = CInt(txt部門From.Text)
                intBumon_To = CInt(txt部門To.Text)
            End If
        End If

        With gobjSyohn
            .mintKaisya = gintIni会社
            ' Group range is passed before department range, matching the parameter order of
            ' FncSQL_DataTable_Get_条件.
            .FncSQL_DataTable_Get_条件(gdtbSyohn, intTenpo, intBunrui_From, intBunrui_To, _
                                                intBumon_From, intBumon_To)
        End With

    End Sub

    ''' <summary>
    ''' Unlike the other schema routines, this one also performs its first load through
    ''' subgdtbKmf_Nm_Get, which can then be called again to reload.
    ''' </summary>
    Private Sub subGetKmfNM()

        Dim pky(0) As DataColumn                            '主キーエリア

        pky(0) = gdtbKmf.Columns.Add("CD", GetType(Long))
        gdtbKmf.PrimaryKey = pky
        gdtbKmf.Columns.Add("NM", GetType(String))

        subgdtbKmf_Nm_Get()

    End Sub

    Private Sub subgdtbKmf_Nm_Get()

        gdtbKmf.Clear()

        With gobjKmf
            .mintKaisya = gintIni会社
            .fncSQL_DataTable_Index_Get(gdtbKmf)
        End With

    End Sub

    Private Sub subGetclassNM()

        Dim pky(0) As DataColumn                            '主キーエリア

        pky(0) = gdtbClass.Columns.Add("CD", GetType(Integer))
        gdtbClass.PrimaryKey = pky
        gdtbClass.Columns.Add("NM", GetType(String))


        With gobjClass
            .mintKaisya = gintIni会社
            .fncSQL_DataTable_Index_Get(gdtbClass)
        End With

    End Sub

    ''' <summary>
    ''' Each Type from 1 to 8 feeds every row of gudtOutTable_1 to subRowData_Syori with that same
    ''' Type. Any other value does nothing.
    ''' </summary>
    Private Sub subdtbData_To_dtbMain_Syori(ByVal Type As Integer)

        Dim intRow As Integer
        Dim intCount As Integer

        With gFrm集計明細

            Select Case Type
                Case 1 'データテーブルＭＡＩＮの作成
                    intCount = .gudtOutTable_1.Rows.Count
                    For intRow = 0 To intCount - 1
                        subRowData_Syori(1, .gudtOutTable_1.Rows(intRow))
                    Next

                Case 2
                    intCount = .gudtOutTable_1.Rows.Count
                    For intRow = 0 To intCount - 1
                        subRowData_Syori(2, .gudtOutTable_1.Rows(intRow))
                    Next
                Case 3
                    intCount = .gudtOutTable_1.Rows.Count
                    For intRow = 0 To intCount - 1
                        subRowData_Syori(3, .gudtOutTable_1.Rows(intRow))
                    Next
                Case 4
                    intCount = .gudtOutTable_1.Rows.Count
                    For intRow = 0 To intCount - 1
                        subRowData_Syori(4, .gudtOutTable_1.Rows(intRow))
                    Next
                Case 5
                    intCount = .gudtOutTable_1.Rows.Count
                    For intRow = 0 To intCount - 1
                        subRowData_Syori(5, .gudtOutTable_1.Rows(intRow))
                    Next
                Case 6
                    intCount = .gudtOutTable_1.Rows.Count
                    For intRow = 0 To intCount - 1
                        subRowData_Syori(6, .gudtOutTable_1.Rows(intRow))
                    Next
                Case 7
                    intCount = .gudtOutTable_1.Rows.Count
                    For intRow = 0 To intCount - 1
                        subRowData_Syori(7, .gudtOutTable_1.Rows(intRow))
                    Next
                Case 8
                    intCount = .gudtOutTable_1.Rows.Count
                    For intRow = 0 To intCount - 1
                        subRowData_Syori(8, .gudtOutTable_1.Rows(intRow))
                    Next
            End Select

        End With

    End Sub

    ''' <summary>
    ''' Copies one result row into gItemData according to its type, then adds it to the running
    ''' totals. Every branch sets gItemData.intTENPO, so the 99999 left by the all-store block never
    ''' carries into the next row.
    ''' </summary>
    Private Sub subRowData_Syori(ByVal intTYpe As Integer, _
                                 ByVal dROW As DataRow)

        Dim itemFindMain(1) As Object
        Dim itemFindtentyo(0) As Object
        Dim rowFind As DataRow

        ' Types 1 to 5 share these columns. A null discount counts as 0, but a null in the other
        ' columns makes CDec or CInt throw.
        If intTYpe >= 1 And intTYpe <= 5 Then
            gItemData.intTENPO = CInt(dROW.Item("GTENPO"))
            gItemData.intBumon = CInt(dROW.Item("GBUMON"))

            gItemData.decKosu = CDec(dROW.Item("URIALL_KOSU"))
            gItemData.decUrkei = CDec(dROW.Item("URIALL_URKEI"))
            If IsDBNull(dROW.Item("URIALL_UNEBIK")) = True Then
                gItemData.decNebiki = 0
            Else
                gItemData.decNebiki = CDec(dROW.Item("URIALL_UNEBIK"))
            End If
        End If

        Select Case intTYpe

            Case 1

            Case 2

            Case 3

                ' Only type 3 carries the gross-profit and budget values that subMain_Update adds
                ' to M_ARA_KIN and M_YOSAN.
                gItemData.decAra_Kin = CDec(dROW.Item("URIALL_SORI"))
                gItemData.decYosan = CDec(dROW.Item("YOS_B_URKEI"))

            Case 4

            Case 5

            Case 6
                gItemData.intTENPO = CInt(dROW.Item("GTENPO"))
                gItemData.intBumon = CInt(dROW.Item("GBUMON"))

                ' Type 6 reads only the sales total, and subMain_Update adds it to ZY_URKEI.
                gItemData.decZennenUri = CDec(dROW.Item("URIALL_URKEI"))

            Case 7
                gItemData.intTENPO = CInt(dROW.Item("GTENPO"))
                gItemData.intBumon = CInt(dROW.Item("GBUMON"))

                ' The four stock values are later combined as Szai_Ta + Ssir + Sido − SUri.
                gItemData.decSzai_Ta_Dkei = CDec(dROW.Item("SZAI_TA_DKEI"))
                gItemData.decSsir_Dkei = CDec(dROW.Item("SSIR_DKEI"))
                gItemData.decSUri_Dkei = CDec(dROW.Item("SURI_DKEI"))
                gItemData.decSido_Dkei = CDec(dROW.Item("SIDO_DKEI"))

            Case Else

                ' Type 8, and any type above it, reads no department, so gItemData.intBumon keeps
                ' whatever the previous call set.
                gItemData.intTENPO = CInt(dROW.Item("GTENPO"))

                gItemData.decKosu = CDec(dROW.Item("URIALL_KOSU"))
                gItemData.decUrkei = CDec(dROW.Item("URIALL_URKEI"))
                If IsDBNull(dROW.Item("URIALL_UNEBIK")) = True Then
                    gItemData.decNebiki = 0
                Else
                    gItemData.decNebiki = CDec(dROW.Item("URIALL_UNEBIK"))
                End If

        End Select

        '-- NO8 店別データ処理 --
        '-- 店別データテーブルに更新
        If intTYpe = 7 Or intTYpe = 8 Then

            ' Types 7 (stock) and 8 (month sales) feed gdtbTenpoTotal. Find with one value matches its
            ' single-column key.
            itemFindtentyo(0) = gItemData.intTENPO                        '店舗CD


            ' No match means this store has not appeared yet in the current run, so a new total
            ' row is inserted.
            rowFind = gdtbTenpoTotal.Rows.Find(itemFindtentyo)

            If rowFind Is Nothing Then
                '-- 追加処理 --
                '|| KEY BRAKE
                subTenpoTotal_Insert(intTYpe)
            Else

                '-- 更新処理 --
                '|| DATA BRAKE
                subTenpoTotal_Update(intTYpe, rowFind)

            End If

        End If

        '-- メインデータテーブル処理
        'データをグループテーブル単位で処理して、ＤＢに更新
        If gblnItemTenpo = True Then


            ' gdtbMain is searched with two values, store then department, so its primary key has
            ' to be exactly those two columns in that order.
            itemFindMain(0) = gItemData.intTENPO                        '店舗CD
            itemFindMain(1) = gItemData.intBumon                        '部門CD

            rowFind = gdtbMain.Rows.Find(itemFindMain)

            ' Types 2, 4, 5 and 8 add nothing in subMain_Update, but a key not yet present still
            ' gets a zero-valued row.
            If rowFind Is Nothing Then
                '-- 追加処理 --
                '|| KEY BRAKE
                subMain_Insert(intTYpe)

            Else

                '-- 更新処理 --
                '|| DATA BRAKE
                subMain_Update(intTYpe, rowFind)

            End If

        End If

        '-- メインデータテーブル処理
        'データをグループテーブル単位で処理して、ＤＢに更新
        If gblnAllTenpo = True Then

            ' Reuses the same row's values for the all-store row under store code 99999. With both
            ' flags on, a row for store 3, department 10 with sales 500 adds 500 to both (3,10)
            ' and (99999,10). This must stay after the per-store block because it overwrites
            ' intTENPO.
            gItemData.intTENPO = 99999

            itemFindMain(0) = gItemData.intTENPO                        '店舗CD
            itemFindMain(1) = gItemData.intBumon                        '部門CD

            rowFind = gdtbMain.Rows.Find(itemFindMain)

            If rowFind Is Nothing Then
                '-- 追加処理 --
                '|| KEY BRAKE
                subMain_Insert(intTYpe)

            Else

                '-- 更新処理 --
                '|| DATA BRAKE
                subMain_Update(intTYpe, rowFind)

            End If

        End If

    End Sub

    ''' <summary>
    ''' Starts a new gdtbMain row for the current store and department, with the department's name
    ''' and group codes taken from the master objects.
    ''' </summary>
    Private Sub subMain_Insert(ByVal intType As Integer)

        Dim rowINSERT As DataRow

        With gobjBumon

            ' Both master objects are cleared first so that values from an earlier lookup cannot
            ' leak into this row.
            gobjBumon.sub部門_Clear_All()
            gobjBunri.sub分類_Clear_All()

            ' The department's GRUP is used as the group code for the group lookup, and that
            ' group's own GRUP becomes DBNRI. For example, department 10 with GRUP 2, whose group
            ' has GRUP 1, gives BUNRI 2 and DBNRI 1.
            .mudtBUMON(0).mintKAISYA = gintIni会社                          '会社ＣＤ セットしないとNothing
            .mudtBUMON(0).mintCD = gItemData.intBumon

            If .fnc部門_get() = True Then
                gobjBunri.sub分類_Clear_All()
                gobjBunri.mudtBUNRI(0).mintKAISYA = gintIni会社                          '会社ＣＤ セットしないとNothing
                gobjBunri.mudtBUNRI(0).mintCD = .mudtBUMON(0).mintGRUP
                gobjBunri.fnc分類_get()

            Else
                ' When the department is not found, DBNRI is forced to 0.
                gobjBunri.mudtBUNRI(0).mintGRUP = 0
            End If
        End With

        rowINSERT = gdtbMain.NewRow

        rowINSERT.Item("TENPO") = gItemData.intTENPO
        rowINSERT.Item("BUMON") = gItemData.intBumon


        rowINSERT.Item("NAME") = gobjBumon.mudtBUMON(0).mstrNM

        rowINSERT.Item("DBNRI") = gobjBunri.mudtBUNRI(0).mintGRUP
        rowINSERT.Item("BUNRI") = gobjBumon.mudtBUMON(0).mintGRUP
        ' Accumulators are zeroed explicitly because subMain_Update reads them with CDec before
        ' adding, and CDec on a DBNull value would throw.
        rowINSERT.Item("D_KOSU") = 0
        rowINSERT.Item("D_URKEI") = 0
        rowINSERT.Item("D_NEBIKI") = 0
        rowINSERT.Item("M_KOSU") = 0
        rowINSERT.Item("M_URKEI") = 0
        rowINSERT.Item("M_NEBIKI") = 0
        rowINSERT.Item("ZY_URKEI") = 0
        rowINSERT.Item("M_YOSAN") = 0
        rowINSERT.Item("M_ARA_KIN") = 0
        rowINSERT.Item("M_ZAIKO") = 0

        '項目データを加算する
        subMain_Update(intType, rowINSERT)

        '加算された項目をデータベースへ追加
        gdtbMain.Rows.Add(rowINSERT)

    End Sub

    ''' <summary>
    ''' Adds the gItemData values for one type to the matching columns of a gdtbMain row. It is used
    ''' for both new and existing rows, so each column's total is the sum of every row of that type
    ''' with the same key.
    ''' </summary>
    Private Sub subMain_Update(ByVal intType As Integer, ByVal rowFind As DataRow)

        Select Case intType
            ' For example, two type 1 rows of the same key with counts 4 and 6 leave D_KOSU at 10.
            Case 1
                rowFind.Item("D_KOSU") = CDec(rowFind.Item("D_KOSU")) + gItemData.decKosu
                rowFind.Item("D_URKEI") = CDec(rowFind.Item("D_URKEI")) + gItemData.decUrkei
                rowFind.Item("D_NEBIKI") = CDec(rowFind.Item("D_NEBIKI")) + gItemData.decNebiki

            Case 2

            Case 3

                rowFind.Item("M_KOSU") = CDec(rowFind.Item("M_KOSU")) + gItemData.decKosu
                rowFind.Item("M_URKEI") = CDec(rowFind.Item("M_URKEI")) + gItemData.decUrkei
                rowFind.Item("M_NEBIKI") = CDec(rowFind.Item("M_NEBIKI")) + gItemData.decNebiki

                rowFind.Item("M_YOSAN") = CDec(rowFind.Item("M_YOSAN")) + gItemData.decYosan
                rowFind.Item("M_ARA_KIN") = CDec(rowFind.Item("M_ARA_KIN")) + gItemData.decAra_Kin

            Case 4

            Case 5

            Case 6

                rowFind.Item("ZY_URKEI") = CDec(rowFind.Item("ZY_URKEI")) + gItemData.decZennenUri

            Case 7

                ' For example, opening 1000 + purchases 300 + moves 50 − sales 400 adds 950 to
                ' M_ZAIKO.
                rowFind.Item("M_ZAIKO") = CDec(rowFind.Item("M_ZAIKO")) + gItemData.decSzai_Ta_Dkei + gItemData.decSsir_Dkei _
                                          + gItemData.decSido_Dkei - gItemData.decSUri_Dkei

        End Select

    End Sub


    ''' <summary>
    ''' Works like subMain_Insert but keyed by store only and needs no master lookups.
    ''' </summary>
    Private Sub subTenpoTotal_Insert(ByVal intType As Integer)

        Dim rowINSERT As DataRow

        rowINSERT = gdtbTenpoTotal.NewRow

        rowINSERT.Item("TENPO") = gItemData.intTENPO

        rowINSERT.Item("M_KOSU") = 0
        rowINSERT.Item("M_URKEI") = 0
        rowINSERT.Item("M_NEBIKI") = 0
        rowINSERT.Item("M_ZAIKO") = 0

        '項目データを加算する
        subTenpoTotal_Update(intType, rowINSERT)

        '加算された項目をデータベースへ追加
        gdtbTenpoTotal.Rows.Add(rowINSERT)

    End Sub

    Private Sub subTenpoTotal_Update(ByVal intType As Integer, _
                                     ByVal rowFind As DataRow)

        ' Type 8 adds quantity, sales and discount; type 7 adds the stock formula.
        If intType = 8 Then
            rowFind.Item("M_KOSU") = CDec(rowFind.Item("M_KOSU")) + gItemData.decKosu
            rowFind.Item("M_URKEI") = CDec(rowFind.Item("M_URKEI")) + gItemData.decUrkei
            rowFind.Item("M_NEBIKI") = CDec(rowFind.Item("M_NEBIKI")) + gItemData.decNebiki
        Else
            ' Any type other than 8 takes this branch, but only types 7 and 8 reach this routine.
            rowFind.Item("M_ZAIKO") = CDec(rowFind.Item("M_ZAIKO")) + gItemData.decSzai_Ta_Dkei + gItemData.decSsir_Dkei _
                                      + gItemData.decSido_Dkei - gItemData.decSUri_Dkei
        End If


    End Sub

    ''' <summary>
    ''' Returns the class name for a code. It returns an empty string when the class item is not on
    ''' or when the code is not in gdtbClass.
    ''' </summary>
    Private Function fncclass_Nm_Get(ByVal intCd As Long) As String

        Dim item(0) As Object   '抽出キー
        Dim rowFind As DataRow
        fncclass_Nm_Get = ""

        If gudt項目Data(C_クラス).mintFlag = pFlag.cFlag_ON Then

            item(0) = intCd

            rowFind = gdtbClass.Rows.Find(item)
            If rowFind Is Nothing Then Exit Function
            Return rowFind.Item("NM").ToString
        End If

    End Function

    ''' <summary>
    ''' Double-clicking either class box runs the same subタグ処理.
    ''' </summary>
    Private Sub txtクラスFrom_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtクラスFrom.DoubleClick
        Call subタグ処理()
    End Sub
    ''' <summary>
    ''' Validates the From class code when focus leaves the box, and shows its name. mblnChk_Cancel
    ''' makes the next LostFocus skip this work once.
    ''' </summary>
    Private Sub txtクラスFrom_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtクラスFrom.LostFocus

        mblnERR_On = False
        ' Records the control that is receiving focus.
        mconCONTROL = Me.ActiveControl

        '２重処理チェック
        If Not (mblnChk_Cancel Or txtクラスFrom.NnsErrValue) Then
            'FROM 空白チェック
            If txtクラスFrom.Text = Nothing Then
                '初期表示項目のセット
                txtクラスFrom.Text = gudt項目Data(C_クラス).mlngInitFrom
                ' In VB, comparing a String to Nothing also matches "", so an empty box is
                ' refilled with the configured initial code. mblnERR_On then suppresses the next
                ' pass.
                lblクラスNmFrom.Text = fncclass_Nm_Get(CInt(txtクラスFrom.Text))
                mblnERR_On = True
            Else
                lblクラスNmFrom.Text = fncclass_Nm_Get(CInt(txtクラスFrom.Text))
            End If

            ' When mblnFromTo is set, the To box takes the same code and name, and the flag is
            ' reset so this copy happens only once.
            If mblnFromTo Then
                txtクラスTo.Text = txtクラスFrom.Text
                lblクラスNmTo.Text = lblクラスNmFrom.Text
            End If

            mblnFromTo = False
        End If

        ' A pass that was skipped clears mblnChk_Cancel, so after one suppressed LostFocus the
        ' next one is checked again. A control error value keeps the skip active.
        mblnChk_Cancel = False
        If mblnERR_On Then
            mblnChk_Cancel = True
        End If
        '２重処理チェック
        If txtクラスFrom.NnsErrValue Then mblnChk_Cancel = True
    End Sub
    Private Sub txtクラスTo_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtクラスTo.DoubleClick
        Call subタグ処理()
    End Sub



#End Region

End Class
