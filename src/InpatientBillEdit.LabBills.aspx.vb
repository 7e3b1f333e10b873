Imports Cylaza.Mediware.CAS.Domain
Imports System.Web.UI
Imports System.Web
Imports System.Web.Services
Imports System.Data.SqlClient
Imports System.IO
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports System.Linq
Imports System.Data
Partial Class IP_InpatientBillEdit
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Registers a client script under a key made from the current time to the second plus a random
    ''' number, so two scripts registered in the same request get separate keys. ScriptManager keeps
    ''' only one script per type-and-key pair. With addScriptTag set, the script is wrapped to run
    ''' once the document is ready. The final True makes ScriptManager add the script tags itself.
    ''' Failures are only logged.
    ''' </summary>
    Private Sub RunScript(ByVal Script As String, Optional ByVal addScriptTag As Boolean = False)
        Try
            If addScriptTag Then
                Script = "$(document).ready(function() {   " & Script & "});"
            End If
            ScriptManager.RegisterClientScriptBlock(Me, [GetType](), DateTime.Now.ToString("yyyyMMddHHmmss") & Rnd(1500), Script, True)
        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub
    ''' <summary>
    ''' Loads the admission's lab bills up to the date in hdUpToDate and opens them in the dialog.
    ''' The first query's first row supplies the serial that selects the top-grid bills. The detail
    ''' grid starts on the bill in the last top row. With no rows only a warning is shown, and the
    ''' paging and height scripts run in both cases.
    ''' </summary>
    Protected Sub btLabBill_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btLabBill.Click
        Try
            Dim UpToDate As DateTime
            ' The hidden value must follow this day/month/year pattern with a 12-hour time and an
            ' AM/PM marker.
            _genFun.ConvertToDate(hdUpToDate.Value, UpToDate, "dd/MM/yyyy hh:mm:ss tt")
            dt = _billEditBll.GetBillEditLabData(hidipno.Value, UpToDate, "")
            If dt.Rows.Count > 0 Then
                ' DmcSlNo is a page field, so this value lasts only for the rest of this request.
                DmcSlNo = dt.Rows(0)("dmc_slno").ToString
                LabDt = _billEditBll.GetBillEditLabTopData(hidipno.Value, DmcSlNo)
                rptLabBills.DataSource = LabDt
                rptLabBills.DataBind()
                ' The repeater's last control is its footer, and FindControl finds the total
                ' labels inside it. Each Compute result is an Object that is turned into text when
                ' assigned. A column whose values are all null sums to DBNull.
                Dim footer = rptLabBills.Controls(rptLabBills.Controls.Count - 1).Controls(0)
                DirectCast(footer.FindControl("FootGrAmt"), Label).Text = LabDt.Compute("sum(BMN_GROAMT)", "")
                DirectCast(footer.FindControl("FootrDiscount"), Label).Text = LabDt.Compute("sum(BMN_DISAMT)", "")
                DirectCast(footer.FindControl("FootrRefund"), Label).Text = LabDt.Compute("sum(BMN_REFUND)", "")
                DirectCast(footer.FindControl("FootrNetAmnt"), Label).Text = LabDt.Compute("sum(BMN_NETAMT)", "")
                DirectCast(footer.FindControl("FootrCoPay"), Label).Text = LabDt.Compute("sum(RPN_TOTCOPAYMENT)", "")
                DirectCast(footer.FindControl("FootrPatientPay"), Label).Text = LabDt.Compute("sum(RPN_PTPAYABLE)", "")
                DirectCast(footer.FindControl("FootrCredit"), Label).Text = LabDt.Compute("sum(BMN_CREDIT)", "")
                ' The last row of LabDt decides which bill's lines fill the bottom grid. The dt
                ' field is reused here, so the first query's rows are replaced.
                Dim LabDtSlno As String = LabDt.Rows(LabDt.Rows.Count - 1)("BMC_SLNO").ToString
                dt = _billEditBll.GetBillEditLabDetlData(LabDtSlno)
                rptLabBillBottom.DataSource = dt
                rptLabBillBottom.DataBind()
                btnLabSave.Visible = True
                _genFun.RunScript(Me, "$('#labdialog').dialog('open');", False)
            Else
                _genFun.RunScript(Me, "ShowError('Warning','No bills found');", False)
            End If
            _genFun.RunScript(Me, "setPageNation1();", False)
            _genFun.RunScript(Me, "adjheight();", False)
        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub
    ''' <summary>
    ''' Replaces the bottom grid with the lines of the bill whose serial is held in hdBmcSlNo, and
    ''' shows the save button. No totals are recomputed here.
    ''' </summary>
    Protected Sub btLabBillDetl_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btLabBillDetl.Click
        Try
            Dim dtbillDl As New DataTable
            dtbillDl = _billEditBll.GetBillEditLabDetlData(hdBmcSlNo.Value)
            rptLabBillBottom.DataSource = dtbillDl
            rptLabBillBottom.DataBind()
            btnLabSave.Visible = True
            _genFun.RunScript(Me, "setPageNation1();", False)
            _genFun.RunScript(Me, "adjheight();", False)
        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' Handles two commands from the detail grid. "EditItem" copies one line into the footer editor
    ''' and records which line and bill are being edited. "AddRow" rebuilds all lines from the
    ''' grid's hidden fields plus the footer, either replacing the edited line or appending a new
    ''' one. It then recomputes that bill's row in the top grid and the top grid's footer totals.
    ''' The edit marker and selected serials live in hidden fields, so they carry over from one
    ''' postback to the next.
    ''' </summary>
    Protected Sub rptLabBillBottom_ItemCommand(ByVal source As Object, ByVal e As System.Web.UI.WebControls.RepeaterCommandEventArgs) Handles rptLabBillBottom.ItemCommand
        Try
            Dim dtBillDetl As New DataTable
            Dim drFooter As DataRow
            Dim SlNo, IsPresent As Integer
            Dim FootTotamt, FootTotDis, FootTotRefund, FootTotDisAmnt, FootTotPayable As Double
            Dim FootTotCashPay, FootTotCoPay, FootTotCredit, FootCoPaySum As Double
            Dim FootPtPayable, FootNetAmnt As Double
            SlNo = 0 : IsPresent = 0
            FootPtPayable = 0.0 : FootTotamt = 0.0 : FootTotDis = 0.0 : FootTotRefund = 0.0 : FootTotPayable = 0.0
            FootTotCoPay = 0.0 : FootTotCashPay = 0.0 : FootTotCredit = 0.0

            ' Columns are String by default. The three amount columns are switched to Double
            ' before any row exists, so Compute can sum them as numbers. Slno stays a string, and
            ' the Select filter below compares it as text.
            dtBillDetl.Columns.Add("Slno")
            dtBillDetl.Columns.Add("bmc_slno")
            dtBillDetl.Columns.Add("pdc_desc")
            dtBillDetl.Columns.Add("pdn_qty")
            dtBillDetl.Columns.Add("pdn_rate")
            dtBillDetl.Columns.Add("BMN_DISPER")
            dtBillDetl.Columns.Add("bmn_disamt")
            dtBillDetl.Columns.Add("BMN_NETAMT")
            dtBillDetl.Columns.Add("RPN_COPAYMENTPER")
            dtBillDetl.Columns.Add("RPN_COPAYMENT")
            dtBillDetl.Columns.Add("rpc_scheme")
            dtBillDetl.Columns.Add("ou_code")
            dtBillDetl.Columns.Add("cn_code")
            dtBillDetl.Columns("bmn_disamt").DataType = GetType(Double)
            dtBillDetl.Columns("BMN_NETAMT").DataType = GetType(Double)
            dtBillDetl.Columns("RPN_COPAYMENT").DataType = GetType(Double)
            If e.CommandName = "AddRow" Then
                With rptLabBillBottom
                    ' Rendered lines are renumbered 1, 2, 3 … in grid order, so Slno is a
                    ' position, not a stored key.
                    For i As Integer = 0 To rptLabBillBottom.Items.Count - 1
                        drFooter = dtBillDetl.NewRow
                        SlNo = SlNo + 1
                        drFooter("Slno") = SlNo
                        drFooter("bmc_slno") = DirectCast(.Items(i).FindControl("hidBmcSlNo"), HtmlInputHidden).Value
                        drFooter("pdc_desc") = DirectCast(.Items(i).FindControl("hidPdcDesc"), HtmlInputHidden).Value
                        drFooter("pdn_qty") = DirectCast(.Items(i).FindControl("hidPdnQty"), HtmlInputHidden).Value
                        drFooter("pdn_rate") = DirectCast(.Items(i).FindControl("hidPdnRate"), HtmlInputHidden).Value
                        drFooter("BMN_DISPER") = DirectCast(.Items(i).FindControl("hidBmnDisper"), HtmlInputHidden).Value
                        ' Val turns a blank or non-numeric discount into 0. BMN_NETAMT and
                        ' RPN_COPAYMENT are converted by their Double column type instead, and a
                        ' bad value there throws.
                        drFooter("bmn_disamt") = Convert.ToDouble(Val(DirectCast(.Items(i).FindControl("hidDisAmnt"), HtmlInputHidden).Value.Trim()))
                        drFooter("BMN_NETAMT") = DirectCast(.Items(i).FindControl("hidNetAmnt"), HtmlInputHidden).Value
                        drFooter("RPN_COPAYMENTPER") = DirectCast(.Items(i).FindControl("hidCoPaymentPer"), HtmlInputHidden).Value
                        drFooter("RPN_COPAYMENT") = DirectCast(.Items(i).FindControl("hidCoPayment"), HtmlInputHidden).Value
                        drFooter("rpc_scheme") = DirectCast(.Items(i).FindControl("hidScheme"), HtmlInputHidden).Value
                        If (HidRptLabBottomEdit.Value <> "E" OrElse SlNo <> CDbl(hdSelectedSlNo.Value)) Then
                            If (DirectCast(.Items(i).FindControl("hidScheme"), HtmlInputHidden).Value = "Y") Then
                                FootPtPayable = FootPtPayable + Convert.ToDouble(DirectCast(.Items(i).FindControl("hidCoPayment"), HtmlInputHidden).Value)
                            ElseIf (DirectCast(.Items(i).FindControl("hidScheme"), HtmlInputHidden).Value = "N") Then
                                FootPtPayable = FootPtPayable + Convert.ToDouble(DirectCast(.Items(i).FindControl("hidNetAmnt"), HtmlInputHidden).Value)
                            End If
                        End If
                        dtBillDetl.Rows.Add(drFooter)
                    Next
                    'Footeritemtemplate work
                    Dim c = .Controls(.Controls.Count - 1).Controls.Item(0)
                    drFooter = dtBillDetl.NewRow
                    SlNo = SlNo + 1
                    ' The footer replaces an existing line only when the marker is "E" and its
                    ' saved serial matches a rebuilt line. Otherwise it becomes a new line
                    ' numbered one past the last, e.g. 4 after three lines.
                    If Not (dtBillDetl.Select("Slno='" & DirectCast(c.FindControl("hidFootSlNo"), HtmlInputHidden).Value & "'").Count() = 0) And HidRptLabBottomEdit.Value = "E" Then
                        drFooter = dtBillDetl.Select("Slno='" & DirectCast(c.FindControl("hidFootSlNo"), HtmlInputHidden).Value & "'").FirstOrDefault
                        IsPresent = 1
                    Else
                        drFooter("Slno") = SlNo
                    End If
                    drFooter("bmc_slno") = DirectCast(c.FindControl("hidFootBmcSlno"), HtmlInputHidden).Value
                    drFooter("pdc_desc") = DirectCast(c.FindControl("lblFooterDesc"), Label).Text
                    drFooter("pdn_qty") = DirectCast(c.FindControl("txtFooterQty"), TextBox).Text
                    drFooter("pdn_rate") = DirectCast(c.FindControl("txtFooterRate"), TextBox).Text
                    drFooter("BMN_DISPER") = DirectCast(c.FindControl("txtFooterDis"), TextBox).Text
                    drFooter("bmn_disamt") = Convert.ToDouble(Val(DirectCast(c.FindControl("txtFooterDisAmnt"), TextBox).Text.Trim()))
                    drFooter("BMN_NETAMT") = DirectCast(c.FindControl("txtFooterAmount"), TextBox).Text
                    drFooter("RPN_COPAYMENTPER") = DirectCast(c.FindControl("txtFooterCoPercent"), TextBox).Text
                    drFooter("RPN_COPAYMENT") = DirectCast(c.FindControl("txtFooterCoPaymnt"), TextBox).Text
                    drFooter("rpc_scheme") = DirectCast(c.FindControl("HidFooterScheme"), HtmlInputHidden).Value
                    ' A replaced row is already in the table, so only a new row is added.
                    If IsPresent <> 1 Then
                        dtBillDetl.Rows.Add(drFooter)
                    End If
                    dtBillDetl.AcceptChanges()
                    If (DirectCast(c.FindControl("HidFooterScheme"), HtmlInputHidden).Value = "Y") Then
                        FootPtPayable = FootPtPayable + Convert.ToDouble(DirectCast(c.FindControl("txtFooterCoPaymnt"), TextBox).Text)
                    ElseIf (DirectCast(c.FindControl("HidFooterScheme"), HtmlInputHidden).Value = "N") Then
                        FootPtPayable = FootPtPayable + Convert.ToDouble(DirectCast(c.FindControl("txtFooterAmount"), TextBox).Text)
                    End If
                    ' These sums cover every line, including the footer line. The patient-payable
                    ' figure was built separately, by scheme.
                    FootTotDisAmnt = 0.0 : FootNetAmnt = 0.0 : FootCoPaySum = 0.0
                    FootTotDisAmnt = dtBillDetl.Compute("sum(bmn_disamt)", "")
                    FootNetAmnt = dtBillDetl.Compute("sum(BMN_NETAMT)", "")
                    FootCoPaySum = dtBillDetl.Compute("sum(RPN_COPAYMENT)", "")
                    ' Only the top row whose bill serial matches the one saved by EditItem gets
                    ' the new figures. Credit is net minus patient payable, e.g. 250 − 130 = 120.
                    ' That row's labels are updated before they are read in the same pass, so the
                    ' grand totals include the new values.
                    With rptLabBills
                        For i As Integer = 0 To rptLabBills.Items.Count - 1
                            If DirectCast(.Items(i).FindControl("hdLabBmcSlno"), HtmlInputHidden).Value = hdSelectdBmcSlno.Value Then
                                DirectCast(.Items(i).FindControl("lbDisAmnt"), Label).Text = FootTotDisAmnt
                                DirectCast(.Items(i).FindControl("lbNetAmnt"), Label).Text = FootNetAmnt
                                DirectCast(.Items(i).FindControl("lbTotCopayment"), Label).Text = FootCoPaySum
                                DirectCast(.Items(i).FindControl("lbPtPayable"), Label).Text = FootPtPayable
                                Dim Credit = FootNetAmnt - FootPtPayable
                                DirectCast(.Items(i).FindControl("lbCredit"), Label).Text = Credit
                            End If
                            ' The grand totals are read back from label text, so every top-row
                            ' label must hold a number or the conversion throws.
                            FootTotamt = FootTotamt + Convert.ToDouble(DirectCast(.Items(i).FindControl("lbGroAmnt"), Label).Text)
                            FootTotDis = FootTotDis + Convert.ToDouble(DirectCast(.Items(i).FindControl("lbDisAmnt"), Label).Text)
                            FootTotRefund = FootTotRefund + Convert.ToDouble(DirectCast(.Items(i).FindControl("lbRefund"), Label).Text)
                            FootTotPayable = FootTotPayable + Convert.ToDouble(DirectCast(.Items(i).FindControl("lbNetAmnt"), Label).Text)
                            FootTotCoPay = FootTotCoPay + Convert.ToDouble(DirectCast(.Items(i).FindControl("lbTotCopayment"), Label).Text)
                            FootTotCashPay = FootTotCashPay + Convert.ToDouble(DirectCast(.Items(i).FindControl("lbPtPayable"), Label).Text)
                            FootTotCredit = FootTotCredit + Convert.ToDouble(DirectCast(.Items(i).FindControl("lbCredit"), Label).Text)

                        Next
                    End With
                    'rptLabBills
                    Dim cFootrTot = rptLabBills.Controls(rptLabBills.Controls.Count - 1).Controls(0)
                    DirectCast(cFootrTot.FindControl("FootGrAmt"), Label).Text = FootTotamt
                    DirectCast(cFootrTot.FindControl("FootrDiscount"), Label).Text = FootTotDis
                    DirectCast(cFootrTot.FindControl("FootrRefund"), Label).Text = FootTotRefund
                    DirectCast(cFootrTot.FindControl("FootrNetAmnt"), Label).Text = FootTotPayable
                    DirectCast(cFootrTot.FindControl("FootrCoPay"), Label).Text = FootTotCoPay
                    DirectCast(cFootrTot.FindControl("FootrPatientPay"), Label).Text = FootTotCashPay
                    DirectCast(cFootrTot.FindControl("FootrCredit"), Label).Text = FootTotCredit
                    ' Rebinding shows the rebuilt lines. The marker is then cleared, so the next
                    ' AddRow appends unless EditItem runs first.
                    rptLabBillBottom.DataSource = dtBillDetl
                    rptLabBillBottom.DataBind()
                    'End Footer itemtemplate work
                    HidRptLabBottomEdit.Value = " "
                End With
            End If
            ' Finds the line whose HidSlNo equals the command argument and loads it into the
            ' footer controls, which the next AddRow reads back.
            If e.CommandName = "EditItem" Then
                HidRptLabBottomEdit.Value = "E"
                With rptLabBillBottom
                    For i As Integer = 0 To rptLabBillBottom.Items.Count - 1

                        If e.CommandArgument = DirectCast(rptLabBillBottom.Items(i).FindControl("HidSlNo"), HtmlInputHidden).Value Then
                            'Footeritemtemplate work
                            Dim c = rptLabBillBottom.Controls(rptLabBillBottom.Controls.Count - 1).Controls.Item(0)
                            DirectCast(c.FindControl("hidFootSlNo"), HtmlInputHidden).Value = DirectCast(rptLabBillBottom.Items(i).FindControl("HidSlNo"), HtmlInputHidden).Value
                            DirectCast(c.FindControl("hidFootBmcSlno"), HtmlInputHidden).Value = DirectCast(rptLabBillBottom.Items(i).FindControl("hidBmcSlNo"), HtmlInputHidden).Value
                            DirectCast(c.FindControl("lblFooterDesc"), Label).Text = DirectCast(rptLabBillBottom.Items(i).FindControl("hidPdcDesc"), HtmlInputHidden).Value
                            DirectCast(c.FindControl("txtFooterQty"), TextBox).Text = DirectCast(rptLabBillBottom.Items(i).FindControl("hidPdnQty"), HtmlInputHidden).Value
                            DirectCast(c.FindControl("txtFooterRate"), TextBox).Text = DirectCast(rptLabBillBottom.Items(i).FindControl("hidPdnRate"), HtmlInputHidden).Value
                            DirectCast(c.FindControl("txtFooterDis"), TextBox).Text = DirectCast(rptLabBillBottom.Items(i).FindControl("hidBmnDisper"), HtmlInputHidden).Value
                            DirectCast(c.FindControl("txtFooterDisAmnt"), TextBox).Text = DirectCast(rptLabBillBottom.Items(i).FindControl("hidDisAmnt"), HtmlInputHidden).Value
                            DirectCast(c.FindControl("txtFooterAmount"), TextBox).Text = DirectCast(rptLabBillBottom.Items(i).FindControl("hidNetAmnt"), HtmlInputHidden).Value

                            ' The copay-percent box can be edited only when the line already has a
                            ' copay percent above zero.
                            If Convert.ToDouble(DirectCast(rptLabBillBottom.Items(i).FindControl("hidCoPaymentPer"), HtmlInputHidden).Value) > 0.0 Then
                                DirectCast(c.FindControl("txtFooterCoPercent"), TextBox).Enabled = True
                            Else
                                DirectCast(c.FindControl("txtFooterCoPercent"), TextBox).Enabled = False
                            End If
                            DirectCast(c.FindControl("txtFooterCoPercent"), TextBox).Text = DirectCast(rptLabBillBottom.Items(i).FindControl("hidCoPaymentPer"), HtmlInputHidden).Value
                            DirectCast(c.FindControl("txtFooterCoPaymnt"), TextBox).Text = DirectCast(rptLabBillBottom.Items(i).FindControl("hidCoPayment"), HtmlInputHidden).Value
                            ' Any scheme other than "N" shows as checked and is stored as "Y".
                            If DirectCast(rptLabBillBottom.Items(i).FindControl("hidScheme"), HtmlInputHidden).Value = "N" Then
                                DirectCast(c.FindControl("cbFooterScheme"), CheckBox).Checked = False
                                DirectCast(c.FindControl("HidFooterScheme"), HtmlInputHidden).Value = "N"
                            Else
                                DirectCast(c.FindControl("cbFooterScheme"), CheckBox).Checked = True
                                DirectCast(c.FindControl("HidFooterScheme"), HtmlInputHidden).Value = "Y"
                            End If

                            ' These two hidden fields tell the next AddRow which top bill to
                            ' update and which line to leave out of the payable sum.
                            hdSelectdBmcSlno.Value = DirectCast(rptLabBillBottom.Items(i).FindControl("hidBmcSlNo"), HtmlInputHidden).Value
                            hdSelectedSlNo.Value = DirectCast(rptLabBillBottom.Items(i).FindControl("HidSlNo"), HtmlInputHidden).Value
                        End If
                    Next
                End With
            End If
            _genFun.RunScript(Me, "setPageNation1();", False)
            _genFun.RunScript(Me, "adjheight();", False)
        Catch ex As Exception
            ' A value that fails to convert ends the command here. The error is logged and the
            ' user gets a warning.
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
            _genFun.RunScript(Me, "ShowError('Warning','The procedure line could not be changed.');", False)
        End Try
    End Sub
    ''' <summary>
    ''' Recomputes the footer line from quantity, rate and discount percent. Example: qty 2, rate
    ''' 150, discount 10% gives gross 300, discount 30 and net 270.
    ''' </summary>
    Protected Sub btLabBottomRate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btLabBottomRate.Click
        Try
            Dim CoPayValue, FNetAmount, Fqty, frate, FDisPer, FCoper, FDisAmnt As Double
            Dim CoPayScheme As String : CoPayScheme = ""
            FNetAmount = 0.0 : Fqty = 0.0 : frate = 0.0 : FDisPer = 0.0 : FCoper = 0.0 : FDisAmnt = 0.0 : CoPayValue = 0.0
            With rptLabBillBottom.Controls(rptLabBillBottom.Controls.Count - 1).Controls.Item(0)
                ' Each text box is converted to Double on assignment, so a blank or non-numeric
                ' entry throws and the warning is shown.
                Fqty = DirectCast(.FindControl("txtFooterQty"), TextBox).Text
                frate = DirectCast(.FindControl("txtFooterRate"), TextBox).Text
                FDisPer = DirectCast(.FindControl("txtFooterDis"), TextBox).Text
                ' The discount amount read here is overwritten below, so the percentage alone sets
                ' it.
                FDisAmnt = DirectCast(.FindControl("txtFooterDisAmnt"), TextBox).Text
                FCoper = DirectCast(.FindControl("txtFooterCoPercent"), TextBox).Text

                FDisAmnt = frate * Fqty * FDisPer / 100
                FNetAmount = frate * Fqty - FDisAmnt
                Dim groamt As Double = frate * Fqty
                ' Copay is computed only when the percent is above zero, using the patient's copay
                ' basis. "N" applies it to the net amount and "G" to the gross. At 20% that gives
                ' 54 or 60, and any other basis writes 0. At zero percent the copay box keeps its
                ' old value.
                If FCoper > 0.0 Then
                    CoPayScheme = _billEditBll.GetBillEditInsuraceCopay(txtPatientID.Value)
                    If CoPayScheme = "N" Then
                        CoPayValue = FNetAmount * FCoper / 100
                    ElseIf CoPayScheme = "G" Then
                        CoPayValue = groamt * FCoper / 100
                    End If
                    DirectCast(.FindControl("txtFooterCoPaymnt"), TextBox).Text = CoPayValue
                End If
                DirectCast(.FindControl("txtFooterDisAmnt"), TextBox).Text = FDisAmnt
                DirectCast(.FindControl("txtFooterAmount"), TextBox).Text = FNetAmount
            End With
            _genFun.RunScript(Me, "adjheight();", False)
        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
            _genFun.RunScript(Me, "ShowError('Warning','The procedure line could not be changed.');", False)
        End Try
    End Sub
End Class
