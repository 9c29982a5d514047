' Lays out a receipt report: before data is read it nests five groups (KUBN, TENPO, KMF_NM, DDATE,
' DENP), scopes the page counters to each DENP slip, and fills the issuer block from the first
' system record. As each detail row is formatted, it gets a running row number, and a page break
' is forced after every eleventh row on a page. Header and footer events of the DENP group hide
' page numbering, the customer name, the discount row and the tax row when they carry nothing to
' show. The DENP footer resets both counters so the next slip starts from row one.
Imports cls共通処理.clsUtility
Imports cls共通処理.mdlCommon

''' <summary>
''' rptReceipt の概要の説明です。
''' </summary>
Partial Public Class rptReceipt
  Inherits DataDynamics.ActiveReports.ActiveReport
#Region "メンバー変数"
  ''' <summary>
  ''' Rows placed on the current page; set back to 0 after the eleventh row and at each slip footer.
  ''' </summary>
  Private mintLineCnt As Integer = 0
  ''' <summary>
  ''' Running row number within a slip, printed in txtLINE; reset only at the slip footer, so it
  ''' continues across page breaks.
  ''' </summary>
  Private mintLineGyo As Integer = 0
#End Region

  Public Sub New()

    MyBase.New()

    InitializeReport()

  End Sub
  ''' <summary>
  ''' DataInitialize fires before the first record is read, so the grouping must be set here for it
  ''' to affect the whole run.
  ''' </summary>
  Private Sub rptReceipt_DataInitialize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.DataInitialize
    '================================
    'レポートの初期化
    With Me.GroupHeader1
      .DataField = "KUBN"
      .GroupKeepTogether = DataDynamics.ActiveReports.GroupKeepTogether.FirstDetail
      .KeepTogether = True   'GroupHeader
      .NewPage = DataDynamics.ActiveReports.NewPage.None
      .RepeatStyle = DataDynamics.ActiveReports.RepeatStyle.OnPageIncludeNoDetail
    End With
    With Me.GroupHeader2
      .DataField = "TENPO"
      .GroupKeepTogether = DataDynamics.ActiveReports.GroupKeepTogether.FirstDetail
      .KeepTogether = True   'GroupHeader
      .NewPage = DataDynamics.ActiveReports.NewPage.None
      .RepeatStyle = DataDynamics.ActiveReports.RepeatStyle.OnPageIncludeNoDetail
    End With
    With Me.GroupHeader3
      .DataField = "KMF_NM"
      .GroupKeepTogether = DataDynamics.ActiveReports.GroupKeepTogether.FirstDetail
      .KeepTogether = True   'GroupHeader
      .NewPage = DataDynamics.ActiveReports.NewPage.None
      .RepeatStyle = DataDynamics.ActiveReports.RepeatStyle.OnPageIncludeNoDetail
    End With
    With Me.GroupHeader4
      .DataField = "DDATE"
      .GroupKeepTogether = DataDynamics.ActiveReports.GroupKeepTogether.FirstDetail
      .KeepTogether = True   'GroupHeader4
      .NewPage = DataDynamics.ActiveReports.NewPage.None
      .RepeatStyle = DataDynamics.ActiveReports.RepeatStyle.All
    End With
    With Me.GroupHeader5
      .DataField = "DENP"
      .GroupKeepTogether = DataDynamics.ActiveReports.GroupKeepTogether.FirstDetail
      .KeepTogether = False   'Detail
      ' Each DENP value, one slip, starts on a fresh page, so page counts below are per slip.
      .NewPage = DataDynamics.ActiveReports.NewPage.Before
      .RepeatStyle = DataDynamics.ActiveReports.RepeatStyle.All
    End With

    With Me.txtPageNum
      ' Running within the group gives the current page number inside the slip, while txtPageTotal
      ' (running None) gives the slip's total pages.
      .SummaryGroup = "GroupHeader5"
      .SummaryRunning = DataDynamics.ActiveReports.SummaryRunning.Group
      .SummaryType = DataDynamics.ActiveReports.SummaryType.PageCount
    End With
    With Me.txtPageTotal
      .SummaryGroup = "GroupHeader5"
      .SummaryRunning = DataDynamics.ActiveReports.SummaryRunning.None
      .SummaryType = DataDynamics.ActiveReports.SummaryType.PageCount
    End With
    Me.lblDATE.Text = Format(Now(), "印字日時 : yyyy年MM月dd日 HH:mm:ss")
    ' Only the value 1 replaces the honorific; any other value keeps the label's design-time text.
    If gint敬称 = 1 Then
      lbl敬称.Text = "御中"
    End If
    txtBIKO.Text = ""
    With gobjSystem
      ' Issuer details always come from element 0 of mudtSYSTM.
      Me.lblCompany.Text = .mudtSYSTM(0).mstrNM
      Me.lblAddress1.Text = .mudtSYSTM(0).mstrADDR1
      Me.lblAddress2.Text = .mudtSYSTM(0).mstrADDR2
      Me.lblTel.Text = "TEL " & .mudtSYSTM(0).mstrTEL
      Me.lblFax.Text = "FAX " & .mudtSYSTM(0).mstrFAX
    End With
  End Sub
  Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
    mintLineCnt = mintLineCnt + 1
    '行数カウント
    mintLineGyo = mintLineGyo + 1
    '行数を印字させる
    txtLINE.Value = mintLineGyo
    '１ページ内の行が１０行を超えた場合改ページさせる
    If mintLineCnt < 11 Then
      ' Both counters were already incremented, so rows 1 to 10 leave the break off; row 11
      ' requests a break after itself and clears the count, giving 11 rows per page.
      Me.Detail.NewPage = DataDynamics.ActiveReports.NewPage.None
    Else
      Me.Detail.NewPage = DataDynamics.ActiveReports.NewPage.After
      mintLineCnt = 0
    End If
    '改ページのときは備考の印字方法を変える
    If mintLineGyo = 1 Then
      ' Only row 1 of a slip shows the memo; later rows, including those on continuation pages,
      ' print a blank remark.
      txtBIKO.Text = txtMEMO.Text
    Else
      txtBIKO.Text = ""
    End If
  End Sub
  Private Sub GroupFooter5_AfterPrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupFooter5.AfterPrint
    ' Resetting after each slip footer, not after the header that repeats on every page, makes row
    ' numbering and the page row count start again for every slip.
    mintLineCnt = 0
    mintLineGyo = 0
  End Sub
  Private Sub GroupHeader5_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupHeader5.BeforePrint

    ' A one-page slip hides its page number and separator; longer slips show the running number,
    ' and the total stays hidden either way.
    If CInt(txtPageTotal.Text) < 2 Then
      Me.txtPageTotal.Visible = False
      Me.txtPageNum.Visible = False
      Me.lblHifun.Visible = False
    Else
      Me.txtPageTotal.Visible = False
      Me.txtPageNum.Visible = True
      Me.lblHifun.Visible = True
    End If
    '顧客名の名前「0」なし
    If Me.txtKokyaku.Text = "0" Then
      ' A customer text of exactly "0" hides both the name and its caption.
      Me.txtKokyaku.Visible = False
      Me.lblKokyaTitle.Visible = False
    Else
      Me.txtKokyaku.Visible = True
      Me.lblKokyaTitle.Visible = True
    End If
  End Sub
  Private Sub GroupFooter5_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupFooter5.BeforePrint
    '1.2.4 小計値引金額がないときは表示しない様にする
    If Me.txtNEBK.Text <> "0" Then
      Me.shp小計値引.Visible = True
      Me.lbl小計値引.Visible = True
      Me.txtNEBK.Visible = True
    Else
      Me.shp小計値引.Visible = False
      Me.lbl小計値引.Visible = False
      Me.txtNEBK.Visible = False
    End If
    ' The tax row, its three rule lines and caption are hidden when the tax text is exactly "0".
    If Me.txtTAX.Text <> "0" Then
      Me.Line消費税1.Visible = True
      Me.Line消費税2.Visible = True
      Me.Line消費税3.Visible = True
      Me.lbl消費税.Visible = True
      Me.txtTAX.Visible = True
    Else
      Me.Line消費税1.Visible = False
      Me.Line消費税2.Visible = False
      Me.Line消費税3.Visible = False
      Me.lbl消費税.Visible = False
      Me.txtTAX.Visible = False
    End If
  End Sub

  Private Sub GroupHeader5_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupHeader5.Format

  End Sub
End Class
