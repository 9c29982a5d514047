' Stand-in for the ActiveReports reporting engine, which no package registry serves: the sections of a report.
Public MustInherit Class Section
    Public Name As String
    Public ReadOnly Controls As New List(Of ARControl)
    Public Event Format As EventHandler
    Public Event BeforePrint As EventHandler
    Public Event AfterPrint As EventHandler

    Friend Sub OnFormat()
        RaiseEvent Format(Me, EventArgs.Empty)
    End Sub

    Friend Sub OnBeforePrint()
        RaiseEvent BeforePrint(Me, EventArgs.Empty)
    End Sub

    Friend Sub OnAfterPrint()
        RaiseEvent AfterPrint(Me, EventArgs.Empty)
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
    Public DataField As String
    ''' <summary>
    ''' This stub's engine never reads GroupKeepTogether or KeepTogether, unlike ActiveReports,
    ''' which uses them to keep a group or section whole on one page.
    ''' </summary>
    Public GroupKeepTogether As GroupKeepTogether
    Public KeepTogether As Boolean
    Public NewPage As NewPage
    Public RepeatStyle As RepeatStyle
    Friend FirstPage As Integer             ' pages of the group running now
    Friend LastPage As Integer
End Class

Public Class Detail
    Inherits Section
    Public NewPage As NewPage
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

Public Enum NewPage
    None
    Before
    After
End Enum

Public Enum RepeatStyle
    None
    All
    OnPageIncludeNoDetail
End Enum

Public Enum GroupKeepTogether
    None
    FirstDetail
    All
End Enum
