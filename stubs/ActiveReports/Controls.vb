' Stand-in for the ActiveReports reporting engine, which no package registry serves: the controls of a section.
Public MustInherit Class ARControl
    Public Name As String
    Public Visible As Boolean = True
End Class

Public MustInherit Class TextControl
    Inherits ARControl
    Public Text As String = ""
End Class

Public Class Label
    Inherits TextControl
End Class

Public Class TextBox
    Inherits TextControl
    ' Value, where code sets one, is shown instead of Text.
    Public Value As Object
    Public DataField As String
    Public SummaryGroup As String
    Public SummaryRunning As SummaryRunning
    Public SummaryType As SummaryType
End Class

Public Class Line
    Inherits ARControl
End Class

Public Class Shape
    Inherits ARControl
End Class

Public Enum SummaryRunning
    None
    Group
End Enum

Public Enum SummaryType
    None
    PageCount
End Enum
