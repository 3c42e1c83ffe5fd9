'stand-in for GrapeCity ActiveReports (section report model), written for this project, not the maker's code
Namespace GrapeCity.ActiveReports.SectionReportModel

    Public MustInherit Class ARControl
        Public Property Name As String
        Public Property Left As Single
        Public Property Top As Single
        Public Property Width As Single
        Public Property Height As Single
        Public Property Text As String
        Public Property Style As String
    End Class

    Public Class Label
        Inherits ARControl
    End Class

    Public Class TextBox
        Inherits ARControl
        Public Property DataField As String
    End Class

    Public MustInherit Class Section
        Public Property Name As String
        Public Property Height As Single
        Public ReadOnly Property Controls As New List(Of ARControl)
        ''' <summary>
        ''' Only Format is raised here, while ActiveReports sections also raise BeforePrint and
        ''' AfterPrint.
        ''' </summary>
        Public Event Format(sender As Object, e As EventArgs)

        '************************************************************
        'comment 配置の直前に Format イベントを起こす
        '************************************************************
        Friend Sub psbFormat()
            RaiseEvent Format(Me, EventArgs.Empty)
        End Sub
    End Class

    Public Class PageHeader
        Inherits Section
    End Class

    Public Class Detail
        Inherits Section
    End Class

    Public Class PageFooter
        Inherits Section
    End Class

End Namespace
