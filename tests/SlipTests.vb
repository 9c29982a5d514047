Imports DataDynamics.ActiveReports

' Each test writes a small data file and runs it through the program's start (modMT0501.PrintReport).
Public Class SlipTests

    ''' <summary>
    ''' Holds both tables. xUnit builds a new instance for each test, so rows added by one test
    ''' never reach another.
    ''' </summary>
    Private ReadOnly mds As New DataSet("MT0501")

    Public Sub New()
        With mds.Tables.Add("SYSTM")
            For Each strColumn As String In "NM ADDR1 ADDR2 TEL FAX".Split(" "c)
                .Columns.Add(strColumn)
            Next
            ' The single SYSTM row. The receipt test expects these values in its company block,
            ' with TEL and FAX prefixed.
            .Rows.Add("テスト商事", "東京都千代田区1-1", "テストビル2F", "03-1111-2222", "03-1111-3333")
        End With
        With mds.Tables.Add("URIAGE")
            ' The column order must match, position by position, the values that AddSlip passes to
            ' Rows.Add.
            For Each strColumn As String In "KUBN KUBN_NM TENPO TENPO_NM KMF_NM DDATE DENP TANTO TANTO_NM Kokyaku SNAME1_NM MEMO JAN JAN_NM KOSU UKIN UKEI TKOSU TUKEI TURIAGE NEBK TAX".Split(" "c)
                .Columns.Add(strColumn)
            Next
        End With
    End Sub

    ' Adds one slip of intRows lines, each of one item at 100.
    Private Sub AddSlip(ByVal strDENP As String, ByVal intRows As Integer, Optional ByVal strMEMO As String = "至急",
                        Optional ByVal strKokyaku As String = "顧客A", Optional ByVal strNEBK As String = "10", Optional ByVal strTAX As String = "8")
        ' Each row repeats the slip's header fields and carries slip totals. For intRows 12, TKOSU
        ' is 12, and TUKEI and TURIAGE are 1200, which the long-slip test reads on page 2.
        For i As Integer = 1 To intRows
            mds.Tables("URIAGE").Rows.Add("1", "売上", "001", "本店", "一般", "2026/12/15", strDENP, "01", "担当A", strKokyaku, "宛名A",
                                          strMEMO, "JAN" & i, "商品" & i, "1", "100", "100", intRows, 100 * intRows, 100 * intRows, strNEBK, strTAX)
        Next
    End Sub

    Private Function Print(ByVal strReport As String, Optional ByVal str敬称 As String = Nothing) As Document
        ' PrintReport only reads a path, so the data goes through a temporary file, which is
        ' deleted once the report has run.
        Dim strFile As String = IO.Path.GetTempFileName()
        ' No schema is written, so ReadXml in PrintReport infers every column back as text.
        mds.WriteXml(strFile)
        Dim args As New List(Of String) From {strReport, strFile}
        ' When the honorific is omitted, args keeps two elements and PrintReport falls back to 0.
        If str敬称 IsNot Nothing Then args.Add(str敬称)
        Dim objDocument As Document = modMT0501.PrintReport(args.ToArray()).Document
        IO.File.Delete(strFile)
        Return objDocument
    End Function

    ' The texts that the visible controls of that name print on the page, in order.
    Private Shared Function Texts(ByVal objPage As Page, ByVal strName As String) As String()
        ' Flattens all sections of the page, so a name used in each detail row yields one text per
        ' row, in layout order. Controls hidden at print time yield nothing.
        Return objPage.Sections.SelectMany(Function(s) s.Controls).Where(Function(c) c.Key = strName).Select(Function(c) c.Value).ToArray()
    End Function

    <Fact>
    Public Sub URTZ_PrintsSlipWithNumberedRows()
        AddSlip("000001", 2)
        Dim objPages As List(Of Page) = Print("URTZ").Pages
        ' Two rows of one slip fit on one page.
        Assert.Single(objPages)
        Assert.Equal({"売上伝票"}, Texts(objPages(0), "txtTitle"))
        ' Only the format is checked, because the printed time changes from run to run.
        Assert.Matches("^印字日時 : \d{4}年\d{2}月\d{2}日 \d{2}:\d{2}:\d{2}$", Texts(objPages(0), "lblDATE")(0))
        Assert.Equal({"000001"}, Texts(objPages(0), "txtDENP"))
        Assert.Equal({"様"}, Texts(objPages(0), "lbl敬称"))
        ' txtLINE numbers the rows within the slip, one number for each detail.
        Assert.Equal({"1", "2"}, Texts(objPages(0), "txtLINE"))
        Assert.Equal({"商品1", "商品2"}, Texts(objPages(0), "txtJAN_NM"))
        Assert.Equal({"200"}, Texts(objPages(0), "txtTUKEI"))
    End Sub

    <Fact>
    Public Sub Receipt_PrintsSlipWithCompanyBlock()
        AddSlip("000001", 1)
        Dim objPage As Page = Print("Receipt").Pages.Single()
        Assert.Equal({"領収書"}, Texts(objPage, "txtTitle"))
        Assert.Equal({"テスト商事"}, Texts(objPage, "lblCompany"))
        Assert.Equal({"東京都千代田区1-1"}, Texts(objPage, "lblAddress1"))
        Assert.Equal({"テストビル2F"}, Texts(objPage, "lblAddress2"))
        Assert.Equal({"TEL 03-1111-2222"}, Texts(objPage, "lblTel"))
        Assert.Equal({"FAX 03-1111-3333"}, Texts(objPage, "lblFax"))
        Assert.Equal({"1"}, Texts(objPage, "txtLINE"))
        Assert.Equal({"宛名A"}, Texts(objPage, "txtSNAME1_NM"))
    End Sub

    <Theory, InlineData("URTZ"), InlineData("Receipt")>
    Public Sub LongSlip_GoesOnAfter11RowsWithPageNumbers(ByVal strReport As String)
        ' Written out of order: the start sorts the rows by slip.
        AddSlip("000002", 1)
        AddSlip("000001", 12)
        Dim objPages As List(Of Page) = Print(strReport).Pages
        ' Slip 000001's twelve lines fill page 1 with 11 and put 1 on page 2. Slip 000002 then
        ' starts page 3, giving three pages.
        Assert.Equal(3, objPages.Count)
        Assert.Equal(Enumerable.Range(1, 11).Select(Function(i) CStr(i)), Texts(objPages(0), "txtLINE"))
        Assert.Equal({"12"}, Texts(objPages(1), "txtLINE"))
        Assert.Equal({"000001"}, Texts(objPages(1), "txtDENP"))
        ' The slip total, 12 × 100 = 1200, prints with the slip's last row on its second page.
        Assert.Equal({"1200"}, Texts(objPages(1), "txtTUKEI"))
        ' Page numbers count within the slip, so 000001's pages are 1 and 2.
        Assert.Equal({"1"}, Texts(objPages(0), "txtPageNum"))
        Assert.Equal({"2"}, Texts(objPages(1), "txtPageNum"))
        Assert.Equal({"-"}, Texts(objPages(1), "lblHifun"))
        ' The next slip starts its own page, numbered from 1; one page shows no page number.
        Assert.Equal({"000002"}, Texts(objPages(2), "txtDENP"))
        Assert.Equal({"1"}, Texts(objPages(2), "txtLINE"))
        ' A slip of only one page shows neither the page number nor the hyphen label.
        Assert.Empty(Texts(objPages(2), "txtPageNum"))
        Assert.Empty(Texts(objPages(2), "lblHifun"))
        ' txtPageTotal is expected to be hidden on every page, whatever the slip's length.
        Assert.All(objPages, Sub(p) Assert.Empty(Texts(p, "txtPageTotal")))
    End Sub

    <Theory, InlineData("URTZ"), InlineData("Receipt")>
    Public Sub Memo_PrintedInFirstRowRemarkOnly(ByVal strReport As String)
        AddSlip("000001", 2, strMEMO:="至急")
        AddSlip("000002", 1, strMEMO:="再配達")
        Dim objPages As List(Of Page) = Print(strReport).Pages
        ' The memo prints only in the first row's remark. The second row of 000001 prints an empty
        ' text rather than no text at all.
        Assert.Equal({"至急", ""}, Texts(objPages(0), "txtBIKO"))
        Assert.Equal({"再配達"}, Texts(objPages(1), "txtBIKO"))
    End Sub

    <Theory, InlineData("URTZ"), InlineData("Receipt")>
    Public Sub ZeroCustomerDiscountTax_AreHidden(ByVal strReport As String)
        ' A zero customer, discount and tax on 000001 must hide each value and its label. Slip
        ' 000002 uses the defaults and shows them, which proves the hiding does not carry over to
        ' the next slip.
        AddSlip("000001", 1, strKokyaku:="0", strNEBK:="0", strTAX:="0")
        AddSlip("000002", 1)
        Dim objPages As List(Of Page) = Print(strReport).Pages
        For Each strName As String In {"txtKokyaku", "lblKokyaTitle", "txtNEBK", "lbl小計値引", "txtTAX", "lbl消費税"}
            Assert.Empty(Texts(objPages(0), strName))
        Next
        Assert.Equal({"顧客A"}, Texts(objPages(1), "txtKokyaku"))
        Assert.Equal({"顧客名"}, Texts(objPages(1), "lblKokyaTitle"))
        Assert.Equal({"10"}, Texts(objPages(1), "txtNEBK"))
        Assert.Equal({"小計値引"}, Texts(objPages(1), "lbl小計値引"))
        Assert.Equal({"8"}, Texts(objPages(1), "txtTAX"))
        Assert.Equal({"消費税"}, Texts(objPages(1), "lbl消費税"))
    End Sub

    <Theory, InlineData("URTZ"), InlineData("Receipt")>
    Public Sub Honorific_Onchu_With1(ByVal strReport As String)
        AddSlip("000001", 1)
        ' The third argument 1 switches the honorific from 様 to 御中 on both reports.
        Assert.Equal({"御中"}, Texts(Print(strReport, "1").Pages(0), "lbl敬称"))
    End Sub

End Class
