Imports cls共通処理.mdlCommon

''' <summary>
''' MT0501 売上伝票・領収書の印刷
''' </summary>
Public Module modMT0501

    '敬称 (1 = 御中)
    Public gint敬称 As Integer = 0

    '=========================================================
    '　 機能： 起動  MT0501.exe URTZ|Receipt データファイル [1]
    '　　　　 帳票を作成し、ビューアで表示します
    '=========================================================
    Public Sub Main(ByVal args() As String)

        Dim frm As New Form
        Dim objViewer As New DataDynamics.ActiveReports.Viewer.Viewer

        objViewer.Dock = DockStyle.Fill
        ' PrintReport has already run the report, so the viewer receives a finished document.
        objViewer.Document = PrintReport(args).Document
        With frm
            .Text = "MT0501"
            .Width = 1000
            .Height = 700
            .Controls.Add(objViewer)
        End With
        ' Blocks on the form's message loop until the window is closed.
        Application.Run(frm)

    End Sub

    '=========================================================
    '　 機能： 帳票を作成します
    ' 　引数： args(0)：帳票 (URTZ = 売上伝票, Receipt = 領収書)
    ' 　　　： args(1)：データファイル (SYSTM, URIAGE)
    ' 　　　： args(2)：敬称 (1 = 御中, 省略可)
    ' 戻り値： 実行済みの帳票
    '=========================================================
    Public Function PrintReport(ByVal args() As String) As DataDynamics.ActiveReports.ActiveReport

        Dim ds As New DataSet
        Dim rpt As DataDynamics.ActiveReports.ActiveReport

        ' Both tables, SYSTM and URIAGE, come from the one XML file named by the second argument,
        ' so args must have at least two elements.
        ds.ReadXml(args(1))

        'システム情報
        Dim dtSYSTM As DataTable = ds.Tables("SYSTM")
        ' The array is sized to the row count, so an empty SYSTM table gives ReDim to -1, which is
        ' an empty array.
        ReDim gobjSystem.mudtSYSTM(dtSYSTM.Rows.Count - 1)
        For i As Integer = 0 To dtSYSTM.Rows.Count - 1
            With gobjSystem.mudtSYSTM(i)
                .mstrNM = dtSYSTM.Rows(i)("NM").ToString()
                .mstrADDR1 = dtSYSTM.Rows(i)("ADDR1").ToString()
                .mstrADDR2 = dtSYSTM.Rows(i)("ADDR2").ToString()
                .mstrTEL = dtSYSTM.Rows(i)("TEL").ToString()
                .mstrFAX = dtSYSTM.Rows(i)("FAX").ToString()
            End With
        Next

        ' A third argument must convert to an integer, or CInt throws. Without one, the honorific
        ' stays 0; the tests expect 1 to print 御中 and no argument to print 様.
        gint敬称 = If(args.Length > 2, CInt(args(2)), 0)

        ' Only the text Receipt picks the receipt. Any other first argument, URTZ included, gives
        ' the sales slip.
        If args(0) = "Receipt" Then
            rpt = New rptReceipt
        Else
            rpt = New rptURTZ
        End If
        ' Without a row filter, sorting ends on DENP, so the rows of one slip lie together
        ' whatever order the file has. The long-slip test writes 000002 before 000001 and still
        ' gets 000001 first.
        rpt.DataSource = New DataView(ds.Tables("URIAGE"), "", "KUBN, TENPO, KMF_NM, DDATE, DENP", DataViewRowState.CurrentRows)
        ' Runs before returning, so the Document already holds its pages when the viewer or the
        ' tests read it.
        rpt.Run()
        Return rpt

    End Function

End Module
