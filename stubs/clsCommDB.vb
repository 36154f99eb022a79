' 外部ライブラリ clsCommDB の代替（スタブ）。共通設定ファイル、データベース接続、メッセージ、ＣＳＶ書出しの、このプログラムが呼ぶ部分だけを持つ。
Namespace clsCommDB
    Public Class mclsCommDB

        Public Structure XmlCommon
            Public Xml会社 As String
            Public Xml店舗 As String
            Public Xml名称 As String
            Public Xml端末 As String
            Public Xml端末名称 As String
            Public Xml担当者 As String
            Public Xml複数起動 As String
            Public Xmlオラクル As String
            Public XmlCSV_READ_PATH As String
            Public XmlCSV_READ_PATHLast As String
            Public XmlCSV_READ_Last As String
            Public XmlCSV_WRITE_PATH As String
            Public XmlCSV_WRITE_PATHLast As String
            Public XmlCSV_WRITE_Last As String
            Public XmlEXCEL_PATH As String
            Public XmlPDF_PATH As String
            Public XmlLOG_PATH As String
            Public XmlLOG As String
            Public Xml端末Level As String
            Public Xml担当Level As String
            Public XmlメンテMode As String
            Public Xml実行チェック As String
            Public XmlSuperPassWord As String
            Public XmlPrintNo As String
            Public Xml検索 As String
            Public Xml処理店舗 As String
            Public Xmlプリンター As String
            Public Xml週開始曜日 As String
        End Structure

        Public Xml初期設定 As XmlCommon
        Public mstrPATH As String = ""
        Public mcnnMate As New Npgsql.NpgsqlConnection
        Public mintSYSDATE As Integer
        Public mintSYSDATE_Time As Integer
        Public mstrMsg_1 As String = ""
        Public mintPrintSEQ_999 As Integer

        Public mstrCSV_Write_Title As String = ""
        Public mstrCSV_Write_Path As String = ""
        Public mstrCSV_Write_Name As String = ""
        Public mstrCSV_Write_Filter As String = ""
        Public mstrCSV_Write_Filter_Chk As String = ""
        Public mstrCSV_Write_File_Name As String = ""
        Public mintCSV_Write_Status As Integer

        ''' <summary>共通設定ファイル（実行フォルダの INI\CommDB.xml）</summary>
        Private ReadOnly Property mstrIniFile As String
            Get
                Return Path.Combine(mstrPATH, "INI", "CommDB.xml")
            End Get
        End Property

        ''' <summary>共通設定ファイルを Xml初期設定 へ読み込む。</summary>
        Public Function pfc共通開始(ByVal objForm As Object) As Boolean
            Try
                Using reader As New StreamReader(mstrIniFile)
                    Xml初期設定 = CType(New System.Xml.Serialization.XmlSerializer(GetType(XmlCommon)).Deserialize(reader), XmlCommon)
                End Using
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>Xml初期設定 を共通設定ファイルへ書き戻す。</summary>
        Public Sub psb共通終了()
            Using writer As New StreamWriter(mstrIniFile, False)
                Call New System.Xml.Serialization.XmlSerializer(GetType(XmlCommon)).Serialize(writer, Xml初期設定)
            End Using
        End Sub

        ''' <summary>設定（Xmlオラクル）の接続文字列でデータベースを開く。</summary>
        Public Function pfcDBOpen() As Boolean
            Try
                mcnnMate = New Npgsql.NpgsqlConnection(Xml初期設定.Xmlオラクル)
                mcnnMate.Open()
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>データベースの時計から mintSYSDATE (yyyymmdd) と mintSYSDATE_Time (hhmmss) を得る。</summary>
        Public Function pfcGetSysdate() As Boolean
            Using cmd As New Npgsql.NpgsqlCommand("SELECT to_char(localtimestamp, 'YYYYMMDD')::integer, to_char(localtimestamp, 'HH24MISS')::integer", mcnnMate)
                Using dr = cmd.ExecuteReader()
                    If Not dr.Read() Then Return False
                    mintSYSDATE = dr.GetInt32(0)
                    mintSYSDATE_Time = dr.GetInt32(1)
                End Using
            End Using
            Return True
        End Function

        ''' <summary>メッセージ表から番号 intFrom の文を mstrMsg_1 へ読む。</summary>
        Public Function FncGET_MSG(ByVal intFrom As Integer, ByVal intTo As Integer) As Boolean
            Using cmd As New Npgsql.NpgsqlCommand("SELECT msg FROM m_msg WHERE no = @no", mcnnMate)
                cmd.Parameters.AddWithValue("no", intFrom)
                Dim obj As Object = cmd.ExecuteScalar()
                If obj Is Nothing Then Return False
                mstrMsg_1 = CStr(obj)
            End Using
            Return True
        End Function

        ''' <summary>
        ''' 保存ダイアログで書出し先を選ぶ。mintCSV_Write_Status 0:選択 1:取消 2:拡張子違い 9:エラー
        ''' </summary>
        Public Function pfcCSV_Write_Main() As Boolean
            Try
                Using dlg As New SaveFileDialog
                    dlg.Title = mstrCSV_Write_Title
                    dlg.FileName = mstrCSV_Write_Name
                    dlg.Filter = mstrCSV_Write_Filter
                    If mstrCSV_Write_Path <> "" AndAlso Directory.Exists(mstrCSV_Write_Path) Then dlg.InitialDirectory = mstrCSV_Write_Path
                    If dlg.ShowDialog() <> DialogResult.OK Then
                        mintCSV_Write_Status = 1
                    ElseIf String.Compare(Path.GetExtension(dlg.FileName), mstrCSV_Write_Filter_Chk, True) <> 0 Then
                        mintCSV_Write_Status = 2
                    Else
                        mstrCSV_Write_File_Name = dlg.FileName
                        mstrCSV_Write_Path = Path.GetDirectoryName(dlg.FileName)
                        mintCSV_Write_Status = 0
                    End If
                End Using
            Catch ex As Exception
                mintCSV_Write_Status = 9
            End Try
            Return mintCSV_Write_Status = 0
        End Function

        ''' <summary>書出し先ファイルへ１行書く（Shift_JIS）。blnAppend が False なら新しく作る。</summary>
        Public Function pfcCSV_Write_Item(ByVal strPGMID As String, ByVal blnAppend As Boolean, ByVal strLine As String) As Boolean
            Try
                Using writer As New StreamWriter(mstrCSV_Write_File_Name, blnAppend, System.Text.Encoding.GetEncoding("Shift_JIS"))
                    writer.WriteLine(strLine)
                End Using
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function
    End Class
End Namespace
