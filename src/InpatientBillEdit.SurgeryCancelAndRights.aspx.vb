Imports Microsoft.VisualBasic
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports Cylaza.Mediware.CAS.Domain
Imports Cylaza.Mediware.CAS.Core

Partial Public Class IP_InpatientBillEdit
    Inherits System.Web.UI.Page


#Region "Main surgery bill"
	''' <summary>
	''' Builds one display row per main surgery returned for the IP number, hospital and calculation
	''' date (txtcaldate parsed as dd/MM/yyyy), optionally limited to dmcSlno. Each row's Amount is
	''' the main AMOUNT plus every other-surgery and procedure AMOUNT for the same sr_slno; tax is
	''' summed the same way from Tottax/TOTTAX. For example, a main charge of 1000, another surgery
	''' of 200 and a procedure of 300 give an Amount of 1500. The repeater is then bound, and the
	''' page totals are read back from its items.
	''' </summary>
	Private Sub GetSurgeryDetails(ByVal ipno As String, Optional ByVal dmcSlno As String = "")
        Try
            Dim dtptsur As New DataTable
            ' The surgery total is reset first, so it stays 0.00 when no surgeries are found or
            ' when reading fails before the totals are written.
            hfsurgerybill.Value = "0.00"
            Dim orderamt As Decimal = 0
            Dim coamt As Decimal = 0
            rptSurgery.Visible = True
            Dim calDate As Date
            _genFun.ConvertToDate(txtcaldate.Value, calDate, "dd/MM/yyyy")
            Dim dtsurgerySource As New DataTable
            dtsurgerySource.Columns.Add("Slno")
            dtsurgerySource.Columns.Add("SRC_DESC")
            dtsurgerySource.Columns.Add("SR_SLNO")
            dtsurgerySource.Columns.Add("Amount")
            dtsurgerySource.Columns.Add("TaxAmount")
            dtsurgerySource.Columns.Add("SRN_THEARDIS")
            dtsurgerySource.Columns.Add("SRN_OPERDIS")
            dtsurgerySource.Columns.Add("SRN_OPERCOPAYAMT")
            dtsurgerySource.Columns.Add("SRN_THERCOPAYAMT")
			dtptsur = objdisbil.GetMainSurgeryDetails(ipno, Session("HoCode").ToString(), calDate, dmcSlno)
			If dtptsur.Rows.Count > 0 Then
				Dim drnew As DataRow
				For i As Integer = 0 To dtptsur.Rows.Count - 1
					drnew = dtsurgerySource.NewRow
					' Slno is a 1-based running number for display, independent of the database
					' serial.
					drnew("Slno") = i + 1
					drnew("SRC_DESC") = dtptsur.Rows(i)("SRC_DESC").ToString
					drnew("SR_SLNO") = dtptsur.Rows(i)("sr_slno").ToString
                    drnew("SRN_THEARDIS") = dtptsur.Rows(i)("SRN_THEARDIS").ToString
                    drnew("SRN_OPERDIS") = dtptsur.Rows(i)("SRN_OPERDIS").ToString
                    drnew("SRN_OPERCOPAYAMT") = dtptsur.Rows(i)("SRN_OPERCOPAYAMT").ToString
                    drnew("SRN_THERCOPAYAMT") = dtptsur.Rows(i)("SRN_THERCOPAYAMT").ToString

                    Dim ordamt As Decimal = 0.0
                    Dim ordtaxamount As Decimal = 0.0
                    ' Both helpers add to ordamt and ordtaxamount by reference before the main
                    ' amount is added. Each helper logs and rethrows, so a failure in either skips
                    ' the rest of this method, leaves the repeater unbound and shows the warning
                    ' in the catch below.
                    GetOtherSurgeryDetails(ipno, dtptsur.Rows(i)("sr_slno").ToString(), ordamt, ordtaxamount)
                    GetSurgeryProcedureDetails(ipno, dtptsur.Rows(i)("sr_slno").ToString(), ordamt, ordtaxamount)

                    ' A null AMOUNT or Tottax becomes an empty string, and Convert.ToDecimal then
                    ' throws; the catch handles it.
                    ordamt = ordamt + Convert.ToDecimal(dtptsur.Rows(i)("AMOUNT").ToString)
                    ordtaxamount = ordtaxamount + Convert.ToDecimal(dtptsur.Rows(i)("Tottax").ToString)
                    ' A sum of zero or below is shown as 0, so a net of -50 displays 0, while the
                    ' tax is still formatted as computed.
                    If ordamt > 0 Then
                        ' FormatNumber rounds to decimalcount places, and TriState.False turns off
                        ' digit grouping, so 1500 with two decimals becomes "1500.00".
                        drnew("Amount") = FormatNumber(ordamt, decimalcount, TriState.UseDefault, TriState.UseDefault, TriState.False)
                    Else
						drnew("Amount") = FormatNumber(0, decimalcount, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                    End If
                    drnew("TaxAmount") = FormatNumber(ordtaxamount, decimalcount, TriState.UseDefault, TriState.UseDefault, TriState.False)
                    dtsurgerySource.Rows.Add(drnew)

                Next
                rptSurgery.DataSource = dtsurgerySource
                rptSurgery.DataBind()
                Dim orderamtwot As Decimal = 0
                Dim ordtaxamountt As Decimal = 0

                ' The totals are taken from the hidden fields rendered in each repeater item, not
                ' from dtsurgerySource. They therefore depend on the template binding
                ' hdfsurgerybillamt, the two copayment fields and hidSurTax.
                If rptSurgery.Items.Count > 0 Then
                    For j As Integer = 0 To rptSurgery.Items.Count - 1
                        orderamtwot = orderamtwot + Convert.ToDecimal(CType(rptSurgery.Items(j).FindControl("hdfsurgerybillamt"), HtmlInputHidden).Value)
                        ' Each item's copayment is the sum of its two copayment hidden fields.
                        coamt = coamt + Convert.ToDecimal(CType(rptSurgery.Items(j).FindControl("hdfCoapymentamt1"), HtmlInputHidden).Value) + Convert.ToDecimal(CType(rptSurgery.Items(j).FindControl("hdfCoapymentamt2"), HtmlInputHidden).Value)
                        ordtaxamountt = ordtaxamountt + Convert.ToDecimal(CType(rptSurgery.Items(j).FindControl("hidSurTax"), HtmlInputHidden).Value)
                    Next
                End If
                hfsurgerybill.Value = orderamtwot
                ' orderamt is still 0 here, so the gross equals the total minus the copayments:
                ' 1500 with copayments of 120 and 80 gives 1300.
                hfGrossSurgeryamt.Value = orderamtwot - (orderamt + coamt)
                ' The last control in the repeater is its footer item, and Controls(0) is searched
                ' for the footer labels. If the footer template lacks lblnetItem or lblTotTax, the
                ' result is Nothing and the catch shows the warning.
                Dim lblnet As Label = rptSurgery.Controls(rptSurgery.Controls.Count - 1).Controls(0).FindControl("lblnetItem")
                lblnet.Text = FormatNumber(orderamtwot, decimalcount, TriState.UseDefault, TriState.UseDefault, TriState.False)
                Dim lblTax As Label = rptSurgery.Controls(rptSurgery.Controls.Count - 1).Controls(0).FindControl("lblTotTax")
                lblTax.Text = FormatNumber(ordtaxamountt, decimalcount, TriState.UseDefault, TriState.UseDefault, TriState.False)
            Else
                ' With no surgeries the repeater is emptied; hfsurgerybill stays at 0.00 and
                ' hfGrossSurgeryamt is left unchanged.
                rptSurgery.DataSource = Nothing
                rptSurgery.DataBind()
            End If
        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            _genFun.RunScript(Me, "ShowError('Warning','The surgery charges could not be read.');", False)
        End Try
    End Sub

    ''' <summary>
    ''' Adds AMOUNT and TOTTAX from every other-surgery row for srslno onto the caller's running
    ''' totals. It does nothing when no patient ID is entered.
    ''' </summary>
    Private Sub GetOtherSurgeryDetails(ByVal ipno As String, ByVal srslno As String, ByRef totAmt As Decimal, ByRef taxAmt As Decimal)
        Try
            Dim dtsurgery As New DataTable
            If txtPatientID.Value <> "" Then
                dtsurgery = objdisbil.GetOtherSurgery(ipno, Session("HoCode").ToString, srslno)

                If dtsurgery.Rows.Count > 0 Then
                    For ss As Integer = 0 To dtsurgery.Rows.Count - 1
                        totAmt = totAmt + Convert.ToDecimal(dtsurgery.Rows(ss)("AMOUNT").ToString)
                        taxAmt = taxAmt + Convert.ToDecimal(dtsurgery.Rows(ss)("TOTTAX").ToString)
                    Next
                End If
            End If
        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            ' The exception is rethrown after logging so that GetSurgeryDetails aborts and shows
            ' its own warning.
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Adds each procedure's AMOUNT and TOTTAX for srslno onto the caller's totals, with the same
    ''' patient-ID guard and rethrow as GetOtherSurgeryDetails.
    ''' </summary>
    Private Sub GetSurgeryProcedureDetails(ByVal ipno As String, ByVal srslno As String, ByRef totAmt As Decimal, ByRef taxAmt As Decimal)
        Try
            Dim dtsurgery As New DataTable
            If txtPatientID.Value <> "" Then
                dtsurgery = objdisbil.GetSurgeryProcedureDetails(ipno, Session("HoCode").ToString, srslno)
                If dtsurgery.Rows.Count > 0 Then
                    For ss As Integer = 0 To dtsurgery.Rows.Count - 1
                        totAmt = totAmt + Convert.ToDecimal(dtsurgery.Rows(ss)("AMOUNT").ToString)
                        taxAmt = taxAmt + Convert.ToDecimal(dtsurgery.Rows(ss)("TOTTAX").ToString)
                    Next
                End If
            End If

        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            Throw
        End Try
    End Sub

#End Region

#Region "Bill Delete"
    ''' <summary>
    ''' Rights are refreshed by EditDelRights before CheckOnDeleteOrEdit("delete") decides whether
    ''' deletion may go ahead. The cancel runs only when a bill serial is held in hddmcslnoforprint.
    ''' Only a result of "1" counts as success; any other result, including the empty one when no
    ''' serial is present, shows nothing.
    ''' </summary>
    Protected Sub btDeleteBill_ServerClick(sender As Object, e As EventArgs) Handles btDeleteBill.ServerClick
        Try
            EditDelRights()
            If CheckOnDeleteOrEdit("delete") = False Then
                Exit Sub
            End If

            Dim objDischargebill As New IpDischargeBillBLL

            Dim dtdmcslno As String = hddmcslnoforprint.Value
            Dim resdmcslno As String = ""
            If hddmcslnoforprint.Value <> "" Then
                ' The cancel call receives the reason from hfreason, the user, the patient and IP
                ' numbers, the bill number, the trimmed net amount, the customer code and the
                ' selected bill type.
                resdmcslno = objDischargebill.Bl_BillCancel(dtdmcslno, Session("UserCode").ToString, hfreason.Value, txtPatientID.Value, hidipno.Value, txtbillno.Value, txtnetamount.Value.Trim, hidcucode.Value.Trim, cmbtype.SelectedValue.Trim, "")
            End If

            If resdmcslno = "1" Then
                _genFun.RunScript(Me, "ShowError('Warning','Bill cancelled  successfully.');", False)
                ' The Cancelled caption is made visible on the page so the loaded bill is marked
                ' without reloading it.
                lblcancel.InnerText = "Cancelled"
                lblcancel.Style.Add("display", "block")
                txtPatientID.Focus()
            End If

        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")

        End Try
    End Sub

#End Region

#Region "Rights"
    ''' <summary>
    ''' Loads the user's menu rights for the IP module and turns them into Y/N hidden flags for
    ''' client-side checks. Every flag is first reset to N, so a right granted on an earlier
    ''' postback does not linger; a flag becomes Y only when a row with the matching CMENU_UNIQUEID
    ''' is present. hideditrights, hidrateeditrights and hfeditapprovalcode are reset here but not
    ''' set to Y by this method.
    ''' </summary>
    Private Sub EditDelRights()
        Try
            Dim menudal As New MenuBLL
            Dim dtRights As New DataTable

            dtRights = menudal.GetUserMenuData(Session("HoCode"), Session("UserCode"), Session("UserName"), "IP", "S", "")
            hideditrights.Value = "N" : hiddelright.Value = "N" : hidrateeditrights.Value = "N" : hfeditapprovalcode.Value = "N"
            hidChangeIns.Value = "N" : hidChangeSch.Value = "N" : hidChangeRmcat.Value = "N" : hidCoveredAll.Value = "N"
            chkAllAdvance.Visible = False
            ' The select-all-advance label is hidden on the client; removing the style attribute
            ' later shows it again.
            _genFun.RunScript(Me, "$('#lblForAllAdvance').attr('style','display:none');", True)
            If dtRights.Rows.Count > 0 Then
                For i As Integer = 0 To dtRights.Rows.Count - 1
                    If dtRights.Rows(i)("CMENU_UNIQUEID").ToString = "ALLOW_DISCHARGEBILL_DELETE" Then hiddelright.Value = "Y"
                    If dtRights.Rows(i)("CMENU_UNIQUEID").ToString = "ALLOW_CHANGE_INSURANCE" Then hidChangeIns.Value = "Y"
                    If dtRights.Rows(i)("CMENU_UNIQUEID").ToString = "ALLOW_CHANGE_SCHEME" Then hidChangeSch.Value = "Y"
                    If dtRights.Rows(i)("CMENU_UNIQUEID").ToString = "ALLOW_CHANGE_ROOMCATEGORY" Then hidChangeRmcat.Value = "Y"
                    If dtRights.Rows(i)("CMENU_UNIQUEID").ToString = "ALLOW_COVERED_ALLPROC" Then hidCoveredAll.Value = "Y"
                    ' The select-all-advance option appears only when hidAlladvance is already Y
                    ' and the user also holds ALLOW_SELECT_ALL_ADVANCE.
                    If hidAlladvance.Value = "Y" Then
                        If dtRights.Rows(i)("CMENU_UNIQUEID").ToString = "ALLOW_SELECT_ALL_ADVANCE" Then
                            chkAllAdvance.Visible = True
                            _genFun.RunScript(Me, "$('#lblForAllAdvance').removeAttr('style');", True)
                        End If
                    End If
                Next
            End If
            'button disable
            If hddmcslnoforprint.Value <> "" And hddmcslnoforprint.Value <> Nothing Then
                ' When a bill is loaded and the delete right is missing, the delete button's
                ' inputs are disabled on the client.
                If hiddelright.Value = "N" Then
                    _genFun.RunScript(Me, " $('#btndelete :input[type=button]').prop('disabled', true);", True)
                End If
            End If

        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

#End Region

#Region "Account Posting"
    ''' <summary>
    ''' Returns False, shows a warning and focuses the patient ID when the discharge date in
    ''' txtdisdate is on or before a posting date recorded under flag LBP or IPP; otherwise it
    ''' returns True. Because the test is &lt;=, a discharge on the very day of the posting is also
    ''' blocked. When no posting rows exist, it returns True without any check.
    ''' </summary>
    Private Function GetFAPostvalidation() As Boolean
        Dim buss As New BillingBLL
        Dim dt As New DataTable

        dt = buss.GetAccountPostDetails(Session("HoCode").ToString)

        Dim lbpflg As String = ""
        Dim lbtDate As String = ""
        Dim opp As String = ""
        Dim oppdate As String = ""
        Dim ipp As String = ""
        Dim ipdate As String = ""
        Dim ipPostDate As New DateTime

        If dt.Rows.Count > 0 Then
            For i As Integer = 0 To dt.Rows.Count - 1

                ' If several rows carry the same flag, the date from the last such row wins.
                If dt.Rows(i)("POC_FLAG").ToString = "LBP" Then

                    lbpflg = dt.Rows(i)("POC_FLAG").ToString
                    lbtDate = dt.Rows(i)("POD_DATE").ToString

                End If

                If dt.Rows(i)("POC_FLAG").ToString = "OPP" Then
                    opp = dt.Rows(i)("POC_FLAG").ToString()
                    oppdate = dt.Rows(i)("POD_DATE").ToString()
                End If
                If dt.Rows(i)("POC_FLAG").ToString = "IPP" Then
                    ipp = dt.Rows(i)("POC_FLAG").ToString()
                    ipdate = dt.Rows(i)("POD_DATE").ToString()
                End If

            Next
            Dim lbtEnddate As New DateTime
            Dim dischardate As New DateTime


            ' This first LBP check applies only to bill types C, R and M; the later LBP check
            ' repeats it for every type.
            If cmbtype.SelectedValue = "C" Or cmbtype.SelectedValue = "R" Or cmbtype.SelectedValue = "M" Then

                _genFun.ConvertToDate(txtdisdate.Value, dischardate, "dd/MM/yyyy")
                _genFun.ConvertToDate(lbtDate, lbtEnddate, "dd/MM/yyyy")


                If lbpflg = "LBP" And dischardate <= lbtEnddate Then
                    _genFun.RunScript(Me, "ShowError('Warning','Cannot edit. FA posting already done.');", False)
                    txtPatientID.Focus()
                    Return False

                End If
            End If
            ' The discharge date is parsed again before the IPP comparison, which applies to all
            ' bill types.
            Dim ppenddate As String = txtdisdate.Value

            _genFun.ConvertToDate(ppenddate, dischardate, "dd/MM/yyyy")
            _genFun.ConvertToDate(ipdate, ipPostDate, "dd/MM/yyyy")


            If ipp = "IPP" And dischardate <= ipPostDate Then
                _genFun.RunScript(Me, "ShowError('Warning','Cannot edit. FA posting already done.');", False)
                txtPatientID.Focus()
                Return False

            End If
            _genFun.ConvertToDate(txtdisdate.Value, dischardate, "dd/MM/yyyy")
            _genFun.ConvertToDate(lbtDate, lbtEnddate, "dd/MM/yyyy")

            If lbpflg = "LBP" And dischardate <= lbtEnddate Then
                _genFun.RunScript(Me, "ShowError('Warning','Cannot edit. FA posting already done.');", False)
                txtPatientID.Focus()
                Return False
            End If
        End If
        Return True
    End Function

#End Region

#Region "Authority Load"
#Region "Authority code"

    ''' <summary>
    ''' Binds the discount authorities available to the user. The "--Select--" entry with value "0"
    ''' is inserted after DataBind so the bind does not remove it.
    ''' </summary>
    Private Sub LoadAuthority(ByVal usercode As String)
        Try
            Dim advanceBll As New OPAdvanceBLL
            Dim dtAuthCode As DataTable = advanceBll.GetDiscountAuthority(usercode)
            DdlAuthority.DataSource = dtAuthCode
            DdlAuthority.DataTextField = "DAC_DESC"
            DdlAuthority.DataValueField = "DA_CODE"
            DdlAuthority.DataBind()
            DdlAuthority.Items.Insert(0, New ListItem("--Select--", "0"))
        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub


#End Region
#End Region


#Region "Patient Clear"
    ''' <summary>
    ''' Empties every result repeater by binding Nothing, then calls clearcontrols with an empty
    ''' mode, so the patient ID and mode flags are cleared too. Finally it sets lblbtsts to "D".
    ''' </summary>
    Protected Sub Btnew_Click(sender As Object, e As EventArgs) Handles Btnew.Click
        Try
            rptPtRoomSearch.DataSource = Nothing
            rptPtRoomSearch.DataBind()
            rptRoomRentDetl.DataSource = Nothing
            rptRoomRentDetl.DataBind()
            rptAdvance.DataSource = Nothing
            rptAdvance.DataBind()
            rptBillRefund.DataSource = Nothing
            rptBillRefund.DataBind()
            rptcrdetails.DataSource = Nothing
            rptcrdetails.DataBind()
            rptLabBillBottom.DataSource = Nothing
            rptLabBillBottom.DataBind()
            rptLabBills.DataSource = Nothing
            rptLabBills.DataBind()
            rptpharm.DataSource = Nothing
            rptpharm.DataBind()
            rptRoomcatgory.DataSource = Nothing
            rptRoomcatgory.DataBind()
            rptSurgery.DataSource = Nothing
            rptSurgery.DataBind()

            clearcontrols("")
            lblbtsts.Text = "D"
        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' Applies the chosen scheme code and shows its name, leaving the label blank for "--No
    ''' Scheme--". GetProcedureScheme is then called with the "IPBILLEDIT" context. A non-empty
    ''' result shows a message and runs PtIdServer on the client; an empty result only updates the
    ''' label.
    ''' </summary>
    Protected Sub BtnTemScheme_Click(sender As Object, e As EventArgs) Handles BtnTemScheme.Click
        Try
            disbillDto.SC_CODE = cmbscheme.Value
            lblscheme.InnerHtml = IIf(cmbscheme.Items(cmbscheme.SelectedIndex).Text <> "--No Scheme--", cmbscheme.Items(cmbscheme.SelectedIndex).Text, "")
            lblSchme.Visible = True
            Dim chkschemeused As String = objdisbil.GetProcedureScheme(hidipno.Value, txtPatientID.Value, Session("HoCode").ToString, disbillDto.SC_CODE, "", "IPBILLEDIT")

            If chkschemeused <> "" Then
                _genFun.RunScript(Me, "ShowError('Info','Scheme changed');", False)
                _genFun.RunScript(Me, "PtIdServer();", False)

            End If
        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

#End Region

End Class
