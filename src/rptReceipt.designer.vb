''' <summary>
''' rptReceipt の概要の説明です。
''' </summary>
Partial Public Class rptReceipt

#Region "ActiveReport デザイナで生成されたコード "

  Private WithEvents ReportHeader As DataDynamics.ActiveReports.ReportHeader
  Public WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader
  Private WithEvents GroupHeader1 As DataDynamics.ActiveReports.GroupHeader
  Private WithEvents GroupHeader2 As DataDynamics.ActiveReports.GroupHeader
  Private WithEvents GroupHeader3 As DataDynamics.ActiveReports.GroupHeader
  Private WithEvents GroupHeader4 As DataDynamics.ActiveReports.GroupHeader
  Private WithEvents GroupHeader5 As DataDynamics.ActiveReports.GroupHeader
  Private WithEvents Detail As DataDynamics.ActiveReports.Detail
  Private WithEvents GroupFooter5 As DataDynamics.ActiveReports.GroupFooter
  Private WithEvents GroupFooter4 As DataDynamics.ActiveReports.GroupFooter
  Private WithEvents GroupFooter3 As DataDynamics.ActiveReports.GroupFooter
  Private WithEvents GroupFooter2 As DataDynamics.ActiveReports.GroupFooter
  Private WithEvents GroupFooter1 As DataDynamics.ActiveReports.GroupFooter
  Private WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter
  Private WithEvents ReportFooter As DataDynamics.ActiveReports.ReportFooter
  Private lblDATE As DataDynamics.ActiveReports.Label
  Private txtTitle As DataDynamics.ActiveReports.TextBox
  Private Line8 As DataDynamics.ActiveReports.Line
  Private lblH16 As DataDynamics.ActiveReports.Label
  Private lblH17 As DataDynamics.ActiveReports.Label
  Private lblH19 As DataDynamics.ActiveReports.Label
  Private lblH23 As DataDynamics.ActiveReports.Label
  Private lblH24 As DataDynamics.ActiveReports.Label
  Private lblH25 As DataDynamics.ActiveReports.Label
  Private lblH18 As DataDynamics.ActiveReports.Label
  Private Line52 As DataDynamics.ActiveReports.Line
  Private Line53 As DataDynamics.ActiveReports.Line
  Private Line54 As DataDynamics.ActiveReports.Line
  Private Line56 As DataDynamics.ActiveReports.Line
  Private Line58 As DataDynamics.ActiveReports.Line
  Private Line59 As DataDynamics.ActiveReports.Line
  Private Line60 As DataDynamics.ActiveReports.Line
  Private Line61 As DataDynamics.ActiveReports.Line
  Private Line62 As DataDynamics.ActiveReports.Line
  Private Line63 As DataDynamics.ActiveReports.Line
  Private Line16 As DataDynamics.ActiveReports.Line
  Private txtMEMO As DataDynamics.ActiveReports.TextBox
  Private txtKMF_NM As DataDynamics.ActiveReports.TextBox
  Private Line17 As DataDynamics.ActiveReports.Line
  Private txtSNAME1_NM As DataDynamics.ActiveReports.TextBox
  Private TextBox As DataDynamics.ActiveReports.TextBox
  Private TextBox1 As DataDynamics.ActiveReports.TextBox
  Private lblCompany As DataDynamics.ActiveReports.Label
  Private lblAddress1 As DataDynamics.ActiveReports.Label
  Private lblAddress2 As DataDynamics.ActiveReports.Label
  Private lblTel As DataDynamics.ActiveReports.Label
  Private lblFax As DataDynamics.ActiveReports.Label
  Private Label2 As DataDynamics.ActiveReports.Label
  Private Label1 As DataDynamics.ActiveReports.Label
  Private lblH4 As DataDynamics.ActiveReports.Label
  Private lblH5 As DataDynamics.ActiveReports.Label
  Private lblH6 As DataDynamics.ActiveReports.Label
  Private Shape7 As DataDynamics.ActiveReports.Shape
  Private Shape4 As DataDynamics.ActiveReports.Shape
  Private Shape6 As DataDynamics.ActiveReports.Shape
  Private Shape As DataDynamics.ActiveReports.Shape
  Private Shape3 As DataDynamics.ActiveReports.Shape
  Private txtTENPO_NM As DataDynamics.ActiveReports.TextBox
  Private txtTANTO As DataDynamics.ActiveReports.TextBox
  Private txtDDATE As DataDynamics.ActiveReports.TextBox
  Private txtTENPO As DataDynamics.ActiveReports.TextBox
  Private txtDENP As DataDynamics.ActiveReports.TextBox
  Private Label As DataDynamics.ActiveReports.Label
  Private Line As DataDynamics.ActiveReports.Line
  Private txtTANTO_NM As DataDynamics.ActiveReports.TextBox
  Private Line2 As DataDynamics.ActiveReports.Line
  Private Line3 As DataDynamics.ActiveReports.Line
  Private Line4 As DataDynamics.ActiveReports.Line
  Private Label10 As DataDynamics.ActiveReports.Label
  Private txtPageTotal As DataDynamics.ActiveReports.TextBox
  Private txtPageNum As DataDynamics.ActiveReports.TextBox
  Private lblHifun As DataDynamics.ActiveReports.Label
  Private txtKUBN_NM As DataDynamics.ActiveReports.TextBox
  Private Line1 As DataDynamics.ActiveReports.Line
  Private lbl敬称 As DataDynamics.ActiveReports.Label
  Private txtKokyaku As DataDynamics.ActiveReports.TextBox
  Private lblKokyaTitle As DataDynamics.ActiveReports.Label
  Private txtLINE As DataDynamics.ActiveReports.TextBox
  Private txtJAN_NM As DataDynamics.ActiveReports.TextBox
  Private txtJAN As DataDynamics.ActiveReports.TextBox
  Private txtKOSU As DataDynamics.ActiveReports.TextBox
  Private Line64 As DataDynamics.ActiveReports.Line
  Private Line65 As DataDynamics.ActiveReports.Line
  Private Line66 As DataDynamics.ActiveReports.Line
  Private Line67 As DataDynamics.ActiveReports.Line
  Private Line69 As DataDynamics.ActiveReports.Line
  Private Line71 As DataDynamics.ActiveReports.Line
  Private Line72 As DataDynamics.ActiveReports.Line
  Private Line73 As DataDynamics.ActiveReports.Line
  Private Line74 As DataDynamics.ActiveReports.Line
  Private Line75 As DataDynamics.ActiveReports.Line
  Private Line76 As DataDynamics.ActiveReports.Line
  Private txtUKIN As DataDynamics.ActiveReports.TextBox
  Private txtUKEI As DataDynamics.ActiveReports.TextBox
  Private txtBIKO As DataDynamics.ActiveReports.TextBox
  Private Label4 As DataDynamics.ActiveReports.Label
  Private shp小計値引 As DataDynamics.ActiveReports.Shape
  Private Line5 As DataDynamics.ActiveReports.Line
  Private Label7 As DataDynamics.ActiveReports.Label
  Private Label8 As DataDynamics.ActiveReports.Label
  Private txtTKOSU As DataDynamics.ActiveReports.TextBox
  Private Line6 As DataDynamics.ActiveReports.Line
  Private Line7 As DataDynamics.ActiveReports.Line
  Private Line9 As DataDynamics.ActiveReports.Line
  Private Line10 As DataDynamics.ActiveReports.Line
  Private Line13 As DataDynamics.ActiveReports.Line
  Private Line14 As DataDynamics.ActiveReports.Line
  Private txtTUKEI As DataDynamics.ActiveReports.TextBox
  Private txtTURIAGE As DataDynamics.ActiveReports.TextBox
  Private lbl小計値引 As DataDynamics.ActiveReports.Label
  Private txtNEBK As DataDynamics.ActiveReports.TextBox
  Private Line11 As DataDynamics.ActiveReports.Line
  Private lbl消費税 As DataDynamics.ActiveReports.Label
  Private txtTAX As DataDynamics.ActiveReports.TextBox
  Private Line消費税1 As DataDynamics.ActiveReports.Line
  Private Line消費税3 As DataDynamics.ActiveReports.Line
  Private Line消費税2 As DataDynamics.ActiveReports.Line
  Private Label3 As DataDynamics.ActiveReports.Label
  Private Shape1 As DataDynamics.ActiveReports.Shape
  'メモ: 以下のプロシージャは ActiveReports デザイナで必要です。
  'ActiveReports デザイナを使用して変更できます。
  'コード修正しないでください。
  Public Sub InitializeReport()
    Me.LoadLayout(Me.GetType, "MT0501.rptReceipt.rpx")
    Me.ReportHeader = CType(Me.Sections("ReportHeader"), DataDynamics.ActiveReports.ReportHeader)
    Me.PageHeader = CType(Me.Sections("PageHeader"), DataDynamics.ActiveReports.PageHeader)
    Me.GroupHeader1 = CType(Me.Sections("GroupHeader1"), DataDynamics.ActiveReports.GroupHeader)
    Me.GroupHeader2 = CType(Me.Sections("GroupHeader2"), DataDynamics.ActiveReports.GroupHeader)
    Me.GroupHeader3 = CType(Me.Sections("GroupHeader3"), DataDynamics.ActiveReports.GroupHeader)
    Me.GroupHeader4 = CType(Me.Sections("GroupHeader4"), DataDynamics.ActiveReports.GroupHeader)
    Me.GroupHeader5 = CType(Me.Sections("GroupHeader5"), DataDynamics.ActiveReports.GroupHeader)
    Me.Detail = CType(Me.Sections("Detail"), DataDynamics.ActiveReports.Detail)
    Me.GroupFooter5 = CType(Me.Sections("GroupFooter5"), DataDynamics.ActiveReports.GroupFooter)
    Me.GroupFooter4 = CType(Me.Sections("GroupFooter4"), DataDynamics.ActiveReports.GroupFooter)
    Me.GroupFooter3 = CType(Me.Sections("GroupFooter3"), DataDynamics.ActiveReports.GroupFooter)
    Me.GroupFooter2 = CType(Me.Sections("GroupFooter2"), DataDynamics.ActiveReports.GroupFooter)
    Me.GroupFooter1 = CType(Me.Sections("GroupFooter1"), DataDynamics.ActiveReports.GroupFooter)
    Me.PageFooter = CType(Me.Sections("PageFooter"), DataDynamics.ActiveReports.PageFooter)
    Me.ReportFooter = CType(Me.Sections("ReportFooter"), DataDynamics.ActiveReports.ReportFooter)
    Me.lblDATE = CType(Me.PageHeader.Controls(0), DataDynamics.ActiveReports.Label)
    Me.txtTitle = CType(Me.PageHeader.Controls(1), DataDynamics.ActiveReports.TextBox)
    Me.Line8 = CType(Me.GroupHeader4.Controls(0), DataDynamics.ActiveReports.Line)
    Me.lblH16 = CType(Me.GroupHeader5.Controls(0), DataDynamics.ActiveReports.Label)
    Me.lblH17 = CType(Me.GroupHeader5.Controls(1), DataDynamics.ActiveReports.Label)
    Me.lblH19 = CType(Me.GroupHeader5.Controls(2), DataDynamics.ActiveReports.Label)
    Me.lblH23 = CType(Me.GroupHeader5.Controls(3), DataDynamics.ActiveReports.Label)
    Me.lblH24 = CType(Me.GroupHeader5.Controls(4), DataDynamics.ActiveReports.Label)
    Me.lblH25 = CType(Me.GroupHeader5.Controls(5), DataDynamics.ActiveReports.Label)
    Me.lblH18 = CType(Me.GroupHeader5.Controls(6), DataDynamics.ActiveReports.Label)
    Me.Line52 = CType(Me.GroupHeader5.Controls(7), DataDynamics.ActiveReports.Line)
    Me.Line53 = CType(Me.GroupHeader5.Controls(8), DataDynamics.ActiveReports.Line)
    Me.Line54 = CType(Me.GroupHeader5.Controls(9), DataDynamics.ActiveReports.Line)
    Me.Line56 = CType(Me.GroupHeader5.Controls(10), DataDynamics.ActiveReports.Line)
    Me.Line58 = CType(Me.GroupHeader5.Controls(11), DataDynamics.ActiveReports.Line)
    Me.Line59 = CType(Me.GroupHeader5.Controls(12), DataDynamics.ActiveReports.Line)
    Me.Line60 = CType(Me.GroupHeader5.Controls(13), DataDynamics.ActiveReports.Line)
    Me.Line61 = CType(Me.GroupHeader5.Controls(14), DataDynamics.ActiveReports.Line)
    Me.Line62 = CType(Me.GroupHeader5.Controls(15), DataDynamics.ActiveReports.Line)
    Me.Line63 = CType(Me.GroupHeader5.Controls(16), DataDynamics.ActiveReports.Line)
    Me.Line16 = CType(Me.GroupHeader5.Controls(17), DataDynamics.ActiveReports.Line)
    Me.txtMEMO = CType(Me.GroupHeader5.Controls(18), DataDynamics.ActiveReports.TextBox)
    Me.txtKMF_NM = CType(Me.GroupHeader5.Controls(19), DataDynamics.ActiveReports.TextBox)
    Me.Line17 = CType(Me.GroupHeader5.Controls(20), DataDynamics.ActiveReports.Line)
    Me.txtSNAME1_NM = CType(Me.GroupHeader5.Controls(21), DataDynamics.ActiveReports.TextBox)
    Me.TextBox = CType(Me.GroupHeader5.Controls(22), DataDynamics.ActiveReports.TextBox)
    Me.TextBox1 = CType(Me.GroupHeader5.Controls(23), DataDynamics.ActiveReports.TextBox)
    Me.lblCompany = CType(Me.GroupHeader5.Controls(24), DataDynamics.ActiveReports.Label)
    Me.lblAddress1 = CType(Me.GroupHeader5.Controls(25), DataDynamics.ActiveReports.Label)
    Me.lblAddress2 = CType(Me.GroupHeader5.Controls(26), DataDynamics.ActiveReports.Label)
    Me.lblTel = CType(Me.GroupHeader5.Controls(27), DataDynamics.ActiveReports.Label)
    Me.lblFax = CType(Me.GroupHeader5.Controls(28), DataDynamics.ActiveReports.Label)
    Me.Label2 = CType(Me.GroupHeader5.Controls(29), DataDynamics.ActiveReports.Label)
    Me.Label1 = CType(Me.GroupHeader5.Controls(30), DataDynamics.ActiveReports.Label)
    Me.lblH4 = CType(Me.GroupHeader5.Controls(31), DataDynamics.ActiveReports.Label)
    Me.lblH5 = CType(Me.GroupHeader5.Controls(32), DataDynamics.ActiveReports.Label)
    Me.lblH6 = CType(Me.GroupHeader5.Controls(33), DataDynamics.ActiveReports.Label)
    Me.Shape7 = CType(Me.GroupHeader5.Controls(34), DataDynamics.ActiveReports.Shape)
    Me.Shape4 = CType(Me.GroupHeader5.Controls(35), DataDynamics.ActiveReports.Shape)
    Me.Shape6 = CType(Me.GroupHeader5.Controls(36), DataDynamics.ActiveReports.Shape)
    Me.Shape = CType(Me.GroupHeader5.Controls(37), DataDynamics.ActiveReports.Shape)
    Me.Shape3 = CType(Me.GroupHeader5.Controls(38), DataDynamics.ActiveReports.Shape)
    Me.txtTENPO_NM = CType(Me.GroupHeader5.Controls(39), DataDynamics.ActiveReports.TextBox)
    Me.txtTANTO = CType(Me.GroupHeader5.Controls(40), DataDynamics.ActiveReports.TextBox)
    Me.txtDDATE = CType(Me.GroupHeader5.Controls(41), DataDynamics.ActiveReports.TextBox)
    Me.txtTENPO = CType(Me.GroupHeader5.Controls(42), DataDynamics.ActiveReports.TextBox)
    Me.txtDENP = CType(Me.GroupHeader5.Controls(43), DataDynamics.ActiveReports.TextBox)
    Me.Label = CType(Me.GroupHeader5.Controls(44), DataDynamics.ActiveReports.Label)
    Me.Line = CType(Me.GroupHeader5.Controls(45), DataDynamics.ActiveReports.Line)
    Me.txtTANTO_NM = CType(Me.GroupHeader5.Controls(46), DataDynamics.ActiveReports.TextBox)
    Me.Line2 = CType(Me.GroupHeader5.Controls(47), DataDynamics.ActiveReports.Line)
    Me.Line3 = CType(Me.GroupHeader5.Controls(48), DataDynamics.ActiveReports.Line)
    Me.Line4 = CType(Me.GroupHeader5.Controls(49), DataDynamics.ActiveReports.Line)
    Me.Label10 = CType(Me.GroupHeader5.Controls(50), DataDynamics.ActiveReports.Label)
    Me.txtPageTotal = CType(Me.GroupHeader5.Controls(51), DataDynamics.ActiveReports.TextBox)
    Me.txtPageNum = CType(Me.GroupHeader5.Controls(52), DataDynamics.ActiveReports.TextBox)
    Me.lblHifun = CType(Me.GroupHeader5.Controls(53), DataDynamics.ActiveReports.Label)
    Me.txtKUBN_NM = CType(Me.GroupHeader5.Controls(54), DataDynamics.ActiveReports.TextBox)
    Me.Line1 = CType(Me.GroupHeader5.Controls(55), DataDynamics.ActiveReports.Line)
    Me.lbl敬称 = CType(Me.GroupHeader5.Controls(56), DataDynamics.ActiveReports.Label)
    Me.txtKokyaku = CType(Me.GroupHeader5.Controls(57), DataDynamics.ActiveReports.TextBox)
    Me.lblKokyaTitle = CType(Me.GroupHeader5.Controls(58), DataDynamics.ActiveReports.Label)
    Me.txtLINE = CType(Me.Detail.Controls(0), DataDynamics.ActiveReports.TextBox)
    Me.txtJAN_NM = CType(Me.Detail.Controls(1), DataDynamics.ActiveReports.TextBox)
    Me.txtJAN = CType(Me.Detail.Controls(2), DataDynamics.ActiveReports.TextBox)
    Me.txtKOSU = CType(Me.Detail.Controls(3), DataDynamics.ActiveReports.TextBox)
    Me.Line64 = CType(Me.Detail.Controls(4), DataDynamics.ActiveReports.Line)
    Me.Line65 = CType(Me.Detail.Controls(5), DataDynamics.ActiveReports.Line)
    Me.Line66 = CType(Me.Detail.Controls(6), DataDynamics.ActiveReports.Line)
    Me.Line67 = CType(Me.Detail.Controls(7), DataDynamics.ActiveReports.Line)
    Me.Line69 = CType(Me.Detail.Controls(8), DataDynamics.ActiveReports.Line)
    Me.Line71 = CType(Me.Detail.Controls(9), DataDynamics.ActiveReports.Line)
    Me.Line72 = CType(Me.Detail.Controls(10), DataDynamics.ActiveReports.Line)
    Me.Line73 = CType(Me.Detail.Controls(11), DataDynamics.ActiveReports.Line)
    Me.Line74 = CType(Me.Detail.Controls(12), DataDynamics.ActiveReports.Line)
    Me.Line75 = CType(Me.Detail.Controls(13), DataDynamics.ActiveReports.Line)
    Me.Line76 = CType(Me.Detail.Controls(14), DataDynamics.ActiveReports.Line)
    Me.txtUKIN = CType(Me.Detail.Controls(15), DataDynamics.ActiveReports.TextBox)
    Me.txtUKEI = CType(Me.Detail.Controls(16), DataDynamics.ActiveReports.TextBox)
    Me.txtBIKO = CType(Me.Detail.Controls(17), DataDynamics.ActiveReports.TextBox)
    Me.Label4 = CType(Me.GroupFooter5.Controls(0), DataDynamics.ActiveReports.Label)
    Me.shp小計値引 = CType(Me.GroupFooter5.Controls(1), DataDynamics.ActiveReports.Shape)
    Me.Line5 = CType(Me.GroupFooter5.Controls(2), DataDynamics.ActiveReports.Line)
    Me.Label7 = CType(Me.GroupFooter5.Controls(3), DataDynamics.ActiveReports.Label)
    Me.Label8 = CType(Me.GroupFooter5.Controls(4), DataDynamics.ActiveReports.Label)
    Me.txtTKOSU = CType(Me.GroupFooter5.Controls(5), DataDynamics.ActiveReports.TextBox)
    Me.Line6 = CType(Me.GroupFooter5.Controls(6), DataDynamics.ActiveReports.Line)
    Me.Line7 = CType(Me.GroupFooter5.Controls(7), DataDynamics.ActiveReports.Line)
    Me.Line9 = CType(Me.GroupFooter5.Controls(8), DataDynamics.ActiveReports.Line)
    Me.Line10 = CType(Me.GroupFooter5.Controls(9), DataDynamics.ActiveReports.Line)
    Me.Line13 = CType(Me.GroupFooter5.Controls(10), DataDynamics.ActiveReports.Line)
    Me.Line14 = CType(Me.GroupFooter5.Controls(11), DataDynamics.ActiveReports.Line)
    Me.txtTUKEI = CType(Me.GroupFooter5.Controls(12), DataDynamics.ActiveReports.TextBox)
    Me.txtTURIAGE = CType(Me.GroupFooter5.Controls(13), DataDynamics.ActiveReports.TextBox)
    Me.lbl小計値引 = CType(Me.GroupFooter5.Controls(14), DataDynamics.ActiveReports.Label)
    Me.txtNEBK = CType(Me.GroupFooter5.Controls(15), DataDynamics.ActiveReports.TextBox)
    Me.Line11 = CType(Me.GroupFooter5.Controls(16), DataDynamics.ActiveReports.Line)
    Me.lbl消費税 = CType(Me.GroupFooter5.Controls(17), DataDynamics.ActiveReports.Label)
    Me.txtTAX = CType(Me.GroupFooter5.Controls(18), DataDynamics.ActiveReports.TextBox)
    Me.Line消費税1 = CType(Me.GroupFooter5.Controls(19), DataDynamics.ActiveReports.Line)
    Me.Line消費税3 = CType(Me.GroupFooter5.Controls(20), DataDynamics.ActiveReports.Line)
    Me.Line消費税2 = CType(Me.GroupFooter5.Controls(21), DataDynamics.ActiveReports.Line)
    Me.Label3 = CType(Me.GroupFooter5.Controls(22), DataDynamics.ActiveReports.Label)
    Me.Shape1 = CType(Me.GroupFooter5.Controls(23), DataDynamics.ActiveReports.Shape)
  End Sub
#End Region

End Class
