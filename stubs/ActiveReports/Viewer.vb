' Stand-in for the ActiveReports reporting engine, which no package registry serves: the viewer lists the texts
' of a document, page by page, one line a printed section. No drawing.
Namespace Viewer
    Public Class Viewer
        Inherits System.Windows.Forms.ListBox
        Private mobjDocument As Document

        Public Property Document As Document
            Get
                Return mobjDocument
            End Get
            Set(ByVal value As Document)
                mobjDocument = value
                Me.HorizontalScrollbar = True
                Me.Items.Clear()
                For i As Integer = 0 To value.Pages.Count - 1
                    Me.Items.Add(String.Format("---- {0} / {1} ----", i + 1, value.Pages.Count))
                    For Each objSection As PageSection In value.Pages(i).Sections
                        Dim strLine As String = String.Join("  ", objSection.Controls.Select(Function(c) c.Value).Where(Function(t) t <> ""))
                        If strLine <> "" Then Me.Items.Add(strLine)
                    Next
                Next
            End Set
        End Property
    End Class
End Namespace
