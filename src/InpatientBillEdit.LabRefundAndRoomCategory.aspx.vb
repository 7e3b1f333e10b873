' Handles three postback actions on the inpatient bill edit page: listing lab bill refunds and
' redrawing the lab bill grids, opening the room rent correction panel, and applying a changed
' room category after an insurance check. Lab data flows from a first lookup that picks the lab
' bill serial, to the header grid with its footer totals, to the detail lines of the last header
' row. State passes between requests in hidden fields such as the admission number, lab bill
' serial and room category codes. The lab and room category methods log exceptions instead of
' rethrowing them.
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Cylaza.Mediware.CAS.Domain

Partial Public Class IP_InpatientBillEdit
 Inherits System.Web.UI.Page

 Protected Sub btnLabRefund_ServerClick(sender As Object, e As System.EventArgs) Handles btnLabRefund.ServerClick
  Try

   ' Refunds are looked up by the lab bill serial in hdBmcSlNo. On an empty result, Nothing is
   ' bound so that refund rows from an earlier postback are cleared rather than left on screen.
   Dim BillingDt As DataTable = objdisbil.GetLabBillRefundDetailBuBillNo(hdBmcSlNo.Value)
   If BillingDt.Rows.Count > 0 Then
    rptBillRefund.DataSource = BillingDt
    rptBillRefund.DataBind()
   Else
    rptBillRefund.DataSource = Nothing
    rptBillRefund.DataBind()
   End If
   ' The lab grids are rebound on the same postback, and FormatLabDetail runs on the client only
   ' after the refund and lab grids are bound.
   BindLabBill()
   _genFun.RunScript(Me, "FormatLabDetail();", False)

  Catch ex As Exception
   _genFun.AddToLogFile("Method : " + System.Reflection.MethodInfo.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + HttpContext.Current.Request.RawUrl, ex, String.Empty, String.Empty)
  End Try
 End Sub


 Protected Sub btnRentCorr_ServerClick(sender As Object, e As System.EventArgs) Handles btnRentCorr.ServerClick
  ' The steps run in a fixed order: room rent details are loaded, tax settings are computed, and
  ' then scripts swap the panel's hide class for show, block clicks on the summary and set the
  ' background. There is no Try block here, so errors are not logged by this handler.
  GetRoomRentDetailsView(hidipno.Value)
  TaxSettingCalculation()
  _genFun.RunScript(Me, "$('#divPatientRoomRentDetl').removeClass('RoomRentDetailHide');", True)
  _genFun.RunScript(Me, "$('#divPatientRoomRentDetl').addClass('RoomRentDetailShow');", True)
  _genFun.RunScript(Me, "$('#SummaryDiv').css('pointer-events', 'none');", True)
  _genFun.RunScript(Me, "setBckgClr();", True)
 End Sub

 ''' <summary>
 ''' If dmcSlno is empty, the first row returned for the admission up to the date in hdUpToDate
 ''' picks the lab bill shown. A DBNull serial becomes a single space.
 ''' </summary>
 Private Sub BindLabBill(Optional ByVal dmcSlno As String = "")
  Try
   Dim BmnDate As Date
   _genFun.ConvertToDate(hdUpToDate.Value, BmnDate, "dd/MM/yyyy hh:mm:ss tt")
   dt = _billEditBll.GetBillEditLabData(hidipno.Value, BmnDate, dmcSlno)
   If dt.Rows.Count > 0 Then
    dmcSlno = CStr(IIf(IsDBNull(dt.Rows(0).Item("dmc_slno")), " ", dt.Rows(0).Item("dmc_slno").ToString()))
    LabDt = _billEditBll.GetBillEditLabTopData(hidipno.Value, dmcSlno)
    rptLabBills.DataSource = LabDt
    rptLabBills.DataBind()
    ' The footer is taken as the repeater's last child control, and the total labels sit in its
    ' first child. Each Compute sums a column over all header rows, so gross amounts of 100 and
    ' 250 show 350, rounded to decimalcount places without digit grouping.
    Dim ctr As Control = rptLabBills.Controls(rptLabBills.Controls.Count - 1).Controls(0)
    CType(ctr.FindControl("FootGrAmt"), Label).Text = FormatNumber(Convert.ToDecimal(LabDt.Compute("sum(BMN_GROAMT)", "")), decimalcount, TriState.UseDefault, TriState.UseDefault, TriState.False)
    CType(ctr.FindControl("FootrDiscount"), Label).Text = FormatNumber(Convert.ToDecimal(LabDt.Compute("sum(BMN_DISAMT)", "")), decimalcount, TriState.UseDefault, TriState.UseDefault, TriState.False)
    CType(ctr.FindControl("FootrRefund"), Label).Text = FormatNumber(Convert.ToDecimal(LabDt.Compute("sum(BMN_REFUND)", "")), decimalcount, TriState.UseDefault, TriState.UseDefault, TriState.False)
    CType(ctr.FindControl("FootrNetAmnt"), Label).Text = FormatNumber(Convert.ToDecimal(LabDt.Compute("sum(BMN_NETAMT)", "")), decimalcount, TriState.UseDefault, TriState.UseDefault, TriState.False)
    CType(ctr.FindControl("FootrCoPay"), Label).Text = FormatNumber(Convert.ToDecimal(LabDt.Compute("sum(RPN_TOTCOPAYMENT)", "")), decimalcount, TriState.UseDefault, TriState.UseDefault, TriState.False)
    CType(ctr.FindControl("FootrPatientPay"), Label).Text = FormatNumber(Convert.ToDecimal(LabDt.Compute("sum(RPN_PTPAYABLE)", "")), decimalcount, TriState.UseDefault, TriState.UseDefault, TriState.False)
    CType(ctr.FindControl("FootrCredit"), Label).Text = FormatNumber(Convert.ToDecimal(LabDt.Compute("sum(BMN_CREDIT)", "")), decimalcount, TriState.UseDefault, TriState.UseDefault, TriState.False)
    CType(ctr.FindControl("FootrPtpaytax"), Label).Text = FormatNumber(Convert.ToDecimal(LabDt.Compute("sum(TAXCH)", "")), decimalcount, TriState.UseDefault, TriState.UseDefault, TriState.False)
    CType(ctr.FindControl("FootrCredittax"), Label).Text = FormatNumber(Convert.ToDecimal(LabDt.Compute("sum(TAXCR)", "")), decimalcount, TriState.UseDefault, TriState.UseDefault, TriState.False)

    ' Only the last header row's lines reach the bottom grid. The page-level dt is reused for
    ' them.
    Dim BmcSlNo As String = LabDt.Rows(LabDt.Rows.Count - 1).Item("BMC_SLNO").ToString
    dt = _billEditBll.GetBillEditLabDetlData(BmcSlNo)
    rptLabBillBottom.DataSource = dt
    rptLabBillBottom.DataBind()

   End If

  Catch ex As Exception
   _genFun.AddToLogFile("Method : " + System.Reflection.MethodInfo.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + HttpContext.Current.Request.RawUrl, ex, String.Empty, String.Empty)
  End Try
 End Sub

 Protected Sub btnRoomcategoryChange_ServerClick(sender As Object, e As EventArgs) Handles btnRoomcategoryChange.ServerClick
  Try
   Dim InsRes As Boolean
   ' The insurance check uses the type code "ROM". False clears hidrccode, and True adopts the
   ' changed category from hidRccodeChged.
   InsRes = objdisbil.GetProcedureInsurance(hidipno.Value, txtPatientID.Value, Session("HoCode").ToString, hdnsccode.Value, hdinsslno.Value, hidRccodeChged.Value, "ROM")

   If InsRes = False Then
    hidrccode.Value = ""
   Else
    hidrccode.Value = hidRccodeChged.Value
   End If

   ' The patient-ID handler is rerun so the page reloads with the room category just set.
   txtptIDserver_Click(sender, e)
  Catch ex As Exception
   _genFun.AddToLogFile("Method : " + System.Reflection.MethodInfo.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + HttpContext.Current.Request.RawUrl, ex, String.Empty, String.Empty)
  End Try
 End Sub


End Class
