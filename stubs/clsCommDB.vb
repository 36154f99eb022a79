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

        Public Function pfc共通開始(ByVal objForm As Object) As Boolean
            Return True
        End Function

        Public Sub psb共通終了()
        End Sub

        Public Function pfcDBOpen() As Boolean
            Return True
        End Function

        Public Function pfcGetSysdate() As Boolean
            Return True
        End Function

        Public Function FncGET_MSG(ByVal intFrom As Integer, ByVal intTo As Integer) As Boolean
            Return True
        End Function

        Public Function pfcCSV_Write_Main() As Boolean
            Return True
        End Function

        Public Function pfcCSV_Write_Item(ByVal strPGMID As String, ByVal blnAppend As Boolean, ByVal strLine As String) As Boolean
            Return True
        End Function
    End Class
End Namespace
