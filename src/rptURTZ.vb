' Lays out a grouped ActiveReports slip report whose rows nest by KUBN, TENPO, KMF_NM, DDATE and
' DENP, with each DENP value starting on a new page. DataInitialize configures the groups and the
' per-slip page-count fields once. Detail_Format then numbers each line of the current slip and
' forces a page break after every eleventh row. GroupFooter5_AfterPrint resets both line counters
' for the next slip. The BeforePrint handlers hide page numbers, the customer name, the discount
' row and the tax row when their values make them unnecessary.
Imports System.Math

Public Class rptURTZ


    ''' <summary>
    ''' Rows printed on the current page of the current slip, used only to decide where
    ''' Detail_Format breaks the page.
    ''' </summary>
    Private mintLineCnt As Integer = 0
    ''' <summary>
    ''' Running line number across the whole slip, shown in txtLINE and not reset by page breaks.
    ''' </summary>
    Private mintLineGyo As Integer = 0

    Private Sub rptURTZ_DataInitialize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.DataInitialize

        ' The outer four group headers repeat on every page, so a slip that spills over still
        ' shows its grouping context.
        With Me.GroupHeader1
            .DataField = "KUBN"
            .GroupKeepTogether = DataDynamics.ActiveReports.GroupKeepTogether.All
            .KeepTogether = True
            .NewPage = DataDynamics.ActiveReports.NewPage.None
            .RepeatStyle = DataDynamics.ActiveReports.RepeatStyle.All
        End With

        With Me.GroupHeader2
            .DataField = "TENPO"
            .GroupKeepTogether = DataDynamics.ActiveReports.GroupKeepTogether.All
            .KeepTogether = True
            .NewPage = DataDynamics.ActiveReports.NewPage.None
            .RepeatStyle = DataDynamics.ActiveReports.RepeatStyle.All
        End With

        With Me.GroupHeader3
            .DataField = "KMF_NM"
            .GroupKeepTogether = DataDynamics.ActiveReports.GroupKeepTogether.All
            .KeepTogether = True
            .NewPage = DataDynamics.ActiveReports.NewPage.None
            .RepeatStyle = DataDynamics.ActiveReports.RepeatStyle.All
        End With

        With Me.GroupHeader4
            .DataField = "DDATE"
            .GroupKeepTogether = DataDynamics.ActiveReports.GroupKeepTogether.All
            .KeepTogether = True
            .NewPage = DataDynamics.ActiveReports.NewPage.None
            .RepeatStyle = DataDynamics.ActiveReports.RepeatStyle.OnPageIncludeNoDetail
        End With

        With Me.GroupHeader5
            .DataField = "DENP"
            .GroupKeepTogether = DataDynamics.ActiveReports.GroupKeepTogether.All
            .KeepTogether = False
            ' NewPage.Before on the innermost group puts every slip on its own page.
            .NewPage = DataDynamics.ActiveReports.NewPage.Before
            .RepeatStyle = DataDynamics.ActiveReports.RepeatStyle.OnPageIncludeNoDetail
        End With

        With Me.txtPageNum
            ' Because both fields count pages per GroupHeader5, txtPageNum is the page within the
            ' current slip and txtPageTotal is that slip's page count, for example 2 for a
            ' two-page slip.
            .SummaryGroup = "GroupHeader5"
            .SummaryRunning = DataDynamics.ActiveReports.SummaryRunning.Group
            .SummaryType = DataDynamics.ActiveReports.SummaryType.PageCount
        End With
        With Me.txtPageTotal
            .SummaryGroup = "GroupHeader5"
            .SummaryRunning = DataDynamics.ActiveReports.SummaryRunning.None
            .SummaryType = DataDynamics.ActiveReports.SummaryType.PageCount
        End With

        'システム日付取得
        Me.lblDATE.Text = Format(Now(), "印字日時 : yyyy年MM月dd日 HH:mm:ss")

        ' When the global setting is 1, the honorific label becomes 御中; otherwise the label keeps
        ' its designer text.
        If modMT0501.gint敬称 = 1 Then
            Me.lbl敬称.Text = "御中"
        End If

        txtBIKO.Text = ""


    End Sub

    '=========================================================
    '　 機能： "Detail　が改ページされる際に生じるイベントを処理します 
    ' 　引数： sender　：イベントを発生させたオブジェクト
    ' 　　　： e      ：イベントデータを格納しているオブジェクト
    ' 戻り値： な     
    '=========================================================
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format


        ' Trace: the eleventh row brings mintLineCnt to 11, which sets NewPage.After and resets
        ' the count to 0, so a page holds at most 11 rows; rows 1 to 10 set None explicitly
        ' because the property keeps its last value between calls.
        mintLineCnt += 1
        mintLineGyo += 1
        txtLINE.Value = mintLineGyo
        If mintLineCnt < 11 Then
            Detail.NewPage = DataDynamics.ActiveReports.NewPage.None
        Else
            Detail.NewPage = DataDynamics.ActiveReports.NewPage.After
            mintLineCnt = 0
        End If


        ' The memo appears only beside the slip's first line, and every later line clears the
        ' field.
        If mintLineGyo = 1 Then
            txtBIKO.Text = txtMEMO.Text
        Else
            txtBIKO.Text = ""
        End If

    End Sub

    Private Sub GroupFooter5_AfterPrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupFooter5.AfterPrint

        ' Clearing both counters after each slip's footer, not after its header that repeats on every page,
        ' makes every slip number its lines from 1.
        mintLineCnt = 0
        mintLineGyo = 0

    End Sub

    Private Sub GroupHeader5_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupHeader5.BeforePrint

        ' CInt raises an error if the total text is not numeric; a one-page slip hides the page
        ' number and lblHifun, while txtPageTotal stays hidden in both branches.
        If CInt(txtPageTotal.Text) < 2 Then
            txtPageTotal.Visible = False
            txtPageNum.Visible = False
            lblHifun.Visible = False
        Else
            Me.txtPageTotal.Visible = False
            txtPageNum.Visible = True
            lblHifun.Visible = True
        End If

        ' A customer value of exactly "0" hides both the field and its caption.
        If txtKokyaku.Text = "0" Then

            '顧客名を非表示
            Me.txtKokyaku.Visible = False
            Me.lblKokyaTitle.Visible = False

        Else

            '顧客名を表示
            Me.txtKokyaku.Visible = True
            Me.lblKokyaTitle.Visible = True

        End If

    End Sub

    Private Sub GroupFooter5_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupFooter5.BeforePrint

        ' The discount box, label and value show unless the text is exactly "0", so text such as
        ' "0.00" still displays the row.
        If txtNEBK.Text <> "0" Then
            shp小計値引.Visible = True
            lbl小計値引.Visible = True
            txtNEBK.Visible = True
        Else
            shp小計値引.Visible = False
            lbl小計値引.Visible = False
            txtNEBK.Visible = False
        End If

        ' The three tax rule lines, label and value follow the same exact-"0" test as the discount
        ' row.
        If txtTAX.Text <> "0" Then
            Line消費税1.Visible = True
            Line消費税2.Visible = True
            Line消費税3.Visible = True
            lbl消費税.Visible = True
            txtTAX.Visible = True
        Else
            Line消費税1.Visible = False
            Line消費税2.Visible = False
            Line消費税3.Visible = False
            lbl消費税.Visible = False
            txtTAX.Visible = False
        End If

    End Sub

End Class
