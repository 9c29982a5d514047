' Stand-in for the ActiveReports reporting engine, which no package registry serves: the pages a report printed.
Public Class Document
    Public ReadOnly Pages As New List(Of Page)
End Class

Public Class Page
    Public ReadOnly Sections As New List(Of PageSection)
End Class

' A printed section with its visible Labels and TextBoxes (name, text), in layout order.
Public Class PageSection
    Public Name As String
    Public ReadOnly Controls As New List(Of KeyValuePair(Of String, String))
End Class
