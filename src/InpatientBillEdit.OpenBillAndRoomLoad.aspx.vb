' Opens a saved inpatient discharge bill for editing and reloads its room-rent panel. The
' search-load handler reads patient, advance, insurance or scheme, bill-header and admission data
' through objdisbil, fills the visible and hidden fields, rebuilds a per-category amount grid,
' totals it and ends with CalculateAmount. Along the way it calls DisableButton when the bill is
' cancelled, already paid, has a credit note or fails CheckOnDeleteOrEdit("edit"). It sets hidmode
' to "E" only after the admission branch finishes, and the room-load handler reads that flag to
' pick between GetRoomRentDetailsOnEdit and GetRoomRentDetails.
Imports System.Data
Imports System.Data.SqlClient
Imports System.IO
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports BaseC
Imports Cylaza.Mediware.CAS.Domain

Partial Public Class IP_InpatientBillEdit
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Runs when a searched bill is chosen. hddmcslnoforprint must already hold the bill serial,
    ''' because the IP number, advances, header rows, receipt amount and credit-note status are all
    ''' looked up from it.
    ''' </summary>
    Protected Sub srchloadbtnserver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles srchloadbtnserver.Click
        Try
            ' The insurance, scheme and change-room panels are hidden first, so panels left open
            ' by an earlier bill do not show for this one.
            _genFun.RunScript(Me, "$('#divinsurance').css('display','none');", False)
            _genFun.RunScript(Me, "$('#divscheme,#divCoveredAll').css('display','none');", False)
            _genFun.RunScript(Me, "$('#divchangeroom').css('display','none');", False)

            hidipno.Value = objdisbil.GetIpNoFromDischargebill(hddmcslnoforprint.Value)
            txtbillno.Value = hidsrchbmno.Value
            If hidsrchcncl.Value = "C" Then
                lblcancel.Style.Add("display", "block")
            Else
                lblcancel.Style.Add("display", "none")
            End If
            btnatc.Disabled = True
            ' Date.Today has no time part, so with the "hh ... tt" format this value always ends
            ' in "12:00:00 AM".
            hdUpToDate.Value = Date.Today.ToString("dd/MM/yyyy hh:mm:ss tt", System.Globalization.CultureInfo.InvariantCulture)
            Dim dtPatDetails As DataTable = objdisbil.GET_PATIENTDATA(txtPatientID.Value)
            If dtPatDetails.Rows.Count > 0 Then
                ' An empty PTC_PATIENT is stored as "M". If no patient row is found, this field
                ' and the MLC and type fields below keep whatever value they already held.
                hidptcpatient.Value = IIf(dtPatDetails.Rows(0).Item("PTC_PATIENT").ToString = "", "M", dtPatDetails.Rows(0).Item("PTC_PATIENT").ToString)
                hidmlc.Value = dtPatDetails.Rows(0).Item("MLC").ToString
                hidvip.Value = dtPatDetails.Rows(0).Item("PTC_PTTYPE").ToString
            End If
            If hidmlc.Value = "Y" Then
                lblmlc.Style.Add("display", "block")
            Else
                lblmlc.Style.Add("display", "none")
            End If
            ' A type other than "VI" or "VV" leaves both badges exactly as they were.
            If hidvip.Value = "VI" Then
                divvip.Style.Add("display", "block")
                divvvip.Style.Add("display", "none")
            ElseIf hidvip.Value = "VV" Then
                divvvip.Style.Add("display", "block")
                divvip.Style.Add("display", "none")
            End If
            ' The advance table goes into a page-level field rather than a local. totAdvance stays
            ' 0 when there are no rows, and it is copied to hidAdvance only inside the admission
            ' branch further down.
            ipadvanceDT = objdisbil.GET_ipadvanceDATA(hidipno.Value, hddmcslnoforprint.Value)
            Dim totAdvance As Decimal = 0.0
            Dim advArr() As String
            If ipadvanceDT.Rows.Count > 0 Then
                rptAdvance.DataSource = ipadvanceDT
                rptAdvance.DataBind()
                ' With no excluded serials, every advance is counted. Otherwise each serial found
                ' in the comma list is left out of the total and its box is unticked.
                ' Matching is exact string equality on the split parts, so a part with a space
                ' does not match.
                For q = 0 To rptAdvance.Items.Count - 1
                    Dim AdvSlNo As String = CType(rptAdvance.Items(q).FindControl("hidArslno"), HtmlInputHidden).Value
                    If hidAdvanceSlno.Value <> "" Then
                        advArr = hidAdvanceSlno.Value.Split(",")
                        If Not advArr.Contains(AdvSlNo) Then
                            totAdvance += Val(CType(rptAdvance.Items(q).FindControl("hidadvamnt"), HtmlInputHidden).Value)
                        Else
                            CType(rptAdvance.Items(q).FindControl("chkAdvance"), HtmlInputCheckBox).Checked = False
                        End If
                    Else
                        totAdvance += Val(CType(rptAdvance.Items(q).FindControl("hidadvamnt"), HtmlInputHidden).Value)
                    End If
                Next
            End If


            Dim dtinsuranceDT As DataTable
            Dim dtschemeDT As DataTable
            Dim chkInsurance As String = ""
            dtinsuranceDT = objdisbil.GetPatientInsurance(hidipno.Value, Session("HoCode").ToString)
            If dtinsuranceDT.Rows.Count > 0 Then
                lblinsurance.InnerHtml = dtinsuranceDT.Rows(0)("inc_desc").ToString
                lblInsurance1.Visible = True
                lblpolicy.InnerHtml = dtinsuranceDT.Rows(0)("POC_NAME").ToString
                lblpolicyNo.InnerHtml = dtinsuranceDT.Rows(0)("INS_POLICYNO").ToString
                ' chkInsurance holds the insurance serial, or "" when it is null. A non-empty
                ' serial later stops the scheme label from showing.
                chkInsurance = IIf(IsDBNull(dtinsuranceDT.Rows(0)("INS_SLNO")), "", dtinsuranceDT.Rows(0)("INS_SLNO"))
                hfcopabased.Value = IIf(IsDBNull(dtinsuranceDT.Rows(0)("IP_COPERBASEDON")), "", dtinsuranceDT.Rows(0)("IP_COPERBASEDON"))
            Else
                lblinsurance.InnerHtml = ""
                lblInsurance1.Visible = False
                lblpolicy.InnerHtml = ""
                lblpolicyNo.InnerHtml = ""
            End If
            dtschemeDT = objdisbil.GetPatientScheme(hidipno.Value, Session("HoCode").ToString)
            ' The scheme is shown only when a scheme row exists and no insurance serial was found.
            ' An insurance row whose INS_SLNO is null still lets the scheme show.
            If dtschemeDT.Rows.Count > 0 And chkInsurance = "" Then
                lblscheme.InnerHtml = dtschemeDT.Rows(0)("scc_desc").ToString
                lblscheme.Visible = True
                lblSchme.Visible = True
                lblpolicyy.Visible = False
                lblpolicyNum.Visible = False
            Else
                lblscheme.InnerHtml = ""
                lblSchme.Visible = False
            End If
            ipadmissDT = objdisbil.GET_IPADMISDATA(hidipno.Value, Session("HoCode").ToString)
            Dim ptdetailsDT As DataTable = objdisbil.GetSearchData(hddmcslnoforprint.Value)
            If ptdetailsDT.Rows.Count > 0 Then
                ' A cancelled header sets lblbtsts to "D" and disables the buttons. Otherwise
                ' lblbtsts is "E". Only the first header row decides this and fills the remarks,
                ' client and doctor fields.
                If ptdetailsDT.Rows(0)("dmc_cancel").ToString = "C" Then
                    lblcancel.InnerText = "Cancelled"
                    lblcancel.Style.Add("display", "block")
                    lblbtsts.Text = "D"
                    DisableButton()
                    _genFun.RunScript(Me, "ShowError('Warning','Cannot Delete.Bill Already Cancelled.');", False)
                Else
                    lblcancel.InnerText = ""
                    lblcancel.Style.Add("display", "none")
                    lblbtsts.Text = "E"
                End If
                txtremarks.Value = ptdetailsDT.Rows(0)("Dmc_Desc").ToString
                cmbclient.Value = ptdetailsDT.Rows(0)("cu_code").ToString
                hiddocode.Value = ptdetailsDT.Rows(0)("Do_Code").ToString
                cmbdoctor.Value = ptdetailsDT.Rows(0)("Doc_Name").ToString
            End If
            ' A receipt amount above zero means payment exists, so editing is disabled. A value
            ' that does not parse as a number throws and is handled by the catch block.
            Dim receiptamt As String = objdisbil.GetReceiptAmount(hddmcslnoforprint.Value, Session("HoCode").ToString)
            If Convert.ToDouble(receiptamt) > 0 Then
                DisableButton()
                _genFun.RunScript(Me, "ShowError('Warning','Cannot Modify.Already payment made');", False)
            End If
            Dim strCncrnote As String = objdisbil.CheckCreditnotetatus(hddmcslnoforprint.Value.Trim)
            If Convert.ToDouble(strCncrnote) > 0 Then
                DisableButton()
                _genFun.RunScript(Me, "ShowError('Warning','Cannot Modify Credit Note Given.');", False)
            End If
            ' Each of these checks can call DisableButton on its own, so a bill that trips several
            ' checks shows several warnings.
            If Not CheckOnDeleteOrEdit("edit") Then
                DisableButton()
            End If
            ' Without an admission row, none of the fields below are filled, CalculateAmount is
            ' not called and hidmode is not set to "E".
            If ipadmissDT.Rows.Count > 0 Then
                BindLabBill(hddmcslnoforprint.Value)
                GetSurgeryDetails(hidipno.Value, hddmcslnoforprint.Value)
                GetRoomRentDetailsOnEdit()
                hidipcinhouse.Value = ipadmissDT.Rows(0).Item("ipcinhouse").ToString
                pbillDT = objdisbil.GET_PBILLDATA(hidipno.Value, hddmcslnoforprint.Value)
                If pbillDT.Rows.Count > 0 Then
                    rptpharm.DataSource = pbillDT
                    rptpharm.DataBind()
                    With rptpharm.Controls(0).Controls(0)
                        ' The repeater's last child is used as the footer. Each footer label gets
                        ' a column total from DataTable.Compute with an empty filter, which covers
                        ' every pharmacy row.
                        CType(rptpharm.Controls(rptpharm.Controls.Count - 1).Controls(0).FindControl("lblCopay"), Label).Text = pbillDT.Compute("sum(Rpn_Totcopayment)", "")
                        CType(rptpharm.Controls(rptpharm.Controls.Count - 1).Controls(0).FindControl("lblTaxcash"), Label).Text = pbillDT.Compute("sum(Noninstax)", "")
                        CType(rptpharm.Controls(rptpharm.Controls.Count - 1).Controls(0).FindControl("lblTaxcredit"), Label).Text = pbillDT.Compute("sum(Instax)", "")
                        CType(rptpharm.Controls(rptpharm.Controls.Count - 1).Controls(0).FindControl("lblAmount"), Label).Text = pbillDT.Compute("sum(BMN_NETAMT)", "")
                        CType(rptpharm.Controls(rptpharm.Controls.Count - 1).Controls(0).FindControl("lblPtpay"), Label).Text = pbillDT.Compute("sum(finalpay)", "")
                        CType(rptpharm.Controls(rptpharm.Controls.Count - 1).Controls(0).FindControl("lblCredit"), Label).Text = pbillDT.Compute("sum(totalcredit)", "")
                        CType(rptpharm.Controls(rptpharm.Controls.Count - 1).Controls(0).FindControl("lblRefund"), Label).Text = pbillDT.Compute("sum(BMN_MRETAMTIP)", "")
                    End With
                End If
                ' The outlet code in session is refreshed from the head-office code each time a
                ' bill is opened.
                Session("OutletCode") = _ipAdmissionBLL.GetOuCode(Session("HoCode"))
                hidadmitypcode.Value = ipadmissDT.Rows(0).Item("IPC_ADMITTYPCODE").ToString
                hidadmitype.Value = ipadmissDT.Rows(0).Item("admittype").ToString
                hidadmitypecode.Value = ipadmissDT.Rows(0).Item("admittypecode").ToString
                hidbdcode.Value = ipadmissDT.Rows(0).Item("BD_CODE").ToString
                hidinsaprvlcode.Value = ipadmissDT.Rows(0).Item("IPC_INSPPROVALCODE").ToString
                hidpkcode.Value = ipadmissDT.Rows(0).Item("PK_CODE").ToString
                hidptcode.Value = ipadmissDT.Rows(0).Item("PT_CODE").ToString
                hidrccode.Value = ipadmissDT.Rows(0).Item("RC_CODE").ToString
                hidrscode.Value = ipadmissDT.Rows(0).Item("RS_CODE").ToString
                hidsacode.Value = ipadmissDT.Rows(0).Item("SA_CODE").ToString
                hiduscode.Value = ipadmissDT.Rows(0).Item("IPC_DISBILLPROCESS_USCODE").ToString
                hidempcode.Value = ipadmissDT.Rows(0).Item("IPC_EMPCODE").ToString
                hiddmcslno.Value = objdisbil.GET_DMCSLNO(Session("HoCode").ToString)
                hidinslno.Value = ipadmissDT.Rows(0).Item("INS_SLNO").ToString
                If ipadmissDT.Rows(0).Item("PATYPE").ToString <> "" Then
                    pattype.Style.Add("display", "block")
                    pattype.InnerHtml = ipadmissDT.Rows(0).Item("PATYPE").ToString
                    pattype.Attributes.Add("title", ipadmissDT.Rows(0).Item("PATYPE").ToString)
                Else
                    pattype.Style.Add("display", "none")
                    pattype.InnerHtml = ""
                    pattype.Attributes.Add("title", "")
                End If
                txtsaln.Value = ipadmissDT.Rows(0).Item("SALUTN").ToString
                ' The patient name is shown in proper case. For example, "JOHN SMITH" becomes
                ' "John Smith".
                txtname.Value = StrConv(ipadmissDT.Rows(0).Item("PTC_PTNAME").ToString, VbStrConv.ProperCase)
                txtage.Value = ipadmissDT.Rows(0).Item("AGE").ToString
                txtapprcode.Value = ipadmissDT.Rows(0).Item("IPC_INSPPROVALCODE").ToString
                ' An empty date leaves the box blank and does not touch hidAdmit, so that hidden
                ' field keeps its earlier value. A non-empty date is parsed with the current
                ' culture.
                If ipadmissDT.Rows(0).Item("IPD_DATE").ToString = "" Then
                    txtadmdate.Value = ""
                Else
                    txtadmdate.Value = Convert.ToDateTime(ipadmissDT.Rows(0).Item("IPD_DATE").ToString).ToString("dd/MM/yyyy")
                    hidAdmit.Value = Convert.ToDateTime(ipadmissDT.Rows(0).Item("IPD_DATE").ToString).ToString("dd/MM/yyyy hh:mm:ss tt")
                End If
                If ipadmissDT.Rows(0).Item("IPD_DISC").ToString = "" Then
                    txtdisdate.Value = ""
                Else
                    txtdisdate.Value = Convert.ToDateTime(ipadmissDT.Rows(0).Item("IPD_DISC").ToString).ToString("dd/MM/yyyy")
                    hidDischarge.Value = Convert.ToDateTime(ipadmissDT.Rows(0).Item("IPD_DISC").ToString).ToString("dd/MM/yyyy hh:mm:ss tt")
                End If
                txtcategory.Value = ipadmissDT.Rows(0).Item("RMCATG").ToString
                txtbed.Value = ipadmissDT.Rows(0).Item("BEDNO").ToString
                ' The second address part is added with a comma only when it is non-empty. For
                ' example, "A" and "" give "A", while "A" and "B" give "A,B".
                txtaddress.Value = ipadmissDT.Rows(0).Item("PTC_LOADD1").ToString + IIf(ipadmissDT.Rows(0).Item("PTC_LOADD2").ToString = "", "", "," + ipadmissDT.Rows(0).Item("PTC_LOADD2").ToString)
                txtaddress2.Value = ipadmissDT.Rows(0).Item("PTC_LOADD3").ToString + IIf(ipadmissDT.Rows(0).Item("PTC_LOADD4").ToString = "", "", "," + ipadmissDT.Rows(0).Item("PTC_LOADD4").ToString)
                txtcardno.Value = ipadmissDT.Rows(0).Item("IP_CARDNO").ToString
                If ipadmissDT.Rows(0).Item("IP_REFDATE").ToString = "" Then
                    txtrefdate.Value = ""
                Else
                    txtrefdate.Value = Convert.ToDateTime(ipadmissDT.Rows(0).Item("IP_REFDATE").ToString).ToString("dd/MM/yyyy")
                End If
                txtclaimno.Value = ipadmissDT.Rows(0).Item("IPC_INSCLAIM").ToString
                ' The grid columns are untyped, so every value is stored as text and converted
                ' back to Decimal when it is summed.
                Dim dtgross As New DataTable
                dtgross.Columns.Add("Slno")
                dtgross.Columns.Add("Category")
                dtgross.Columns.Add("CategoryCode")
                dtgross.Columns.Add("Grossamnt")
                dtgross.Columns.Add("discount")
                dtgross.Columns.Add("retamnt")
                dtgross.Columns.Add("netamnt")
                dtgross.Columns.Add("creamnt")
                dtgross.Columns.Add("ptpay")
                dtgross.Columns.Add("pkgamnt")
                dtgross.Columns.Add("Noninsured")
                dtgross.Columns.Add("CopayAmt")
                dtgross.Columns.Add("ptpayTax")
                dtgross.Columns.Add("creditamtTax")
                Dim drgross As DataRow
                Dim sl As Integer = 1
                Dim nonInsured As Double = 0
                Dim copay As Double = 0
                Dim taxch As Double = 0
                Dim taxcr As Double = 0
                Dim crAdvance As Double = 0
                Dim ptAdvance As Double = 0
                Dim creditAmount As Double = 0
                For i As Integer = 0 To ptdetailsDT.Rows.Count - 1
                    drgross = dtgross.NewRow()
                    drgross("Slno") = sl
                    drgross("Category") = ptdetailsDT.Rows(i)("Pcc_Desc").ToString
                    drgross("CategoryCode") = ptdetailsDT.Rows(i)("Pc_Code").ToString
                    ' Returned amounts are folded back in. Example: Gross 1000, Retgross 200,
                    ' Dsn_Discount 50 and Retdis 20 give gross 1200, discount 70 and return 180.
                    ' Net is then 1200 − (70 + 180) = 950, which always equals Gross −
                    ' Dsn_Discount. With Ptpayable 300, the credit amount is 650.
                    drgross("Grossamnt") = Decimal.Add(Convert.ToDecimal(ptdetailsDT.Rows(i)("Gross").ToString), Convert.ToDecimal(ptdetailsDT.Rows(i)("Dsn_Retgross").ToString))
                    drgross("discount") = Decimal.Add(Convert.ToDecimal(ptdetailsDT.Rows(i)("Dsn_Discount").ToString), Convert.ToDecimal((ptdetailsDT.Rows(i)("Dsn_Retdis").ToString)))
                    drgross("retamnt") = Decimal.Subtract(Convert.ToDecimal(ptdetailsDT.Rows(i)("Dsn_Retgross").ToString), Convert.ToDecimal(ptdetailsDT.Rows(i)("Dsn_Retdis").ToString))
                    drgross("netamnt") = Decimal.Subtract(Convert.ToDecimal(drgross("Grossamnt")), Decimal.Add(Convert.ToDecimal(drgross("discount")), Convert.ToDecimal(drgross("retamnt"))))
                    drgross("ptpay") = Convert.ToDecimal(ptdetailsDT.Rows(i)("Dsn_Ptpayable").ToString)
                    drgross("creamnt") = Decimal.Subtract(Convert.ToDecimal(drgross("netamnt")), Convert.ToDecimal(drgross("ptpay")))
                    drgross("pkgamnt") = "0.00"
                    drgross("Noninsured") = ptdetailsDT.Rows(i)("Dsn_Notinsured").ToString
                    drgross("CopayAmt") = ptdetailsDT.Rows(i)("RPN_COPAYMENT").ToString

                    ' The bill type is selected only if the list has that value. When there are
                    ' several rows, the last matching row wins.
                    If Not IsNothing(cmbtype.Items.FindByValue(ptdetailsDT.Rows(i)("Dmc_Cacr").ToString)) Then
                        cmbtype.SelectedValue = ptdetailsDT.Rows(i)("Dmc_Cacr").ToString
                    End If
                    ' Only the non-insured amount is added up across rows. Copay, the taxes, the
                    ' credit amount and the advances are overwritten on each pass, so each keeps
                    ' the last row's value.
                    nonInsured += Convert.ToDecimal(ptdetailsDT.Rows(i)("Dsn_Notinsured").ToString)
                    copay = Convert.ToDecimal(ptdetailsDT.Rows(i)("Rpn_Totcopayment").ToString)
                    taxch = Decimal.Add(Convert.ToDecimal(ptdetailsDT.Rows(i)("Dmn_Cessch").ToString), Convert.ToDecimal(ptdetailsDT.Rows(i)("Dmn_Salestaxch").ToString))
                    taxcr = Decimal.Add(Convert.ToDecimal(ptdetailsDT.Rows(i)("Dmn_Cesscr").ToString), Convert.ToDecimal(ptdetailsDT.Rows(i)("Dmn_Salestaxcr").ToString))

                    creditAmount = Convert.ToDecimal(ptdetailsDT.Rows(i)("Dmn_Credit").ToString)
                    crAdvance = Convert.ToDecimal(ptdetailsDT.Rows(i)("Dmn_Advancecr").ToString)
                    ptAdvance = Convert.ToDecimal(ptdetailsDT.Rows(i)("Dmn_Advancech").ToString)

                    dtgross.Rows.Add(drgross)
                    sl += 1
                Next
                rptcrdetails.DataSource = dtgross
                rptcrdetails.DataBind()
                txtnoninsured.Value = nonInsured
                hidNoninsured.Value = nonInsured
                txtcopaymnt.Value = copay
                txtvatcess.Value = taxch
                txtptpayadv.Value = ptAdvance
                hidadv.Value = ptAdvance
                txtvatcess2.Value = taxcr
                txtcradv.Value = crAdvance
                ' With a credit advance, the insured figure adds the advance back and takes off
                ' the credit-side tax. Example: credit 500, advance 100 and tax 20 give 580.
                ' Without an advance, insured equals the credit amount.
                If crAdvance > 0 Then
                    txtcramnt.Value = creditAmount
                    txtinsured.Value = creditAmount + crAdvance - taxcr
                Else
                    txtinsured.Value = creditAmount
                    txtcramnt.Value = creditAmount
                End If
                Dim totalgros As Decimal = 0.0
                Dim totalnet As Decimal = 0.0
                Dim totaldis As Decimal = 0.0
                Dim totalptp As Decimal = 0.0
                Dim totalcre As Decimal = 0.0
                Dim totalpkg As Decimal = 0.0
                ' The totals are read back from the bound grid inputs, not from dtgross, and each
                ' running sum is rounded to decimalcount places. An empty input would make
                ' Convert.ToDecimal throw.
                For j As Integer = 0 To rptcrdetails.Items.Count - 1
                    totalgros = Math.Round(Decimal.Add(totalgros, Convert.ToDecimal(CType(rptcrdetails.Items(j).FindControl("tblGRAMNT"), HtmlInputText).Value)), decimalcount)
                    totalnet = Math.Round(Decimal.Add(totalnet, Convert.ToDecimal(CType(rptcrdetails.Items(j).FindControl("tblNETAMT"), HtmlInputText).Value)), decimalcount)
                    totaldis = Math.Round(Decimal.Add(totaldis, Convert.ToDecimal(CType(rptcrdetails.Items(j).FindControl("tblDISc"), HtmlInputText).Value)), decimalcount)
                    totalptp = Math.Round(Decimal.Add(totalptp, Convert.ToDecimal(CType(rptcrdetails.Items(j).FindControl("tblPTPAY"), HtmlInputText).Value)), decimalcount)
                    totalcre = Math.Round(Decimal.Add(totalcre, Convert.ToDecimal(CType(rptcrdetails.Items(j).FindControl("tblCREAMNT"), HtmlInputText).Value)), decimalcount)
                    totalpkg = Math.Round(Decimal.Add(totalpkg, Convert.ToDecimal(CType(rptcrdetails.Items(j).FindControl("tblPKGAMNT"), HtmlInputText).Value)), decimalcount)
                Next

                MainTOTGROSS.Value = totalgros
                MainTOTCREAMNT.Value = totalcre
                MainTOTDSC.Value = totaldis
                MainTOTNETAMNT.Value = totalnet
                MainTOTPKAMNT.Value = totalpkg
                MainTOTPTPAY.Value = totalptp

                txtnetamount.Value = totalnet
                hidAdvance.Value = totAdvance

                ' Patient payable is the non-insured amount plus copay plus cash-side tax, minus
                ' the patient advance. Example: 200 + 50 + 10 − 100 = 160.
                txtptpay.Value = Convert.ToDouble(txtnoninsured.Value) + Convert.ToDouble(txtcopaymnt.Value) + Convert.ToDouble(txtvatcess.Value) - Convert.ToDouble(txtptpayadv.Value)
                If txtvatcess2.Value = "" Then
                    txtvatcess2.Value = "0.00"
                End If

                ' These client scripts format the amounts, page the grids and resize the layout
                ' after the server values are in place.
                _genFun.RunScript(Me, "converttodaecimal();", False)
                _genFun.RunScript(Me, "setPageNation();", False)
                _genFun.RunScript(Me, "adjheight();", False)
                ' The bill type is locked once loaded. The btnatc button is hidden when the type
                ' is "C" and shown otherwise.
                cmbtype.Enabled = False
                If cmbtype.SelectedValue = "C" Then
                    btnatc.Visible = False
                Else
                    btnatc.Visible = True
                End If
                txtremarks.Focus()
                ' CalculateAmount runs only after every amount field above is filled. hidmode is
                ' set afterwards, so a failure before this point leaves the mode unchanged.
                CalculateAmount()
                hidmode.Value = "E" 'hdn mode flag set to edit
            End If

        Catch ex As Exception
            ' The error is logged and the user is told; the fields filled before the failure stay
            ' on the page.
            _genFun.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
            _genFun.RunScript(Me, "ShowError('Warning','The bill could not be opened.');", False)
        End Try
    End Sub

    ''' <summary>
    ''' Reopens the room-rent panel. It reloads room rows only when no day count was edited, or when
    ''' hfEditRoomFlag is "1", so edits the user typed in are not overwritten.
    ''' </summary>
    Protected Sub ButRoomLoad_ServerClick(sender As Object, e As EventArgs) Handles ButRoomLoad.ServerClick
        Try
            Dim roomVal As String = "0"
            If rptPtRoomSearch.Items.Count > 0 Then
                For i = 0 To rptPtRoomSearch.Items.Count - 1
                    ' A row counts as edited when its hidden day value and its visible day box
                    ' differ after Val. For example, "3" against "4" marks a change, and
                    ' non-numeric text counts as 0.
                    If Val(CType(rptPtRoomSearch.Items(i).FindControl("hfEditDay"), HtmlInputHidden).Value) <> Val(CType(rptPtRoomSearch.Items(i).FindControl("lblDays"), TextBox).Text) Then
                        roomVal = 1
                    End If
                Next
            End If
            If roomVal = "0" Or hfEditRoomFlag.Value = "1" Then
                ' "E" is set only by a completed bill load, so an opened bill reloads its saved
                ' rent and any other mode queries by IP number.
                If hidmode.Value = "E" Then
                    GetRoomRentDetailsOnEdit()
                Else
                    GetRoomRentDetails(hidipno.Value)
                End If
            End If

            _genFun.RunScript(Me, "$('#divPatientRoomRent').removeClass('RoomRentHide');", True)
            _genFun.RunScript(Me, "$('#divPatientRoomRent').addClass('RoomRentShow');", True)
            ' The summary area ignores pointer events while the rent panel is shown.
            _genFun.RunScript(Me, "$('#SummaryDiv').css('pointer-events', 'none');", True)
            _genFun.RunScript(Me, "setPageNationRent();", True)

            ' The insurance panel is shown only when there is an insurance serial, no mode is set
            ' and the change-insurance flag is "Y", which rules out bills opened for edit.
            If hidInsSlno.Value <> "" And hidmode.Value = "" And hidChangeIns.Value = "Y" Then
                _genFun.RunScript(Me, "$('#divscheme,#divCoveredAll').css('display','none');", False)
                _genFun.RunScript(Me, "$('#divinsurance').css('display','block');", False)
            End If
            ' lblbtsts moves to "RE" after a room load, replacing the "D" or "E" set when the bill
            ' was opened.
            lblbtsts.Text = "RE"

        Catch ex As Exception
            ' Unlike the bill-load handler, a failure here is only logged, and no message is shown
            ' to the user.
            _genFun.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

End Class
