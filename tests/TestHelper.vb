Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' テスト共通処理。mFrmMT1502 を利用者と同じように起動し、キーを押し、モーダル画面に答える。
''' </summary>
Public Module TestHelper

    ''' <summary>
    ''' The original settings text is captured once, at the first reset, and every later reset
    ''' writes it back.
    ''' </summary>
    Private mstrIniOriginal As String

    ''' <summary>実行フォルダ（Application.StartupPath）。INI\ はこの下にある。</summary>
    Public ReadOnly Property gstrTestPath As String
        Get
            Return Application.StartupPath
        End Get
    End Property

    Public ReadOnly Property gstrIniFile As String
        Get
            Return Path.Combine(gstrTestPath, "INI", "CommDB.xml")
        End Get
    End Property

    Public ReadOnly Property gstr画面定義File As String
        Get
            Return Path.Combine(gstrTestPath, "INI", "MT1502_部門別売上日報.xml")
        End Get
    End Property

    ''' <summary>
    ''' 起動前の状態に戻す。画面は閉じるときに共通オブジェクトを Nothing にし、Load はワークテーブルに
    ''' 列を足すので、起動のたびに新しく作り直す。設定ファイルは最初の内容に戻し、画面定義は消す。
    ''' </summary>
    Public Sub subTest_初期化(Optional ByVal blnKeep画面定義 As Boolean = False)
        ' The capture happens before any write, so later tests never restore a file that an
        ' earlier test changed.
        If mstrIniOriginal Is Nothing Then mstrIniOriginal = File.ReadAllText(gstrIniFile)
        File.WriteAllText(gstrIniFile, mstrIniOriginal)
        ' The definition file is deleted unless the caller keeps it, so each start writes a fresh
        ' one from the defaults.
        If Not blnKeep画面定義 AndAlso File.Exists(gstr画面定義File) Then File.Delete(gstr画面定義File)

        gobjCommDB = New clsCommDB.mclsCommDB
        gobjTenpo = New clsTENPO.mclsTENPO
        gobjDbnri = New clsDBNRI.mclsDBNRI
        gobjBunri = New clsBUNRI.mclsBUNRI
        gobjBumon = New clsBUMON.mclsBUMON
        gobjTanto = New clsTANTO.mclsTANTO
        gobjSiire = New clsSIIRE.mclsSIIRE
        gobjMaker = New clsMAKER.mclsMAKER
        gobjSyohn = New clsSYOHN.mclsSYOHN
        gobjKmf = New clsKMF.mclsKMF
        gobjClass = New clsCLASS.mclsCLASS
        gobjRegmf = New clsREGMF.mclsREGMF
        gobjSystm = New clsSYSTM.mclsSYSTM
        gFrmMs_Get = New frmMASTER_GET.mfrmMASTER_GET
        gFrm集計明細 = New Frm集計明細.mFrm集計明細
        gobj日付管理 = New DORRIVAN_CLS.cls日付管理
        gobjPassWord = New cls共通処理.mfrmPassWord
        mcnnMate = New Npgsql.NpgsqlConnection
        gdtbMain = New DataTable : gdtbKyaku = New DataTable : gdtbTenpoTotal = New DataTable
        gdtbTenpo = New DataTable : gdtbDbnri = New DataTable : gdtbBunri = New DataTable
        gdtbBumon = New DataTable : gdtbSiire = New DataTable : gdtbMaker = New DataTable
        gdtbSyohn = New DataTable : gdtbKmf = New DataTable : gdtbTanto = New DataTable
        gdtbClass = New DataTable
        ' ReDim to 15 gives 16 fresh item definitions, indexes 0 to 15, discarding flags that
        ' earlier tests changed.
        ReDim gudt項目Data(15)
    End Sub

    ''' <summary>画面を起動し、Load と Shown が済むまで待つ。</summary>
    Public Function fnc画面起動(Optional ByVal blnKeep画面定義 As Boolean = False) As mFrmMT1502
        subTest_初期化(blnKeep画面定義)
        Dim frm As New mFrmMT1502
        ' Show is non-modal, so the pump that follows is what lets Load and Shown run before the
        ' form is returned.
        frm.Show()
        subDoEvents()
        Return frm
    End Function

    ''' <summary>溜まったメッセージを処理する（Shown などの遅れて届くイベントのため）。</summary>
    Public Sub subDoEvents(Optional ByVal intMs As Integer = 300)
        ' Messages are pumped every 10 ms until the deadline; at least one pass runs even when
        ' intMs is 0.
        Dim dtEnd As DateTime = Now.AddMilliseconds(intMs)
        Do
            Application.DoEvents()
            Thread.Sleep(10)
        Loop While Now < dtEnd
    End Sub

    ''' <summary>ファンクションキー n を押す（13 以降は Shift＋キー）。</summary>
    Public Sub subKey(ByVal frm As mFrmMT1502, ByVal intKey As Integer)
        ' The panel's key check is called directly, the same path a button click or function key
        ' takes.
        frm.CntFP.cntFkey_Down_Chk(intKey)
        subDoEvents(100)
    End Sub

    ''' <summary>
    ''' 次に開くモーダル画面（ShowDialog / MsgBox / 保存ダイアログ）に答える。呼出しの前に仕掛ける。
    ''' objAnswer は開いた画面を受け取り、答えたら True を返す。
    ''' </summary>
    Public Sub subDialog応答(ByVal frmOwner As Form, ByVal objAnswer As Func(Of Form, Boolean))
        ' A WinForms timer ticks on the UI thread only while messages are pumped, which a modal
        ' dialog's own loop does, so the answer runs while ShowDialog is blocking.
        Dim tmr As New System.Windows.Forms.Timer With {.Interval = 200}
        AddHandler tmr.Tick, Sub()
                                 ' OpenForms is copied to a list first, because answering may
                                 ' close a form while the loop is running.
                                 For Each frm As Form In Application.OpenForms.Cast(Of Form).ToList()
                                     If frm IsNot frmOwner AndAlso frm.Visible AndAlso frm.Modal Then
                                         ' The timer is stopped and disposed at the first True; a
                                         ' False keeps it polling every 200 ms.
                                         If objAnswer(frm) Then tmr.Stop() : tmr.Dispose() : Exit For
                                     End If
                                 Next
                             End Sub
        tmr.Start()
    End Sub

    ''' <summary>メッセージボックスの文（Mono の MessageBoxForm は msgbox_text に持つ）と題を読んで閉じる。</summary>
    Public Sub subMsgBox応答(ByVal frmOwner As Form, ByVal lstMsg As List(Of String))
        subDialog応答(frmOwner, Function(frm)
                                 ' If the field does not exist, the text is recorded as empty
                                 ' while the caption is still kept.
                                 Dim fld = frm.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                 lstMsg.Add(If(fld Is Nothing, "", CStr(fld.GetValue(frm))) & "|" & frm.Text)
                                 frm.Close()
                                 Return True
                             End Function)
    End Sub

    ''' <summary>画面のすべてのコントロール（入れ子も）</summary>
    Public Function fncControls(ByVal con As Control) As IEnumerable(Of Control)
        ' Depth-first: each control is followed by all of its descendants.
        Return con.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(fncControls(c)))
    End Function

    ''' <summary>名前でコントロールを探す。</summary>
    Public Function fncControl(Of T As Control)(ByVal frm As Form, ByVal strName As String) As T
        ' Find searches nested controls. Index 0 throws if the name is missing, and CType throws
        ' if the control is of another type.
        Return CType(frm.Controls.Find(strName, True)(0), T)
    End Function
End Module
