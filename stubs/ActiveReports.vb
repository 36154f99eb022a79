' DataDynamics.ActiveReports の代替（スタブ）。帳票エンジンそのものではなく、このプログラムの帳票を動かすための簡易版。
' レイアウト（.rpx）はこのスタブ独自の XML：<Section Name Type [DataField Footer NewPage Visible]> の中に
' <Control Kind Name [DataField Text Left Width Row Align Format Summary Visible]> をインデックス順に並べる。
' 位置・幅は半角文字数（全角は2）、Row はセクション内の行、Align は Right か Center。Summary は Sum（グループ内合計）、PageNumber、PageCount。
' 印字結果はテキスト行の頁として Document に持ち、Viewer（表示）、Printer（スプールファイルへ追記）、PdfExport（PDFsharp）で出力する。
Namespace DataDynamics.ActiveReports

    Public Class ARControl
        Public Name As String = ""
        Public Visible As Boolean = True
        Public Property Text As String = ""
        Friend DataField As String = ""
        Friend OutputFormat As String = ""
        Friend Summary As String = ""
        Friend Align As String = ""
        Friend Left As Integer
        Friend Width As Integer
        Friend Row As Integer
        Friend decSum As Decimal
    End Class

    Public Class Label
        Inherits ARControl
    End Class

    Public Class TextBox
        Inherits ARControl
    End Class

    Public Class Line
        Inherits ARControl
    End Class

    Public Class Section
        Public Name As String = ""
        Public Visible As Boolean = True
        ''' <summary>
        ''' BackColor is stored but never used when rendering, so sections print without a
        ''' background colour in this stub, unlike ActiveReports, which paints it.
        ''' </summary>
        Public BackColor As System.Drawing.Color
        Public ReadOnly Controls As New List(Of ARControl)
        Public Event Format(ByVal sender As Object, ByVal e As System.EventArgs)
        Friend DataField As String = ""
        Friend FooterName As String = ""
        Friend NewPage As Boolean
        Friend ReadOnly Bookmarks As New List(Of String)

        ''' <summary>
        ''' Bookmarks only collect in this section's list and never reach the Document or Viewer,
        ''' unlike ActiveReports, where they build the document's table of contents.
        ''' </summary>
        Public Sub AddBookmark(ByVal strText As String)
            Bookmarks.Add(strText)
        End Sub

        Friend Sub subRaiseFormat()
            RaiseEvent Format(Me, System.EventArgs.Empty)
        End Sub

        ''' <summary>表示中のコントロールを行ごとに半角桁位置へ並べる。</summary>
        Friend Function fncRender() As List(Of String)
            Dim lstLines As New List(Of String)
            Dim lstCtl = Controls.Where(Function(c) c.Visible AndAlso c.Width > 0).ToList()
            If lstCtl.Count = 0 Then Return lstLines
            For intRow As Integer = 0 To lstCtl.Max(Function(c) c.Row)
                If Not lstCtl.Any(Function(c) c.Row = intRow) Then Continue For
                Dim strCells(lstCtl.Max(Function(c) c.Left + c.Width)) As String
                For intC As Integer = 0 To strCells.Length - 1
                    strCells(intC) = " "
                Next
                For Each objCtl In lstCtl.Where(Function(c) c.Row = intRow)
                    ' Line controls become a row of hyphens as wide as the control in this stub,
                    ' whereas ActiveReports draws them as graphic lines.
                    Dim strText As String = If(TypeOf objCtl Is Line, New String("-"c, objCtl.Width), If(objCtl.Text, ""))
                    Dim intCol As Integer = objCtl.Left
                    If objCtl.Align = "Right" Then intCol = Math.Max(objCtl.Left, objCtl.Left + objCtl.Width - fncWidth(strText))
                    If objCtl.Align = "Center" Then intCol = Math.Max(objCtl.Left, objCtl.Left + (objCtl.Width - fncWidth(strText)) \ 2)
                    For Each chr As Char In strText
                        Dim intW As Integer = fncWidth(chr)
                        If intCol + intW > objCtl.Left + objCtl.Width Then Exit For
                        strCells(intCol) = chr
                        If intW = 2 Then strCells(intCol + 1) = ""
                        intCol += intW
                    Next
                Next
                lstLines.Add(String.Concat(strCells).TrimEnd())
            Next
            Return lstLines
        End Function

        ''' <summary>表示幅（半角1、全角2）。</summary>
        Friend Shared Function fncWidth(ByVal strText As String) As Integer
            Return strText.Sum(Function(c) If(AscW(c) > &HFF AndAlso Not (AscW(c) >= &HFF61 AndAlso AscW(c) <= &HFF9F), 2, 1))
        End Function
    End Class

    Public Class ReportHeader
        Inherits Section
    End Class
    Public Class PageHeader
        Inherits Section
    End Class
    Public Class GroupHeader
        Inherits Section
    End Class
    Public Class Detail
        Inherits Section
    End Class
    Public Class GroupFooter
        Inherits Section
    End Class
    Public Class PageFooter
        Inherits Section
    End Class
    Public Class ReportFooter
        Inherits Section
    End Class

    Public Class Field
        Public Name As String = ""
        Public Value As Object
    End Class

    Public Class FieldCollection
        Friend ReadOnly mdic As New Dictionary(Of String, Field)
        Public Sub Add(ByVal strName As String)
            mdic(strName) = New Field With {.Name = strName}
        End Sub
        Default Public ReadOnly Property Item(ByVal strName As String) As Field
            Get
                Return mdic(strName)
            End Get
        End Property
    End Class

    Public Class ActiveReport
        Public Class FetchEventArgs
            Inherits System.EventArgs
            Public EOF As Boolean
        End Class

        Public Event DataInitialize(ByVal sender As Object, ByVal e As System.EventArgs)
        Public Event FetchData(ByVal sender As Object, ByVal eArgs As FetchEventArgs)

        Public ReadOnly Fields As New FieldCollection
        Public ReadOnly Document As New DataDynamics.ActiveReports.Document.Document
        Private ReadOnly mdicSections As New Dictionary(Of String, Section)
        Private mlstSections As New List(Of Section)
        Private mlstPage As List(Of String)

        ''' <summary>
        ''' This stub breaks pages after a fixed 50 text lines, whereas ActiveReports breaks by
        ''' section heights against the printable page height.
        ''' </summary>
        Private Const C_頁行数 As Integer = 50

        Public ReadOnly Property Sections(ByVal strName As String) As Section
            Get
                Return mdicSections(strName)
            End Get
        End Property

        ''' <summary>埋め込みリソースのレイアウトを読み、セクションとコントロールを作る。</summary>
        Public Sub LoadLayout(ByVal objType As Type, ByVal strResource As String)
            Dim xdoc As XDocument
            Using stm = objType.Assembly.GetManifestResourceStream(strResource)
                If stm Is Nothing Then Throw New IOException("レイアウトがありません: " & strResource)
                xdoc = XDocument.Load(stm)
            End Using
            mdicSections.Clear()
            mlstSections = New List(Of Section)
            For Each xsec In xdoc.Root.Elements("Section")
                Dim objSec As Section = CType(Activator.CreateInstance(Type.GetType("DataDynamics.ActiveReports." & xsec.@Type)), Section)
                objSec.Name = xsec.@Name
                objSec.DataField = If(xsec.@DataField, "")
                objSec.FooterName = If(xsec.@Footer, "")
                objSec.NewPage = (xsec.@NewPage = "Before")
                objSec.Visible = (xsec.@Visible <> "False")
                For Each xctl In xsec.Elements("Control")
                    Dim objCtl As ARControl = CType(Activator.CreateInstance(Type.GetType("DataDynamics.ActiveReports." & xctl.@Kind)), ARControl)
                    objCtl.Name = xctl.@Name
                    objCtl.DataField = If(xctl.@DataField, "")
                    objCtl.Text = If(xctl.@Text, "")
                    objCtl.Left = CInt(If(xctl.@Left, "0"))
                    objCtl.Width = CInt(If(xctl.@Width, "0"))
                    objCtl.Row = CInt(If(xctl.@Row, "0"))
                    objCtl.Align = If(xctl.@Align, "")
                    objCtl.OutputFormat = If(xctl.@Format, "")
                    objCtl.Summary = If(xctl.@Summary, "")
                    objCtl.Visible = (xctl.@Visible <> "False")
                    objSec.Controls.Add(objCtl)
                Next
                mdicSections(objSec.Name) = objSec
                mlstSections.Add(objSec)
            Next
        End Sub

        ''' <summary>
        ''' DataInitialize の後、EOF まで FetchData を呼ぶ。グループの切れ目は次の行を読んで分かるので、
        ''' フッターは前の行の Fields の値で（合計はそのグループの行だけで）印字する。
        ''' </summary>
        Public Sub Run()
            Dim lstGroups = mlstSections.OfType(Of GroupHeader)().ToList()
            Dim lstFooters = lstGroups.Select(Function(g) If(mdicSections.ContainsKey(g.FooterName), mdicSections(g.FooterName), Nothing)).ToList()
            Dim objDetail = mlstSections.OfType(Of Detail)().FirstOrDefault()
            Dim dicPrev As Dictionary(Of String, Object) = Nothing

            Document.Pages.Clear()
            mlstPage = Nothing
            RaiseEvent DataInitialize(Me, System.EventArgs.Empty)
            subPrint(mlstSections.OfType(Of ReportHeader)().FirstOrDefault())
            Do
                Dim eArgs As New FetchEventArgs
                RaiseEvent FetchData(Me, eArgs)
                If eArgs.EOF Then Exit Do
                Dim dicCur = Fields.mdic.ToDictionary(Function(kv) kv.Key, Function(kv) kv.Value.Value)
                Dim intLevel As Integer = 0
                If dicPrev IsNot Nothing Then
                    intLevel = lstGroups.Count
                    For intG As Integer = lstGroups.Count - 1 To 0 Step -1
                        Dim strKey = lstGroups(intG).DataField
                        If Not Object.Equals(dicPrev(strKey), dicCur(strKey)) Then intLevel = intG
                    Next
                    subFooters(lstFooters, intLevel, dicPrev, dicCur)
                End If
                For intG As Integer = intLevel To lstGroups.Count - 1
                    If lstFooters(intG) IsNot Nothing Then lstFooters(intG).Controls.ForEach(Sub(c) c.decSum = 0)
                    If lstGroups(intG).NewPage AndAlso Document.Pages.Count > 0 Then mlstPage = Nothing
                    subPrint(lstGroups(intG))
                Next
                For Each objF In lstFooters.Where(Function(f) f IsNot Nothing)
                    For Each objCtl In objF.Controls.Where(Function(c) c.Summary = "Sum" AndAlso Fields.mdic.ContainsKey(c.DataField))
                        Dim strVal As String = CStr(If(Fields(objCtl.DataField).Value, ""))
                        If IsNumeric(strVal) Then objCtl.decSum += CDec(strVal)
                    Next
                Next
                subPrint(objDetail)
                dicPrev = dicCur
            Loop
            If dicPrev IsNot Nothing Then subFooters(lstFooters, 0, dicPrev, dicPrev)
            subPrint(mlstSections.OfType(Of ReportFooter)().FirstOrDefault())
            For Each objPage In Document.Pages
                For intL As Integer = 0 To objPage.Lines.Count - 1
                    objPage.Lines(intL) = objPage.Lines(intL).Replace(ChrW(1), CStr(Document.Pages.Count))
                Next
            Next
        End Sub

        ''' <summary>内側から intLevel までのフッターを、前の行の値で印字する。</summary>
        Private Sub subFooters(ByVal lstFooters As List(Of Section), ByVal intLevel As Integer, ByVal dicPrev As Dictionary(Of String, Object), ByVal dicCur As Dictionary(Of String, Object))
            For Each kv In dicPrev
                Fields(kv.Key).Value = kv.Value
            Next
            For intG As Integer = lstFooters.Count - 1 To intLevel Step -1
                subPrint(lstFooters(intG))
            Next
            For Each kv In dicCur
                Fields(kv.Key).Value = kv.Value
            Next
        End Sub

        Private Sub subBind(ByVal objSec As Section)
            For Each objCtl In objSec.Controls
                Select Case objCtl.Summary
                    Case "Sum"
                        ' With no Format, sums here get "#,##0", so 1234.4 shows as 1,234;
                        ' ActiveReports with an empty OutputFormat shows the value unformatted.
                        objCtl.Text = Format(objCtl.decSum, If(objCtl.OutputFormat = "", "#,##0", objCtl.OutputFormat))
                    Case "PageNumber"
                        objCtl.Text = CStr(Document.Pages.Count)
                    Case "PageCount"
                        objCtl.Text = ChrW(1)
                    Case Else
                        If objCtl.DataField <> "" AndAlso Fields.mdic.ContainsKey(objCtl.DataField) Then
                            Dim objVal = Fields(objCtl.DataField).Value
                            objCtl.Text = If(objCtl.OutputFormat = "" OrElse objVal Is Nothing, CStr(If(objVal, "")), Format(objVal, objCtl.OutputFormat))
                        End If
                End Select
            Next
        End Sub

        ''' <summary>表示中のセクションを Format の後に頁へ書く。頁があふれると改頁してページヘッダーを書く。</summary>
        Private Sub subPrint(ByVal objSec As Section)
            If objSec Is Nothing OrElse Not objSec.Visible Then Exit Sub
            subBind(objSec)
            objSec.subRaiseFormat()
            If Not objSec.Visible Then Exit Sub
            Dim lstLines = objSec.fncRender()
            If lstLines.Count = 0 Then Exit Sub
            If mlstPage Is Nothing OrElse mlstPage.Count + lstLines.Count > C_頁行数 Then
                Dim objPage As New DataDynamics.ActiveReports.Document.Page
                Document.Pages.Add(objPage)
                mlstPage = objPage.Lines
                Dim objHead = mlstSections.OfType(Of PageHeader)().FirstOrDefault()
                If objHead IsNot Nothing AndAlso objHead.Visible Then
                    subBind(objHead)
                    objHead.subRaiseFormat()
                    mlstPage.AddRange(objHead.fncRender())
                End If
            End If
            mlstPage.AddRange(lstLines)
        End Sub
    End Class
End Namespace

Namespace DataDynamics.ActiveReports.Document
    Public Class Page
        Public ReadOnly Lines As New List(Of String)
    End Class

    Public Class Printer
        ''' <summary>
        ''' PrinterName starts as the fixed text "default" here, so Print writes to
        ''' spool\default.txt when no name is set, whereas ActiveReports starts with the system's
        ''' default printer.
        ''' </summary>
        Public PrinterName As String = "default"
    End Class

    ''' <summary>印字結果（頁ごとの行）。</summary>
    Public Class Document
        Public ReadOnly Pages As New List(Of Page)
        Public ReadOnly Printer As New Printer

        ''' <summary>全頁のテキスト（頁の間に strSep の行）。</summary>
        Public Function fncText(ByVal strSep As String) As String
            Return String.Join(vbCrLf & strSep & vbCrLf, Pages.Select(Function(p) String.Join(vbCrLf, p.Lines)))
        End Function

        ''' <summary>プリンターの代わりに、exe の横の spool\プリンター名.txt へ頁を追記する。</summary>
        Public Sub Print()
            Dim strDir = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "spool")
            Dim strName = String.Concat(Printer.PrinterName.Select(Function(c) If(Path.GetInvalidFileNameChars().Contains(c) OrElse c = "\"c, "_"c, c)))
            Directory.CreateDirectory(strDir)
            File.AppendAllText(Path.Combine(strDir, strName & ".txt"), fncText(vbFormFeed) & vbCrLf & vbFormFeed & vbCrLf, New System.Text.UTF8Encoding(False))
        End Sub
    End Class
End Namespace

Namespace DataDynamics.ActiveReports.Viewer
    ''' <summary>頁のテキストを等幅フォントで見せるビューア。</summary>
    Public Class Viewer
        Inherits System.Windows.Forms.TextBox

        Private mobjDocument As DataDynamics.ActiveReports.Document.Document

        Public Sub New()
            Me.Multiline = True
            Me.ReadOnly = True
            Me.WordWrap = False
            Me.ScrollBars = System.Windows.Forms.ScrollBars.Both
            Me.Font = New System.Drawing.Font("IPAGothic", 9)
        End Sub

        Public Property Document As DataDynamics.ActiveReports.Document.Document
            Get
                Return mobjDocument
            End Get
            Set(ByVal value As DataDynamics.ActiveReports.Document.Document)
                ' Setting Document shows the pages as plain text, separated by empty lines, in a
                ' read-only TextBox, unlike the ActiveReports Viewer, which renders page images
                ' with zoom and navigation.
                mobjDocument = value
                Me.Text = value.fncText("")
            End Set
        End Property

        Protected Overrides Sub OnGotFocus(ByVal e As System.EventArgs)
            MyBase.OnGotFocus(e)
            Me.Select(0, 0)
        End Sub
    End Class
End Namespace

Namespace DataDynamics.ActiveReports.Export.Pdf
    ''' <summary>頁の行を PDFsharp で A4 横の PDF に書く（IPA ゴシック、テキストとして抽出できる）。</summary>
    Public Class PdfExport
        ''' <summary>
        ''' The font is read from this fixed file path on every export, whereas ActiveReports
        ''' PdfExport takes fonts from the report's controls and the installed system fonts.
        ''' </summary>
        Private Const C_FONT As String = "/usr/share/fonts/opentype/ipafont-gothic/ipag.ttf"

        Private Class IPAFontResolver
            Implements PdfSharp.Fonts.IFontResolver
            Public Function ResolveTypeface(ByVal familyName As String, ByVal isBold As Boolean, ByVal isItalic As Boolean) As PdfSharp.Fonts.FontResolverInfo Implements PdfSharp.Fonts.IFontResolver.ResolveTypeface
                Return New PdfSharp.Fonts.FontResolverInfo("IPAGothic")
            End Function
            Public Function GetFont(ByVal faceName As String) As Byte() Implements PdfSharp.Fonts.IFontResolver.GetFont
                Return File.ReadAllBytes(C_FONT)
            End Function
        End Class

        Public Sub Export(ByVal objDocument As DataDynamics.ActiveReports.Document.Document, ByVal strFile As String)
            If PdfSharp.Fonts.GlobalFontSettings.FontResolver Is Nothing Then PdfSharp.Fonts.GlobalFontSettings.FontResolver = New IPAFontResolver
            Dim objFont As New PdfSharp.Drawing.XFont("IPAGothic", 7, PdfSharp.Drawing.XFontStyleEx.Regular, New PdfSharp.Drawing.XPdfFontOptions(PdfSharp.Pdf.PdfFontEncoding.Unicode))
            Using objPdf As New PdfSharp.Pdf.PdfDocument
                For Each objPage In objDocument.Pages
                    Dim objPdfPage = objPdf.AddPage()
                    objPdfPage.Orientation = PdfSharp.PageOrientation.Landscape
                    Using gfx = PdfSharp.Drawing.XGraphics.FromPdfPage(objPdfPage)
                        For intL As Integer = 0 To objPage.Lines.Count - 1
                            gfx.DrawString(objPage.Lines(intL), objFont, PdfSharp.Drawing.XBrushes.Black, 30, 40 + intL * 10)
                        Next
                    End Using
                Next
                objPdf.Save(strFile)
            End Using
        End Sub
    End Class
End Namespace
