' DataDynamics.ActiveReports の代替（スタブ）。帳票エンジンそのものではなく、このプログラムの帳票を動かすための簡易版。
Namespace DataDynamics.ActiveReports

    Public Class ARControl
        Public Name As String = ""
        Public Visible As Boolean = True
        Public Property Text As String = ""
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
        Public BackColor As System.Drawing.Color
        Public ReadOnly Controls As New List(Of ARControl)
        Public Event Format(ByVal sender As Object, ByVal e As System.EventArgs)

        Public Sub AddBookmark(ByVal strText As String)
        End Sub

        Friend Sub subRaiseFormat()
            RaiseEvent Format(Me, System.EventArgs.Empty)
        End Sub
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
        Private ReadOnly mdic As New Dictionary(Of String, Field)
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
        Private ReadOnly mdicSections As New Dictionary(Of String, Section)

        Public ReadOnly Property Sections(ByVal strName As String) As Section
            Get
                Return mdicSections(strName)
            End Get
        End Property

        Public Sub LoadLayout(ByVal objType As Type, ByVal strResource As String)
        End Sub

        Public Sub Run()
        End Sub
    End Class
End Namespace
