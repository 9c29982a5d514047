' Stand-in for the ActiveReports reporting engine, which no package registry serves: a report built from its
' layout, run over its DataSource into a Document of pages.
Public Class ActiveReport
    Public Event DataInitialize As EventHandler
    Public DataSource As Object
    Public ReadOnly Document As New Document
    Private ReadOnly mobjSections As New List(Of Section)
    Private mobjHeaders As List(Of GroupHeader)
    Private mobjFooters As List(Of GroupFooter)
    Private mintOpen As Integer             ' groups running, outermost first
    Private mobjRow As System.Data.DataRowView
    Private mblnBody As Boolean             ' the page holds a detail or a group footer
    Private mblnBreak As Boolean            ' the next section starts a new page
    Private ReadOnly mobjLaid As New List(Of Laid)

    Public ReadOnly Property Sections(ByVal strName As String) As Section
        Get
            Return mobjSections.Find(Function(s) s.Name = strName)
        End Get
    End Property

    ' Builds the sections and their controls from the layout embedded in the report's assembly.
    Public Sub LoadLayout(ByVal objType As Type, ByVal strResource As String)
        Dim xdoc As XDocument = XDocument.Load(objType.Assembly.GetManifestResourceStream(strResource))
        For Each xsec As XElement In xdoc.Root.Elements
            Dim objSection As Section = CType(Create(xsec), Section)
            objSection.Name = xsec.@Name
            For Each xctl As XElement In xsec.Elements
                Dim objControl As ARControl = CType(Create(xctl), ARControl)
                objControl.Name = xctl.@Name
                objControl.Visible = xctl.@Visible <> "False"
                If TypeOf objControl Is TextControl Then CType(objControl, TextControl).Text = If(xctl.@Text, "")
                If TypeOf objControl Is TextBox Then CType(objControl, TextBox).DataField = xctl.@DataField
                objSection.Controls.Add(objControl)
            Next
            mobjSections.Add(objSection)
        Next
    End Sub

    ' A layout element is named after the type of its section or control.
    Private Shared Function Create(ByVal xel As XElement) As Object
        Return Activator.CreateInstance(Type.GetType("DataDynamics.ActiveReports." & xel.Name.LocalName, True))
    End Function

    ' Lays out the DataSource rows: a change in a group header's field closes the inner groups and opens new ones.
    Public Sub Run()
        RaiseEvent DataInitialize(Me, EventArgs.Empty)
        mobjHeaders = mobjSections.OfType(Of GroupHeader)().ToList()
        mobjFooters = mobjSections.OfType(Of GroupFooter)().Reverse().ToList()
        StartPage()
        LayOut(mobjSections.OfType(Of ReportHeader)().First())
        Dim objDetail As Detail = mobjSections.OfType(Of Detail)().First()
        Dim objPrev As System.Data.DataRowView = Nothing
        For Each objRow As System.Data.DataRowView In CType(DataSource, System.Data.DataView)
            Dim intChanged As Integer = 0
            If objPrev IsNot Nothing Then
                intChanged = mobjHeaders.FindIndex(Function(h) Not Equals(objRow(h.DataField), objPrev(h.DataField)))
                If intChanged < 0 Then intChanged = mobjHeaders.Count
                CloseGroups(intChanged)
            End If
            mobjRow = objRow
            For i As Integer = intChanged To mobjHeaders.Count - 1
                If mobjHeaders(i).NewPage = NewPage.Before AndAlso mblnBody Then mblnBreak = True
                If mblnBreak Then StartPage()
                mintOpen = i + 1
                mobjHeaders(i).FirstPage = Document.Pages.Count
                mobjHeaders(i).LastPage = Document.Pages.Count
                LayOut(mobjHeaders(i))
            Next
            LayOut(objDetail)
            objPrev = objRow
        Next
        CloseGroups(0)
        LayOut(mobjSections.OfType(Of ReportFooter)().First())
        LayOut(mobjSections.OfType(Of PageFooter)().First())
        Flush()
    End Sub

    ' Lays out the footers of the groups from the innermost down to intLevel, then prints what was laid out.
    Private Sub CloseGroups(ByVal intLevel As Integer)
        If mintOpen <= intLevel Then Return
        Do While mintOpen > intLevel
            LayOut(mobjFooters(mintOpen - 1))
            mintOpen -= 1
        Loop
        Flush()
    End Sub

    ' Ends the page and starts the next one with the page header and the repeated headers of the running groups.
    Private Sub StartPage()
        mblnBreak = False
        If Document.Pages.Count > 0 Then LayOut(mobjSections.OfType(Of PageFooter)().First())
        Document.Pages.Add(New Page)
        mblnBody = False
        LayOut(mobjSections.OfType(Of PageHeader)().First())
        For i As Integer = 0 To mintOpen - 1
            mobjHeaders(i).LastPage = Document.Pages.Count
            If mobjHeaders(i).RepeatStyle = RepeatStyle.All OrElse mobjHeaders(i).RepeatStyle = RepeatStyle.OnPageIncludeNoDetail Then
                LayOut(mobjHeaders(i))
            End If
        Next
    End Sub

    ' Binds the section's TextBoxes to the current row, raises Format and keeps what it set for printing.
    Private Sub LayOut(ByVal objSection As Section)
        If mblnBreak Then StartPage()
        For Each objBox As TextBox In objSection.Controls.OfType(Of TextBox)()
            If Not String.IsNullOrEmpty(objBox.DataField) Then objBox.Text = mobjRow(objBox.DataField).ToString()
        Next
        objSection.OnFormat()
        If TypeOf objSection Is Detail OrElse TypeOf objSection Is GroupFooter Then mblnBody = True
        If TypeOf objSection Is Detail Then mblnBreak = CType(objSection, Detail).NewPage = NewPage.After
        mobjLaid.Add(New Laid(objSection, Document.Pages.Count))
    End Sub

    ' Prints the sections laid out, in page order, once the page counts of their groups are known.
    Private Sub Flush()
        For Each objLaid As Laid In mobjLaid
            objLaid.Restore(Me)
            With objLaid.Section
                .OnBeforePrint()
                Dim objPrinted As New PageSection With {.Name = objLaid.Section.Name}
                For Each objText As TextControl In .Controls.OfType(Of TextControl)().Where(Function(c) c.Visible)
                    Dim objBox As TextBox = TryCast(objText, TextBox)
                    Dim strText As String = If(objBox IsNot Nothing AndAlso objBox.Value IsNot Nothing, CStr(objBox.Value), objText.Text)
                    objPrinted.Controls.Add(New KeyValuePair(Of String, String)(objText.Name, strText))
                Next
                Document.Pages(objLaid.PageNo - 1).Sections.Add(objPrinted)
                .OnAfterPrint()
            End With
        Next
        mobjLaid.Clear()
    End Sub

    ' A section as laid out: its page and the state that Format left in its controls.
    Private Class Laid
        Public ReadOnly Section As Section
        Public ReadOnly PageNo As Integer
        Private ReadOnly mobjSaved As New List(Of Object())

        Public Sub New(ByVal objSection As Section, ByVal intPageNo As Integer)
            Section = objSection
            PageNo = intPageNo
            For Each objControl As ARControl In objSection.Controls
                Dim objText As TextControl = TryCast(objControl, TextControl)
                Dim objBox As TextBox = TryCast(objControl, TextBox)
                mobjSaved.Add(New Object() {objControl.Visible, objText?.Text, objBox?.Value})
            Next
        End Sub

        ' Puts the state back, with each PageCount TextBox set from its group's pages.
        Public Sub Restore(ByVal objReport As ActiveReport)
            For i As Integer = 0 To Section.Controls.Count - 1
                Section.Controls(i).Visible = CBool(mobjSaved(i)(0))
                If TypeOf Section.Controls(i) Is TextControl Then CType(Section.Controls(i), TextControl).Text = CStr(mobjSaved(i)(1))
                Dim objBox As TextBox = TryCast(Section.Controls(i), TextBox)
                If objBox Is Nothing Then Continue For
                objBox.Value = mobjSaved(i)(2)
                If objBox.SummaryType = SummaryType.PageCount Then
                    Dim objGroup As GroupHeader = CType(objReport.Sections(objBox.SummaryGroup), GroupHeader)
                    If objBox.SummaryRunning = SummaryRunning.Group Then
                        objBox.Text = CStr(PageNo - objGroup.FirstPage + 1)
                    Else
                        objBox.Text = CStr(objGroup.LastPage - objGroup.FirstPage + 1)
                    End If
                End If
            Next
        End Sub
    End Class
End Class
