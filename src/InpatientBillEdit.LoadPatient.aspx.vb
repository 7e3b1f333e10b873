' Loads one inpatient's open admission into the bill-edit page when the patient-number button is
' clicked, then rebuilds every charge line and category total the page shows. The handler reads
' patient flags, advances, room categories and the admission row. It copies admission fields into
' hidden inputs and visible controls, and resolves insurance before scheme. It then appends
' service, visit, lab, pharmacy, surgery and room-rent lines to firstdt, folds them by category
' code (optionally under a header per charge type) into the rptcrdetails repeater, stores advance,
' non-insured and copay totals in hidden fields and calls CalculateAmount. hidmode "E" makes every
' charge fetch use the saved bill number in hddmcslnoforprint instead of an empty string, and a
' last step sets hdnDailyPost from the account-posting dates.
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.IO
Imports System.Web.UI.HtmlControls
Imports Cylaza.Mediware.CAS.Domain
Imports Cylaza.Mediware.CAS.Core
Imports System.Web.HttpContext
Imports System.Globalization
Imports System.Reflection

Partial Class IP_InpatientBillEdit
    Inherits System.Web.UI.Page

#Region "Button Events"

    ''' <summary>
    ''' The whole load runs inside one Try, so any lookup or conversion failure ends in the logged
    ''' warning at the bottom. The early Exit Sub on a failed admission-status check skips the
    ''' closing script, the cmbtype lock and the posting step.
    ''' </summary>
    Protected Sub txtptIDserver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtptIDserver.Click
        Try
            ' clearcontrols runs with "E" before any lookup, so whatever it resets happens before
            ' this patient's values are filled and cannot wipe them.
            clearcontrols("E")

            Dim billingBLL As New BillingBLL
            Dim Settings As New SettingsBLL
            ' settingsDto is used only for WebImagePath when the patient photo path is built
            ' further down.
            Dim settingsDto As HospitalSettingsDto = Settings.GetHospitalSettings()

            ' Rcrequired becomes True only when the insurance row asks for recalculation, and it
            ' drives the ShowRecalculation script at the end. ShoudCollectTax stays "" until the
            ' admission row is found. Every line builder tests it for "Y", so an empty value acts
            ' like "N".
            Dim Rcrequired As Boolean = False
            Dim ShoudCollectTax As String = ""
            ' An empty patient number skips all loading and only shows the "Enter patient number"
            ' warning. The cmbtype lock, the closing script and the posting check after this block
            ' still run.
            If txtPatientID.Value <> "" Then
                ' DateTime.Today carries a midnight time, so the stored text is always today's
                ' day/month/year followed by 12:00:00 AM.
                hdUpToDate.Value = DateTime.Today.ToString("dd/MM/yyyy hh:mm:ss tt", CultureInfo.InvariantCulture)
                Dim patno As String
                ' The typed number is normalised through PatientNumberConvert and written back to
                ' the textbox and to hidpatno. Later lookups, including GetAdvance, which reads
                ' txtPatientID, therefore use the converted form. The admission number in hidipno
                ' is resolved from it and keys most queries below.
                patno = objpat.PatientNumberConvert(txtPatientID.Value)
                txtPatientID.Value = patno
                hidpatno.Value = patno
                hidipno.Value = billingBLL.BL_FindIpNo(patno)
                'Check patient status available or not
                Dim dtPatient As DataTable
                dtPatient = objdisbil.GET_PATIENTDATA(patno)
                If dtPatient.Rows.Count > 0 Then
                    ' An empty PTC_PATIENT is stored as "M". When GET_PATIENTDATA returns no rows,
                    ' hidptcpatient, hidmlc and hidvip are not touched and keep whatever the page
                    ' posted back.
                    hidptcpatient.Value = IIf(dtPatient.Rows(0)("PTC_PATIENT").ToString = "", "M", dtPatient.Rows(0)("PTC_PATIENT").ToString)
                    hidmlc.Value = dtPatient.Rows(0)("MLC").ToString
                    hidvip.Value = dtPatient.Rows(0)("PTC_PTTYPE").ToString
                End If
                ' hidmlc "Y" shows lblmlc; any other value, including empty, hides it.
                If hidmlc.Value = "Y" Then
                    lblmlc.Style.Add("display", "block")
                Else
                    lblmlc.Style.Add("display", "none")
                End If
                ' "VI" shows divvip and "VV" shows divvvip, each hiding the other. Any other value
                ' leaves both divs with the display they already had.
                If hidvip.Value = "VI" Then
                    divvip.Style.Add("display", "block")
                    divvvip.Style.Add("display", "none")
                ElseIf hidvip.Value = "VV" Then
                    divvvip.Style.Add("display", "block")
                    divvip.Style.Add("display", "none")
                End If

                Dim advanceBll As OPBillBLL = New OPBillBLL()
                ' advance collects the amounts of the advance rows counted below and is published
                ' to hidAdvance just before CalculateAmount runs.
                Dim advance As Decimal = 0.0
                ' In edit mode the saved bill number is passed to GetAdvance; for a new bill an
                ' empty string goes in its place. chkAllAdvance.Checked is forwarded unchanged.
                If hidmode.Value = "E" Then
                    ipadvanceDT = advanceBll.GetAdvance(txtPatientID.Value, Session("HoCode").ToString(), "IP", hddmcslnoforprint.Value, Nothing, hidipno.Value, chkAllAdvance.Checked, Nothing)
                Else
                    ipadvanceDT = advanceBll.GetAdvance(txtPatientID.Value, Session("HoCode").ToString(), "IP", "", Nothing, hidipno.Value, chkAllAdvance.Checked, Nothing)
                End If
                If ipadvanceDT.Rows.Count > 0 Then

                    rptAdvance.DataSource = ipadvanceDT
                    rptAdvance.DataBind()

                Else
                    ' Binding Nothing empties the repeater, so advances from an earlier patient
                    ' are not left on screen.
                    rptAdvance.DataSource = Nothing
                    rptAdvance.DataBind()
                End If
                If rptAdvance.Items.Count > 0 Then
                    With rptAdvance
                        For i = 0 To rptAdvance.Items.Count - 1
                            Dim arslno As String = CType(rptAdvance.Items(i).FindControl("hidArslno"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                            ' hidAdvanceSlno holds a comma-separated list of advance serials to
                            ' leave out. When it is empty, every row is summed and its checkbox
                            ' stays as bound. When it is set, listed rows are unchecked and
                            ' skipped, and all others are checked and summed. Example: list "3,5",
                            ' rows 3 (amount 1000) and 4 (amount 500) gives advance 500 with row 3
                            ' unchecked. Matching is exact string equality.
                            If hidAdvanceSlno.Value <> "" Then
                                Dim arrslno As String() = hidAdvanceSlno.Value.Split(",")
                                If Not arrslno.Contains(arslno) Then
                                    ' Val turns an empty or non-numeric hidden amount into 0
                                    ' rather than failing.
                                    advance = advance + Val(CType(.Items(i).FindControl("hidadvamnt"), System.Web.UI.HtmlControls.HtmlInputHidden).Value)
                                    CType(rptAdvance.Items(i).FindControl("chkAdvance"), System.Web.UI.HtmlControls.HtmlInputCheckBox).Checked = True
                                Else
                                    CType(rptAdvance.Items(i).FindControl("chkAdvance"), System.Web.UI.HtmlControls.HtmlInputCheckBox).Checked = False
                                End If
                            Else
                                advance = advance + Val(CType(.Items(i).FindControl("hidadvamnt"), System.Web.UI.HtmlControls.HtmlInputHidden).Value)
                            End If
                        Next
                    End With
                End If

                ' The room-category repeater is rebound only when rows come back; with none it
                ' keeps its previous contents.
                Dim dtRoomcatg As DataTable = objdisbil.GetRoomCategoryList(hidipno.Value)
                If dtRoomcatg.Rows.Count > 0 Then
                    rptRoomcatgory.DataSource = dtRoomcatg
                    rptRoomcatgory.DataBind()
                End If
                ' roomedit is set to 1 when any room row shows edited days, which decides below
                ' whether room rent is reloaded for a new bill.
                Dim roomedit As Integer = 0
                ' Only row 0 of ipadmissDT is read. When the query returns no rows, the handler
                ' shows only the "Patient already discharged" warning.
                ipadmissDT = objdisbil.GET_IPADMISDATA(hidipno.Value, Session("HoCode").ToString())

                If ipadmissDT.Rows.Count > 0 Then
                    ' IPC_TAXREQ only feeds hidTaxreqd. The decision to collect tax on each line
                    ' comes from hidTaxenabled, which this handler reads but never sets.
                    hidTaxreqd.Value = ipadmissDT.Rows(0)("IPC_TAXREQ").ToString
                    ' Any hidTaxenabled value other than "N", including empty, turns tax
                    ' collection on and shows the four tax cells. With "N", every line below
                    ' stores 0.00 for both tax amounts.
                    If hidTaxenabled.Value <> "N" Then
                        ShoudCollectTax = "Y"
                        MainTOTPTPAYTAX.Visible = True
                        MainTOTCREAMNTTAX.Visible = True
                        tdPtpaytax.Visible = True
                        tdCredittax.Visible = True

                    Else
                        ShoudCollectTax = "N"
                        MainTOTPTPAYTAX.Visible = False
                        MainTOTCREAMNTTAX.Visible = False
                        tdPtpaytax.Visible = False
                        tdCredittax.Visible = False

                    End If
                    ' The include-tax checkbox is offered only when tax is enabled and the
                    ' admission requires tax. It is ticked when hidTaxwithslab is "Y" but is never
                    ' unticked here, so an earlier tick survives. Its state affects only room-rent
                    ' tax further down.
                    If (hidTaxenabled.Value <> "N" And hidTaxreqd.Value = "Y") Then
                        If (hidTaxwithslab.Value = "Y") Then
                            chkIncludeTax.Checked = True
                        End If
                        chkIncludeTax.Visible = True
                        RunScript("$('#lblIncludeTax').removeAttr('style');", False)
                    Else
                        chkIncludeTax.Visible = False
                        RunScript("$('#lblIncludeTax').attr('style','display:none');", False)
                    End If
                    ' Loading continues only for an admission whose ipc_staus is "N". Any other
                    ' status shows "Patient not found", returns focus to the patient box and
                    ' leaves the handler at once.
                    If ipadmissDT.Rows(0)("ipc_staus") <> "N" Or ipadmissDT.Rows(0)("ipc_staus") = "" Then
                        _genFun.RunScript(Me, "ShowError('Info','Patient not found');", False)
                        txtPatientID.Focus()
                        Exit Sub
                    End If
                    ' Charges are rebuilt when the admission has no DMC_SLNO yet or when a saved
                    ' bill is being edited. Otherwise only the "Patient already billed" warning at
                    ' the end of this block is shown.
                    If (IsDBNull(ipadmissDT.Rows(0)("DMC_SLNO")) Or hidmode.Value = "E") Then

                        If ipadmissDT.Rows(0)("IPD_DATE").ToString = "" Then
                            txtadmdate.Value = ""
                        Else
                            ' An empty admission or discharge date gives empty text instead of
                            ' being passed to GetDateString.
                            txtadmdate.Value = _genFun.GetDateString(ipadmissDT.Rows(0)("IPD_DATE"), "dd/MM/yyyy")
                        End If

                        If ipadmissDT.Rows(0)("IPD_DISC").ToString = "" Then
                            txtdisdate.Value = ""
                        Else
                            txtdisdate.Value = _genFun.GetDateString(ipadmissDT.Rows(0)("IPD_DISC"), "dd/MM/yyyy")
                        End If
                        ' In edit mode, stored room rent is loaded only when the room repeater is
                        ' still empty, so days already changed on this page are kept. Surgery and
                        ' lab details are fetched for the saved bill number.
                        If (hidmode.Value = "E") Then
                            If rptPtRoomSearch.Items.Count = 0 Then
                                GetRoomRentDetailsOnEdit()
                            End If
                            GetSurgeryDetails(hidipno.Value, hddmcslnoforprint.Value)
                            BindLabBill(hddmcslnoforprint.Value)
                        Else
                            ' For a new bill, a room row counts as edited when its hfEditDay value
                            ' differs numerically from its days textbox, for example 5 against 4.
                            ' Room rent is reloaded from the database only when no row was edited
                            ' or when hfEditRoomFlag is "1", which forces the reload. The flag is
                            ' reset to "0" right after, so it covers one load only.
                            lblbtsts.Text = "ES"
                            If rptPtRoomSearch.Items.Count > 0 Then
                                For i = 0 To rptPtRoomSearch.Items.Count - 1
                                    If Val(CType(rptPtRoomSearch.Items(i).FindControl("hfEditDay"), System.Web.UI.HtmlControls.HtmlInputHidden).Value) <> Val(CType(rptPtRoomSearch.Items(i).FindControl("lblDays"), System.Web.UI.WebControls.TextBox).Text) Then
                                        roomedit = 1
                                    End If
                                Next

                            End If
                            If roomedit = "0" Or hfEditRoomFlag.Value = "1" Then
                                GetRoomRentDetails(hidipno.Value)
                                GetRoomRentDetailsView(hidipno.Value)
                            End If

                            GetSurgeryDetails(hidipno.Value, "")
                            BindLabBill("")
                        End If
                        hfEditRoomFlag.Value = "0"
                        ' The outlet code in Session is refreshed from the head-office code on
                        ' every load that gets this far.
                        Session("OutletCode") = _ipAdmissionBLL.GetOuCode(Session("HoCode"))
                        hidadmitypcode.Value = ipadmissDT.Rows(0)("IPC_ADMITTYPCODE").ToString
                        hidadmitype.Value = ipadmissDT.Rows(0)("admittype").ToString
                        hidadmitypecode.Value = ipadmissDT.Rows(0)("admittypecode").ToString
                        hidbdcode.Value = ipadmissDT.Rows(0)("BD_CODE").ToString
                        hidcucode.Value = ipadmissDT.Rows(0)("CU_CODE").ToString
                        hiddocode.Value = ipadmissDT.Rows(0)("DO_CODE").ToString
                        hidinsaprvlcode.Value = ipadmissDT.Rows(0)("IPC_INSPPROVALCODE").ToString
                        hidpkcode.Value = ipadmissDT.Rows(0)("PK_CODE").ToString
                        hidptcode.Value = ipadmissDT.Rows(0)("PT_CODE").ToString
                        ' A non-empty hidRccodeChged keeps the room-category code already chosen
                        ' on the page instead of the admission's RC_CODE.
                        If hidRccodeChged.Value = "" Then
                            hidrccode.Value = ipadmissDT.Rows(0)("RC_CODE").ToString
                        End If

                        If ipadmissDT.Rows(0)("PtPhoto").ToString <> "" Then
                            ' The photo path joins WebImagePath, a PatientPhoto folder and the
                            ' stored file name with backslashes. With an empty PtPhoto the image
                            ' source keeps its previous value.
                            imgPhoto.Src = settingsDto.WebImagePath & "\PatientPhoto\" & ipadmissDT.Rows(0)("PtPhoto")
                        End If

                        hidrscode.Value = ipadmissDT.Rows(0)("RS_CODE").ToString
                        hidsacode.Value = ipadmissDT.Rows(0)("SA_CODE").ToString
                        hiduscode.Value = ipadmissDT.Rows(0)("IPC_DISBILLPROCESS_USCODE").ToString
                        hidempcode.Value = ipadmissDT.Rows(0)("IPC_EMPCODE").ToString
                        ' hiddmcslno comes from GET_DMCSLNO for the head office, not from the
                        ' admission row like the fields around it.
                        hiddmcslno.Value = objdisbil.GET_DMCSLNO(Session("HoCode").ToString())
                        hidinslno.Value = ipadmissDT.Rows(0)("INS_SLNO").ToString
                        ' A non-empty PATYPE is shown as both the badge text and its tooltip; an
                        ' empty one hides the badge and clears both.
                        If ipadmissDT.Rows(0)("PATYPE").ToString <> "" Then
                            pattype.Style.Add("display", "block")
                            pattype.InnerHtml = ipadmissDT.Rows(0)("PATYPE").ToString
                            pattype.Attributes.Add("title", ipadmissDT.Rows(0)("PATYPE").ToString)
                        Else
                            pattype.Style.Add("display", "none")
                            pattype.InnerHtml = ""
                            pattype.Attributes.Add("title", "")

                        End If
                        txtsaln.Value = ipadmissDT.Rows(0)("SALUTN").ToString
                        ' vbProperCase capitalises the first letter of each word and lowercases
                        ' the rest, so "ABC DEF" becomes "Abc Def". The doctor name gets the same
                        ' treatment after a "Dr." prefix.
                        txtname.Value = StrConv(ipadmissDT.Rows(0)("PTC_PTNAME").ToString, vbProperCase)
                        txtclaimno.Value = ipadmissDT.Rows(0)("IPC_INSCLAIM").ToString
                        ' When the admission's PTC_TYPE is not already a dropdown item, an item is
                        ' added for "C", "M" or "R" before it is selected. Any other code is still
                        ' assigned to SelectedValue, which makes the list throw and sends the load
                        ' to the Catch block.
                        If Not IsNothing(cmbtype.Items.FindByValue(ipadmissDT.Rows(0)("PTC_TYPE").ToString)) Then
                            cmbtype.SelectedValue = ipadmissDT.Rows(0)("PTC_TYPE").ToString
                        Else
                            If ipadmissDT.Rows(0)("PTC_TYPE").ToString = "C" Then cmbtype.Items.Add(New ListItem("Cash", "C"))
                            If ipadmissDT.Rows(0)("PTC_TYPE").ToString = "M" Then cmbtype.Items.Add(New ListItem("Complimentary", "M"))
                            If ipadmissDT.Rows(0)("PTC_TYPE").ToString = "R" Then cmbtype.Items.Add(New ListItem("Credit", "R"))
                            cmbtype.SelectedValue = ipadmissDT.Rows(0)("PTC_TYPE").ToString
                        End If
                        txtage.Value = ipadmissDT.Rows(0)("AGE").ToString
                        txtapprcode.Value = ipadmissDT.Rows(0)("IPC_INSPPROVALCODE").ToString()
                        cmbdoctor.Value = "Dr." + StrConv(ipadmissDT.Rows(0)("DOCNAME").ToString, vbProperCase)
                        txtcategory.Value = ipadmissDT.Rows(0)("RMCATG").ToString
                        txtbed.Value = ipadmissDT.Rows(0)("BEDNO").ToString
                        ' A second address part is appended after a comma only when present, so
                        ' "A" and "B" give "A,B", while "A" and empty give "A".
                        txtaddress.Value = ipadmissDT.Rows(0)("PTC_LOADD1").ToString + IIf(ipadmissDT.Rows(0)("PTC_LOADD2").ToString = "", "", ("," & ipadmissDT.Rows(0)("PTC_LOADD2").ToString))
                        txtaddress2.Value = ipadmissDT.Rows(0)("PTC_LOADD3").ToString + IIf(ipadmissDT.Rows(0)("PTC_LOADD4").ToString = "", "", ("," & ipadmissDT.Rows(0)("PTC_LOADD4").ToString))
                        ' cmbclient is first set from the admission's client code. It is
                        ' overwritten by the insurance row's Cu_Code when the patient is insured.
                        cmbclient.Value = ipadmissDT.Rows(0)("cu_code").ToString
                        txtcardno.Value = ipadmissDT.Rows(0)("IP_CARDNO").ToString
                        If ipadmissDT.Rows(0)("IP_REFDATE").ToString = "" Then
                            txtrefdate.Value = ""
                        Else
                            txtrefdate.Value = _genFun.GetDateString(ipadmissDT.Rows(0)("IP_REFDATE"), "dd/MM/yyyy")
                        End If
                        hidipcinhouse.Value = ipadmissDT.Rows(0)("ipcinhouse").ToString
                        'Insurance  Starting
                        Dim inshead As String = ""
                        Dim insdt As DataTable
                        ' Insurance is resolved before scheme. inshead keeps the insurance serial,
                        ' and a non-empty inshead later suppresses the scheme display.
                        insdt = objdisbil.GetPatientInsurance(hidipno.Value, Session("HoCode").ToString())
                        If insdt.Rows.Count > 0 Then
                            lblinsurance.InnerHtml = IIf(IsDBNull(insdt.Rows(0)("inc_desc")), "", insdt.Rows(0)("inc_desc"))
                            lblInsurance1.Visible = True

                            lblpolicy.InnerHtml = insdt.Rows(0)("POC_NAME").ToString
                            lblpolicyNo.InnerHtml = insdt.Rows(0)("INS_POLICYNO").ToString
                            ' INS_SLNO lands in inshead, hidInsSlno and hdinsslno. hfcopabased
                            ' keeps IP_COPERBASEDON, which later chooses how room-rent copay is
                            ' computed.
                            inshead = IIf(IsDBNull(insdt.Rows(0)("INS_SLNO")), "", insdt.Rows(0)("INS_SLNO"))
                            hidInsSlno.Value = inshead
                            hfcopabased.Value = IIf(IsDBNull(insdt.Rows(0)("IP_COPERBASEDON")), "", insdt.Rows(0)("IP_COPERBASEDON"))
                            hdinsslno.Value = inshead
                            ' The insurance panel is opened by script only for a new bill (hidmode
                            ' empty) when hidChangeIns is "Y".
                            If inshead <> "" And hidmode.Value = "" And hidChangeIns.Value = "Y" Then
                                _genFun.RunScript(Me, "$('#divinsurance').css('display','block');", False)
                                _genFun.RunScript(Me, "$('#divscheme,#divCoveredAll').css('display','none');", False)
                            End If
                            hdnsccode.Value = IIf(IsDBNull(insdt.Rows(0)("sc_code")), "", insdt.Rows(0)("sc_code"))
                            Dim Precalcreqd As String = IIf(IsDBNull(insdt.Rows(0)("Ptc_Iprecalcrequired")), "", insdt.Rows(0)("Ptc_Iprecalcrequired"))
                            If Precalcreqd = "Y" Then
                                Rcrequired = True
                            End If
                            ' An insured patient is forced to type "R" and the dropdown is locked,
                            ' but only when an "R" item exists; otherwise the type chosen above
                            ' stays.
                            If Not IsNothing(cmbtype.Items.FindByValue("R")) Then
                                cmbtype.SelectedValue = "R"
                                cmbtype.Enabled = False
                            End If

                            cmbclient.Value = IIf(IsDBNull(insdt.Rows(0)("Cu_Code")), "", insdt.Rows(0)("Cu_Code"))

                        Else
                            ' Without insurance, the insurance labels, hdinsslno and hdnsccode are
                            ' blanked. hidInsSlno and hfcopabased are not reset here and keep
                            ' their earlier values.
                            lblinsurance.InnerHtml = ""
                            lblInsurance1.Visible = False

                            lblpolicy.InnerHtml = ""
                            lblpolicyNo.InnerHtml = ""

                            hdinsslno.Value = ""
                            hdnsccode.Value = ""
                        End If
                        'Insurance Ending

                        Dim schemedt As DataTable = objdisbil.GetScheme()
                        ' The scheme list is rebound only when schemes exist. A "--No Scheme--"
                        ' item with an empty value is then inserted at the top, so the value ""
                        ' means no scheme.
                        If schemedt.Rows.Count > 0 Then
                            cmbscheme.DataSource = schemedt
                            cmbscheme.DataTextField = schemedt.Columns("SCHEMENAME").ToString
                            cmbscheme.DataValueField = schemedt.Columns("SCHEMECODE").ToString
                            cmbscheme.DataBind()
                        End If
                        cmbscheme.Items.Insert(0, New ListItem("--No Scheme--", ""))
                        Dim schemedetl As DataTable
                        schemedetl = objdisbil.GetPatientScheme(hidipno.Value, Session("HoCode").ToString())
                        ' A scheme is shown only when the patient has a scheme row and no
                        ' insurance was found above; hidsccode and cmbscheme then take its
                        ' sc_code. In the other case hidsccode is left as it was.
                        If schemedetl.Rows.Count > 0 And inshead = "" Then
                            Dim schemshead = IIf(IsDBNull(schemedetl.Rows(0)("scc_desc")), "", schemedetl.Rows(0)("scc_desc"))
                            lblscheme.InnerHtml = schemshead
                            lblscheme.Visible = True

                            hidsccode.Value = IIf(IsDBNull(schemedetl.Rows(0)("sc_code")), "", schemedetl.Rows(0)("sc_code"))
                            cmbscheme.Value = hidsccode.Value


                            lblpolicyy.Visible = False
                            lblpolicyNum.Visible = False
                            ' The scheme panel opens by script only for a new bill when
                            ' hidChangeSch is "Y" and the scheme has a description.
                            If schemshead <> "" And hidmode.Value = "" And hidChangeSch.Value = "Y" Then
                                _genFun.RunScript(Me, "$('#divscheme').css('display','block');", False)
                                _genFun.RunScript(Me, "$('#divinsurance').css('display','none');", False)
                            End If
                            lblSchme.Visible = True
                        Else
                            lblpolicyy.Visible = True
                            lblpolicyNum.Visible = True
                            lblscheme.InnerHtml = ""
                            lblSchme.Visible = False
                        End If

                        ' slnoo numbers the rows of firstdt in insertion order from 1 across all
                        ' charge sources, and advances only when a row is actually added.
                        Dim slnoo As Integer
                        slnoo = 1
                        ' firstdt is rebuilt from nothing, columns included, on every load. Only
                        ' the amount columns are typed Double; the others hold text, so numbers
                        ' written to them are stored as strings. Each source below tags its rows
                        ' with a rictype code: SVR, IPV, BIL, PHY, SUG and ROM. The grid headers
                        ' later label these codes as Service, Visit, Procedure Bills, Pharmacy
                        ' Bills, Surgery and Room Rent.
                        firstdt.Columns.Clear()
                        firstdt.Rows.Clear()
                        firstdt.Columns.Add("Slno")
                        firstdt.Columns.Add("Category")
                        firstdt.Columns.Add("CategoryCode")
                        firstdt.Columns.Add("Grossamnt", GetType(Double))
                        firstdt.Columns.Add("discount", GetType(Double))
                        firstdt.Columns.Add("netamnt", GetType(Double))
                        firstdt.Columns.Add("PD_CODE")
                        firstdt.Columns.Add("RIC_HOUR")
                        firstdt.Columns.Add("RMC_OCCUPBY")
                        firstdt.Columns.Add("RT_CODE")
                        firstdt.Columns.Add("RIN_COPAYMENT")
                        firstdt.Columns.Add("RIN_COPAYMENTPER")
                        firstdt.Columns.Add("RIN_DISPER")
                        firstdt.Columns.Add("RIN_MODULESLNO")
                        firstdt.Columns.Add("RIN_QTY")
                        firstdt.Columns.Add("RIN_UNIT")
                        firstdt.Columns.Add("RIN_RATE")
                        firstdt.Columns.Add("RIN_SL")
                        firstdt.Columns.Add("rictype")
                        firstdt.Columns.Add("rpcscheme")
                        firstdt.Columns.Add("retamnt", GetType(Double))
                        firstdt.Columns.Add("ptpayTax", GetType(Double))
                        firstdt.Columns.Add("creditamtTax", GetType(Double))
                        firstdt.Columns.Add("ptpay", GetType(Double))
                        firstdt.Columns.Add("creditamt", GetType(Double))
                        firstdt.Columns.Add("Noninsured")

                        firstdt.Columns.Add("Instax", GetType(Double))
                        firstdt.Columns.Add("Noninstax", GetType(Double))
                        firstdt.Columns.Add("Inscess")
                        firstdt.Columns.Add("Noninscess")
                        firstdt.Columns.Add("Retgross", GetType(Double))
                        firstdt.Columns.Add("Retdiscount", GetType(Double))
                        ' noninsureds has no explicit start value; VB starts a Decimal local at 0.
                        ' It sums the non-insured amount worked out for each source row and ends
                        ' in txtnoninsured and hidNoninsured.
                        Dim ptpays As Decimal
                        Dim noninsureds As Decimal
                        Dim ninsured As String
                        ninsured = "0"
                        ' Every source query takes the admission number plus the saved bill number
                        ' in edit mode, or an empty string for a new bill. The same pattern
                        ' repeats for visits, lab, pharmacy and each surgery query.
                        If hidmode.Value = "E" Then
                            serviceDT = objdisbil.GET_SERVICEDATA(hidipno.Value, hddmcslnoforprint.Value)
                        Else
                            serviceDT = objdisbil.GET_SERVICEDATA(hidipno.Value, "")
                        End If
                        ' Service rows are appended whatever their gross amount. Patient pay is
                        ' PTPAY plus patient tax, and credit is net minus PTPAY plus credit tax.
                        ' Example: net 1000, PTPAY 200, TAXCH 10, TAXCR 40 gives ptpay 210 and
                        ' creditamt 840.
                        For i = 0 To serviceDT.Rows.Count - 1
                            ninsured = 0
                            Dim addrow As DataRow
                            addrow = firstdt.NewRow
                            addrow("Slno") = slnoo
                            addrow("Category") = serviceDT.Rows(i)("PCCDESC").ToString
                            addrow("CategoryCode") = serviceDT.Rows(i)("PC_CODE").ToString
                            addrow("Grossamnt") = Val(serviceDT.Rows(i)("GROSS").ToString)
                            addrow("discount") = Val(serviceDT.Rows(i)("DISCOUNT").ToString)
                            addrow("netamnt") = Val(serviceDT.Rows(i)("NetAmount").ToString)
                            addrow("retamnt") = "0.00"
                            addrow("RMC_OCCUPBY") = "P"
                            addrow("rictype") = "SVR"
                            If ShoudCollectTax = "Y" Then
                                addrow("ptpayTax") = Val(serviceDT.Rows(i)("TAXCH").ToString)
                                addrow("creditamtTax") = Val(serviceDT.Rows(i)("TAXCR").ToString)
                            Else
                                addrow("ptpayTax") = "0.00"
                                addrow("creditamtTax") = "0.00"
                            End If
                            ptpays = Val(serviceDT.Rows(i)("PTPAY").ToString)
                            addrow("ptpay") = Val(serviceDT.Rows(i)("PTPAY").ToString) + Val(addrow("ptpayTax"))
                            addrow("RIN_COPAYMENT") = Val(serviceDT.Rows(i)("COPAY").ToString)
                            addrow("creditamt") = Val(serviceDT.Rows(i)("NetAmount").ToString) - ptpays + Val(addrow("creditamtTax"))
                            ' A null NONINSURD is read as "0".
                            ninsured = IIf(IsDBNull(serviceDT.Rows(i)("NONINSURD")), "0", serviceDT.Rows(i)("NONINSURD"))
                            addrow("Noninsured") = ninsured
                            addrow("Instax") = "0.00"
                            addrow("Noninstax") = "0.00"
                            addrow("Inscess") = "0.00"
                            addrow("Noninscess") = "0.00"
                            addrow("Retgross") = "0.00"
                            addrow("Retdiscount") = "0.00"
                            noninsureds = noninsureds + Val(ninsured)
                            firstdt.Rows.Add(addrow)
                            slnoo = slnoo + 1
                        Next

                        '------------------------------------Visit charges bind------------------------------------------'
                        If hidmode.Value = "E" Then
                            visitDT = objdisbil.GET_VISITDATA(hidipno.Value, hddmcslnoforprint.Value)
                        Else
                            visitDT = objdisbil.GET_VISITDATA(hidipno.Value, "")
                        End If
                        Dim vstdt As DataTable
                        ' Every visit row takes its category description and code from the first
                        ' FetchVisitcode row, so all visits share one code and merge into a single
                        ' category later. FetchVisitcode must return a row whenever any visit
                        ' exists, or the indexer throws.
                        vstdt = crobj.FetchVisitcode(Session("HoCode").ToString())
                        For i = 0 To visitDT.Rows.Count - 1
                            ninsured = 0
                            Dim drrow As DataRow
                            drrow = firstdt.NewRow
                            drrow("Slno") = slnoo
                            drrow("Category") = vstdt.Rows(0)("VSDESC").ToString
                            drrow("CategoryCode") = vstdt.Rows(0)("IPC_VSCODE").ToString
                            drrow("Grossamnt") = visitDT.Rows(i)("GROSS").ToString
                            drrow("discount") = visitDT.Rows(i)("DISCOUNT").ToString
                            drrow("retamnt") = "0.00"
                            drrow("netamnt") = Val(visitDT.Rows(i)("NetAmount").ToString)
                            drrow("RMC_OCCUPBY") = "P"
                            drrow("rictype") = "IPV"
                            If ShoudCollectTax = "Y" Then
                                drrow("ptpayTax") = visitDT.Rows(i)("Taxch").ToString
                                drrow("creditamtTax") = visitDT.Rows(i)("Taxcr").ToString
                            Else
                                drrow("ptpayTax") = "0.00"
                                drrow("creditamtTax") = "0.00"
                            End If
                            ptpays = Val(visitDT.Rows(i)("PTPAY").ToString)
                            drrow("ptpay") = Val(visitDT.Rows(i)("PTPAY").ToString) + Val(drrow("ptpayTax"))
                            drrow("RIN_COPAYMENT") = visitDT.Rows(i)("COPAY").ToString
                            drrow("creditamt") = Val(visitDT.Rows(i)("NetAmount").ToString) - ptpays + Val(drrow("creditamtTax"))
                            ninsured = IIf(IsDBNull(visitDT.Rows(i)("NONINSURD")), "0", visitDT.Rows(i)("NONINSURD"))
                            drrow("Noninsured") = ninsured
                            drrow("Instax") = "0.00"
                            drrow("Noninstax") = "0.00"
                            drrow("Inscess") = "0.00"
                            drrow("Noninscess") = "0.00"
                            drrow("Retgross") = "0.00"
                            drrow("Retdiscount") = "0.00"
                            noninsureds = noninsureds + Val(ninsured)
                            ' Visit, lab and pharmacy rows are kept only when their gross is above
                            ' zero. slnoo moves on only for kept rows, so numbering stays
                            ' continuous.
                            If Val(drrow("Grossamnt")) > 0 Then
                                firstdt.Rows.Add(drrow)
                                slnoo = slnoo + 1
                            End If
                        Next

                        ' Lab charges are included only when the first ipparamDT row has ipc_bill
                        ' "Y", and the flag is copied to hfbilling. ipparamDT must hold a row at
                        ' this point, or the indexer throws.
                        hfbilling.Value = ipparamDT.Rows(0)("ipc_bill").ToString
                        If hfbilling.Value = "Y" Then
                            If hidmode.Value = "E" Then
                                labbillDT = objdisbil.GET_LABBILLDATA(hidipno.Value, hddmcslnoforprint.Value)
                            Else
                                labbillDT = objdisbil.GET_LABBILLDATA(hidipno.Value, "")
                            End If

                            For i = 0 To labbillDT.Rows.Count - 1
                                '------------Lab billing------------------'
                                ninsured = 0
                                Dim drrow As DataRow
                                drrow = firstdt.NewRow
                                drrow("Slno") = slnoo
                                drrow("Category") = labbillDT.Rows(i)("pccdesc").ToString
                                drrow("CategoryCode") = labbillDT.Rows(i)("PC_CODE").ToString
                                drrow("Grossamnt") = Val(labbillDT.Rows(i)("Gross").ToString)
                                drrow("discount") = labbillDT.Rows(i)("Discount").ToString
                                drrow("retamnt") = "0.00"
                                drrow("netamnt") = Val(labbillDT.Rows(i)("Netamount").ToString)
                                drrow("RIN_DISPER") = "0.00"
                                drrow("RIN_RATE") = "0.00"
                                drrow("RMC_OCCUPBY") = "P"
                                drrow("rictype") = "BIL"
                                If ShoudCollectTax = "Y" Then
                                    drrow("ptpayTax") = labbillDT.Rows(i)("Taxch").ToString
                                    drrow("creditamtTax") = labbillDT.Rows(i)("Taxcr").ToString
                                Else
                                    drrow("ptpayTax") = "0.00"
                                    drrow("creditamtTax") = "0.00"
                                End If
                                ' Lab patient pay is reduced by refunds. Example: ptpay 500,
                                ' Refundptpay 100 and patient tax 20 give ptpay 420, and credit is
                                ' Netamount minus 400 plus credit tax. RIN_DISPER and RIN_RATE are
                                ' fixed at 0.00 for lab lines.
                                ptpays = Val(labbillDT.Rows(i)("ptpay").ToString) - Val(labbillDT.Rows(i)("Refundptpay").ToString)
                                drrow("ptpay") = Val(labbillDT.Rows(i)("ptpay").ToString) - Val(labbillDT.Rows(i)("Refundptpay").ToString) + Val(drrow("ptpayTax"))
                                drrow("RIN_COPAYMENT") = Val(labbillDT.Rows(i)("copayment").ToString)
                                drrow("creditamt") = Val(labbillDT.Rows(i)("Netamount").ToString) - ptpays + Val(drrow("creditamtTax"))
                                ninsured = Val(labbillDT.Rows(i)("Noninsurd").ToString)
                                drrow("Noninsured") = ninsured
                                drrow("Instax") = "0.00"
                                drrow("Noninstax") = "0.00"
                                drrow("Inscess") = "0.00"
                                drrow("Noninscess") = "0.00"
                                drrow("Retgross") = "0.00"
                                drrow("Retdiscount") = "0.00"
                                noninsureds = noninsureds + Val(ninsured)
                                If Val(drrow("Grossamnt")) > 0 Then
                                    firstdt.Rows.Add(drrow)
                                    slnoo = slnoo + 1
                                End If
                            Next
                        End If
                        ' Pharmacy charges sit behind the same kind of ipparamDT gate, here
                        ' ipc_pharmacy "Y".
                        hfpharmacy.Value = ipparamDT.Rows(0)("ipc_pharmacy").ToString

                        If hfpharmacy.Value = "Y" Then
                            If hidmode.Value = "E" Then
                                PharmacybillDT = objdisbil.GET_PHARMACYDATA(hidipno.Value, hddmcslnoforprint.Value)
                            Else
                                PharmacybillDT = objdisbil.GET_PHARMACYDATA(hidipno.Value, "")
                            End If

                            '-----------Pharmacy Bill----------'
                            Dim phm As DataTable
                            ' As with visits, every pharmacy row uses the first FetchPharmcode row
                            ' for its category, so all pharmacy bills fold into one category.
                            phm = crobj.FetchPharmcode(Session("HoCode").ToString())
                            Dim taxch, cessch, taxcr, cesscr As Decimal
                            For r = 0 To PharmacybillDT.Rows.Count - 1
                                ninsured = 0
                                Dim phrow As DataRow
                                phrow = firstdt.NewRow
                                phrow("Slno") = slnoo
                                phrow("Category") = phm.Rows(0)("PHDESC").ToString
                                phrow("CategoryCode") = phm.Rows(0)("IPC_PHCODE").ToString
                                phrow("Grossamnt") = Val(PharmacybillDT.Rows(r)("Gross").ToString)
                                ' Pharmacy figures are net of returns. Example: Gross 1000,
                                ' Discount 100, Retdiscount 20 and Retgross 200 give discount 80,
                                ' retamnt 200 and netamnt 1000 − (80 + 200) = 720. Grossamnt keeps
                                ' the full 1000, and the return is subtracted again when totals
                                ' are built.
                                phrow("discount") = Val(PharmacybillDT.Rows(r)("Discount").ToString) - Val(PharmacybillDT.Rows(r)("Retdiscount").ToString)
                                phrow("retamnt") = Val(PharmacybillDT.Rows(r)("Retgross").ToString)
                                phrow("netamnt") = Val(phrow("Grossamnt")) - (Val(phrow("discount")) + Val(phrow("retamnt")))

                                phrow("RIN_COPAYMENT") = Val(PharmacybillDT.Rows(r)("Copay")) - Val(PharmacybillDT.Rows(r)("Retcopay"))
                                phrow("RIN_DISPER") = "0.00"
                                phrow("RIN_MODULESLNO") = ""
                                phrow("RIN_RATE") = "0.00"
                                phrow("rpcscheme") = ""
                                phrow("RMC_OCCUPBY") = "P"
                                phrow("rictype") = "PHY"
                                Dim phninsured As Double
                                ' Non-insured amount, tax and cess are each taken net of their
                                ' return columns. The four tax and cess splits go into Instax,
                                ' Noninstax, Inscess and Noninscess even when tax collection is
                                ' off.
                                phninsured = Val(PharmacybillDT.Rows(r)("Noninsured").ToString) - Val(PharmacybillDT.Rows(r)("Retnoninsured").ToString)
                                taxch = Val(PharmacybillDT.Rows(r)("Taxch").ToString) - Val(PharmacybillDT.Rows(r)("Rettaxch").ToString)
                                cessch = Val(PharmacybillDT.Rows(r)("Cessch").ToString) - Val(PharmacybillDT.Rows(r)("Retcessch").ToString)
                                taxcr = Val(PharmacybillDT.Rows(r)("Taxcr").ToString) - Val(PharmacybillDT.Rows(r)("Rettaxcr").ToString)
                                cesscr = Val(PharmacybillDT.Rows(r)("Cesscr").ToString) - Val(PharmacybillDT.Rows(r)("Retcesscr").ToString)
                                phrow("Noninsured") = phninsured
                                phrow("Instax") = taxcr
                                phrow("Noninstax") = taxch
                                phrow("Inscess") = cesscr
                                phrow("Noninscess") = cessch
                                ' Patient tax is charge-side tax plus cess, and credit tax is
                                ' credit-side tax plus cess; for example, taxch 15 and cessch 5
                                ' give ptpayTax 20.
                                If ShoudCollectTax = "Y" Then
                                    phrow("ptpayTax") = Decimal.Add(taxch, cessch)
                                    phrow("creditamtTax") = Decimal.Add(taxcr, cesscr)
                                Else
                                    phrow("ptpayTax") = "0.00"
                                    phrow("creditamtTax") = "0.00"
                                End If


                                ' Continuing the example, Ptpay 300 and Retptpay 50 give ptpays
                                ' 250 and ptpay 270 with that tax. creditamt is netamnt 720 − 250
                                ' plus credit tax.
                                ptpays = Val(PharmacybillDT.Rows(r)("Ptpay").ToString) - Val(PharmacybillDT.Rows(r)("Retptpay").ToString)

                                phrow("ptpay") = Val(PharmacybillDT.Rows(r)("Ptpay").ToString) - Val(PharmacybillDT.Rows(r)("Retptpay").ToString) + Val(phrow("ptpayTax"))
                                phrow("creditamt") = Val(phrow("netamnt")) - ptpays + Val(phrow("creditamtTax"))
                                phrow("Retgross") = Val(PharmacybillDT.Rows(r)("Retgross").ToString)
                                phrow("Retdiscount") = Val(PharmacybillDT.Rows(r)("Retdiscount").ToString)
                                noninsureds = noninsureds + Val(phninsured)
                                If Val(phrow("Grossamnt")) > 0 Then
                                    firstdt.Rows.Add(phrow)
                                    slnoo = slnoo + 1
                                End If
                            Next
                        End If
                        If hidmode.Value = "E" Then
                            surgothrDT = objdisbil.GET_surgeryotherDATA(hidipno.Value, hddmcslnoforprint.Value)
                        Else
                            surgothrDT = objdisbil.GET_surgeryotherDATA(hidipno.Value, "")
                        End If

                        For J = 0 To surgothrDT.Rows.Count - 1
                            ninsured = 0
                            Dim maindrrow As DataRow
                            maindrrow = firstdt.NewRow
                            maindrrow("Slno") = slnoo
                            maindrrow("Category") = surgothrDT.Rows(J)("PCC_DESC").ToString
                            maindrrow("CategoryCode") = surgothrDT.Rows(J)("PC_CODE").ToString
                            maindrrow("Grossamnt") = Convert.ToDouble(surgothrDT.Rows(J)("PDN_AMOUNT").ToString) + Convert.ToDouble(surgothrDT.Rows(J)("SRN_DISCOUNT").ToString)
                            maindrrow("discount") = surgothrDT.Rows(J)("SRN_DISCOUNT").ToString
                            maindrrow("retamnt") = "0.00"
                            maindrrow("netamnt") = Val(surgothrDT.Rows(J)("PDN_AMOUNT").ToString)
                            maindrrow("RIN_COPAYMENT") = surgothrDT.Rows(J)("RPN_COPAYMENT").ToString
                            maindrrow("RIN_DISPER") = "0.00"
                            maindrrow("RIN_MODULESLNO") = surgothrDT.Rows(J)("SR_SLNO").ToString
                            maindrrow("RIN_RATE") = surgothrDT.Rows(J)("SRN_RATE").ToString
                            maindrrow("rpcscheme") = surgothrDT.Rows(J)("RPC_SCHEME").ToString
                            maindrrow("RMC_OCCUPBY") = "P"
                            maindrrow("rictype") = "SUG"
                            If ShoudCollectTax = "Y" Then
                                maindrrow("ptpayTax") = surgothrDT.Rows(J)("Taxch").ToString
                                maindrrow("creditamtTax") = surgothrDT.Rows(J)("Taxcr").ToString
                            Else
                                maindrrow("ptpayTax") = "0.00"
                                maindrrow("creditamtTax") = "0.00"
                            End If
                            ' Under a scheme (rpcscheme "Y"), the patient pays only the copayment
                            ' plus tax and the rest becomes credit. Otherwise the full net is
                            ' patient pay and also counts as non-insured, so creditamt reduces to
                            ' the credit tax alone. Example: net 4000 with copay 800 under a
                            ' scheme gives ptpay 800 plus tax and creditamt 3200 plus credit tax.
                            If maindrrow("rpcscheme") = "Y" Then
                                ptpays = Val(maindrrow("RIN_COPAYMENT"))
                                ' RIN_COPAYMENT is a text column. Adding a number to it makes VB
                                ' convert the text to a number first, so the copayment must be
                                ' numeric here.
                                maindrrow("ptpay") = maindrrow("RIN_COPAYMENT") + Val(maindrrow("ptpayTax"))
                            Else
                                ninsured = Val(surgothrDT.Rows(J)("PDN_AMOUNT").ToString)
                                noninsureds = noninsureds + Val(ninsured)
                                ptpays = Val(surgothrDT.Rows(J)("PDN_AMOUNT").ToString)
                                maindrrow("ptpay") = Val(surgothrDT.Rows(J)("PDN_AMOUNT").ToString) + Val(maindrrow("ptpayTax"))
                                maindrrow("Noninsured") = ninsured
                            End If
                            maindrrow("creditamt") = Val(maindrrow("netamnt")) - ptpays + Val(maindrrow("creditamtTax"))

                            firstdt.Rows.Add(maindrrow)
                            slnoo = slnoo + 1
                        Next

                        If hidmode.Value = "E" Then
                            surgdetlDT = objdisbil.GET_patsurdetldata(hidipno.Value, hddmcslnoforprint.Value)
                        Else
                            surgdetlDT = objdisbil.GET_patsurdetldata(hidipno.Value, "")
                        End If

                        ' Surgery detail lines take net as SRN_AMOUNT minus SRN_DISCOUNT and
                        ' follow the same scheme split. Without a scheme the whole net is patient
                        ' pay and non-insured.
                        For K = 0 To surgdetlDT.Rows.Count - 1
                            ninsured = 0
                            Dim pdrow As DataRow
                            pdrow = firstdt.NewRow
                            pdrow("Slno") = slnoo
                            pdrow("Category") = surgdetlDT.Rows(K)("PCC_DESC").ToString
                            pdrow("CategoryCode") = surgdetlDT.Rows(K)("PC_CODE").ToString
                            pdrow("Grossamnt") = Val(surgdetlDT.Rows(K)("SRN_AMOUNT"))
                            pdrow("discount") = surgdetlDT.Rows(K)("SRN_DISCOUNT").ToString
                            pdrow("retamnt") = "0.00"
                            pdrow("netamnt") = Val(pdrow("Grossamnt")) - Val(pdrow("discount"))
                            pdrow("RIN_COPAYMENT") = surgdetlDT.Rows(K)("RPN_COPAYMENT").ToString
                            pdrow("RIN_DISPER") = "0.00"
                            pdrow("RIN_MODULESLNO") = surgdetlDT.Rows(K)("SR_SLNO").ToString
                            pdrow("RIN_RATE") = "0.00"
                            pdrow("rpcscheme") = surgdetlDT.Rows(K)("RPC_SCHEME").ToString
                            pdrow("RMC_OCCUPBY") = "P"
                            pdrow("rictype") = "SUG"
                            If ShoudCollectTax = "Y" Then
                                pdrow("ptpayTax") = surgdetlDT.Rows(K)("TAXCH").ToString
                                pdrow("creditamtTax") = surgdetlDT.Rows(K)("TAXCR").ToString
                            Else
                                pdrow("ptpayTax") = "0.00"
                                pdrow("creditamtTax") = "0.00"
                            End If
                            If pdrow("rpcscheme") = "Y" Then
                                ptpays = Val(pdrow("RIN_COPAYMENT"))
                                pdrow("ptpay") = pdrow("RIN_COPAYMENT") + Val(pdrow("ptpayTax"))
                            Else
                                ninsured = Val(pdrow("Grossamnt")) - Val(pdrow("discount"))
                                noninsureds = noninsureds + Val(ninsured)
                                ptpays = Val(pdrow("Grossamnt")) - Val(pdrow("discount"))
                                pdrow("ptpay") = Val(pdrow("Grossamnt")) - Val(pdrow("discount")) + Val(pdrow("ptpayTax"))
                                pdrow("Noninsured") = ninsured
                            End If
                            pdrow("creditamt") = Val(pdrow("netamnt")) - ptpays + Val(pdrow("creditamtTax"))

                            firstdt.Rows.Add(pdrow)
                            slnoo = slnoo + 1

                        Next

                        If hidmode.Value = "E" Then
                            patsurgDT = objdisbil.GET_patsurgDATA(hidipno.Value, hddmcslnoforprint.Value)
                        Else
                            patsurgDT = objdisbil.GET_patsurgDATA(hidipno.Value, "")
                        End If
                        ' Each surgery row can yield two lines: an operation charge when
                        ' SRN_OPERATION is above zero and a theatre charge when SRN_THEATER is
                        ' above zero, with empty values read as 0. Their category text and codes
                        ' come from the first ipparamDT row: OPERDESC/IPC_OPER and
                        ' THERDESC/IPC_THER.
                        For i = 0 To patsurgDT.Rows.Count - 1
                            ninsured = 0
                            If Val(IIf(patsurgDT.Rows(i)("SRN_OPERATION").ToString = "", "0", patsurgDT.Rows(i)("SRN_OPERATION").ToString)) > 0 Then
                                Dim opdrow As DataRow
                                opdrow = firstdt.NewRow
                                opdrow("Slno") = slnoo
                                opdrow("Category") = ipparamDT.Rows(0)("OPERDESC").ToString
                                opdrow("CategoryCode") = ipparamDT.Rows(0)("IPC_OPER").ToString
                                opdrow("Grossamnt") = Val(patsurgDT.Rows(i)("SRN_OPERATION"))
                                opdrow("discount") = patsurgDT.Rows(i)("SRN_OPERDIS")
                                opdrow("retamnt") = "0.00"
                                ' Example: SRN_OPERATION 5000 and SRN_OPERDIS 500 give net 4500.
                                ' Without a scheme, ptpay is 4500 plus patient tax and creditamt
                                ' is only the credit tax. With a scheme and copay 900, ptpay is
                                ' 900 plus tax and creditamt is 3600 plus credit tax.
                                opdrow("netamnt") = Val(patsurgDT.Rows(i)("SRN_OPERATION")) - Val(patsurgDT.Rows(i)("SRN_OPERDIS"))
                                opdrow("RIN_COPAYMENT") = patsurgDT.Rows(i)("SRN_OPERCOPAYAMT").ToString
                                opdrow("RIN_DISPER") = patsurgDT.Rows(i)("SRN_OPERDISPER").ToString
                                opdrow("rpcscheme") = patsurgDT.Rows(i)("SRN_OPERSCHEME").ToString
                                opdrow("RMC_OCCUPBY") = "P"
                                opdrow("rictype") = "SUG"
                                If ShoudCollectTax = "Y" Then
                                    opdrow("ptpayTax") = patsurgDT.Rows(i)("Opertaxch").ToString
                                    opdrow("creditamtTax") = patsurgDT.Rows(i)("Opertaxcr").ToString
                                Else
                                    opdrow("ptpayTax") = "0.00"
                                    opdrow("creditamtTax") = "0.00"
                                End If
                                If opdrow("rpcscheme") = "Y" Then
                                    ptpays = Val(opdrow("RIN_COPAYMENT"))
                                    opdrow("ptpay") = opdrow("RIN_COPAYMENT") + Val(opdrow("ptpayTax"))
                                Else
                                    ninsured = Val(patsurgDT.Rows(i)("SRN_OPERATION")) - Val(patsurgDT.Rows(i)("SRN_OPERDIS"))
                                    noninsureds = noninsureds + Val(ninsured)
                                    ptpays = Val(patsurgDT.Rows(i)("SRN_OPERATION")) - Val(patsurgDT.Rows(i)("SRN_OPERDIS"))
                                    opdrow("ptpay") = Val(patsurgDT.Rows(i)("SRN_OPERATION")) - Val(patsurgDT.Rows(i)("SRN_OPERDIS")) + Val(opdrow("ptpayTax"))
                                    opdrow("Noninsured") = ninsured
                                End If

                                opdrow("creditamt") = Val(opdrow("netamnt")) - ptpays + Val(opdrow("creditamtTax"))
                                firstdt.Rows.Add(opdrow)
                                slnoo = slnoo + 1
                            End If
                            ' ninsured is reset between the operation and theatre lines, so the
                            ' theatre line does not carry the operation's non-insured amount.
                            ninsured = 0
                            '------------------Theater Details------------------------'
                            If Val(IIf(patsurgDT.Rows(i)("SRN_THEATER").ToString = "", "0", patsurgDT.Rows(i)("SRN_THEATER").ToString)) > 0 Then
                                Dim thdrow As DataRow
                                thdrow = firstdt.NewRow
                                thdrow("Slno") = slnoo
                                thdrow("Category") = ipparamDT.Rows(0)("THERDESC").ToString
                                thdrow("CategoryCode") = ipparamDT.Rows(0)("IPC_THER").ToString
                                thdrow("Grossamnt") = Val(patsurgDT.Rows(i)("SRN_THEATER"))
                                thdrow("discount") = patsurgDT.Rows(i)("SRN_THEARDIS")
                                thdrow("retamnt") = "0.00"
                                thdrow("netamnt") = Val(patsurgDT.Rows(i)("SRN_THEATER")) - Val(patsurgDT.Rows(i)("SRN_THEARDIS"))
                                thdrow("RIN_COPAYMENT") = patsurgDT.Rows(i)("SRN_THERCOPAYAMT").ToString
                                thdrow("RIN_DISPER") = patsurgDT.Rows(i)("SRN_THEARDISPER").ToString
                                thdrow("rpcscheme") = patsurgDT.Rows(i)("SRN_THERSCHEME").ToString
                                thdrow("RMC_OCCUPBY") = "P"
                                thdrow("rictype") = "SUG"

                                If ShoudCollectTax = "Y" Then
                                    thdrow("ptpayTax") = patsurgDT.Rows(i)("Theattaxch").ToString
                                    thdrow("creditamtTax") = patsurgDT.Rows(i)("Theattaxcr").ToString
                                Else
                                    thdrow("ptpayTax") = "0.00"
                                    thdrow("creditamtTax") = "0.00"
                                End If
                                If thdrow("rpcscheme") = "Y" Then
                                    ptpays = Val(thdrow("RIN_COPAYMENT"))
                                    thdrow("ptpay") = thdrow("RIN_COPAYMENT") + Val(thdrow("ptpayTax"))
                                Else
                                    ninsured = Val(patsurgDT.Rows(i)("SRN_THEATER")) - Val(patsurgDT.Rows(i)("SRN_THEARDIS"))
                                    noninsureds = noninsureds + Val(ninsured)
                                    ptpays = Val(patsurgDT.Rows(i)("SRN_THEATER")) - Val(patsurgDT.Rows(i)("SRN_THEARDIS"))
                                    thdrow("ptpay") = Val(patsurgDT.Rows(i)("SRN_THEATER")) - Val(patsurgDT.Rows(i)("SRN_THEARDIS")) + Val(thdrow("ptpayTax"))
                                    thdrow("Noninsured") = ninsured
                                End If
                                thdrow("creditamt") = Val(thdrow("netamnt")) - ptpays + Val(thdrow("creditamtTax"))
                                firstdt.Rows.Add(thdrow)
                                slnoo = slnoo + 1
                            End If
                        Next

                        ' hasOtherCharges is captured before any room-rent row is added. It lets
                        ' zero-amount room rows through only when the bill has no other line at
                        ' all, so a stay with only zero-rent rooms still lists them.
                        Dim hasOtherCharges As Boolean = False
                        If firstdt.Rows.Count > 0 Then
                            hasOtherCharges = True
                        End If
                        If rptPtRoomSearch.Items.Count > 0 Then
                            ' Room rent is driven by the room repeater. Each repeater row supplies
                            ' the room type code, room serial and occupant code for
                            ' GET_ROOMRENTDATA, and the days typed in its lblDays textbox multiply
                            ' the daily amount. The days text goes through CDbl, so an empty or
                            ' non-numeric entry throws.
                            For d = 0 To rptPtRoomSearch.Items.Count - 1
                                Dim rmcode As String = CType(rptPtRoomSearch.Items(d).FindControl("hfRtCode"), HtmlInputHidden).Value
                                Dim rmslno As String = CType(rptPtRoomSearch.Items(d).FindControl("hidrmslno"), HtmlInputHidden).Value
                                Dim occupby As String = CType(rptPtRoomSearch.Items(d).FindControl("hFoccupBy"), HtmlInputHidden).Value
                                RoomRentDT = objdisbil.GET_ROOMRENTDATA(hidipno.Value, rmcode, rmslno, occupby)
                                For k = 0 To RoomRentDT.Rows.Count - 1
                                    ninsured = 0
                                    Dim rmrow As DataRow
                                    rmrow = firstdt.NewRow
                                    rmrow("Slno") = slnoo
                                    rmrow("Category") = RoomRentDT.Rows(k)("PCC_DESC").ToString
                                    rmrow("CategoryCode") = RoomRentDT.Rows(k)("PC_CODE").ToString
                                    Dim dytext As String = CType(rptPtRoomSearch.Items(d).FindControl("lblDays"), System.Web.UI.WebControls.TextBox).Text
                                    rmrow("Grossamnt") = FormatNumber((CDbl(dytext) * Val(RoomRentDT.Rows(k)("RDN_AMOUNT").ToString)), decimalcount)
                                    ' The base discount is days × daily amount × RDN_DISCOUNTPER /
                                    ' 100. For 2 days at 400 with 10 percent: gross 800, discount
                                    ' 80, net 720.
                                    rmrow("discount") = CDbl(dytext) * Val(RoomRentDT.Rows(k)("RDN_AMOUNT").ToString) * Val(RoomRentDT.Rows(k)("RDN_DISCOUNTPER").ToString) / 100
                                    rmrow("retamnt") = "0.00"
                                    rmrow("netamnt") = Val(rmrow("Grossamnt")) - Val(rmrow("discount"))
                                    rmrow("RIN_DISPER") = RoomRentDT.Rows(k)("RDN_DISCOUNTPER").ToString
                                    rmrow("RIN_MODULESLNO") = RoomRentDT.Rows(k)("RM_SLNO").ToString
                                    rmrow("RIN_RATE") = "0.00"
                                    rmrow("rpcscheme") = RoomRentDT.Rows(k)("RPC_SCHEME").ToString
                                    rmrow("RMC_OCCUPBY") = "P"
                                    rmrow("rictype") = "ROM"
                                    Dim copayPer As Object
                                    copayPer = IIf(IsDBNull(RoomRentDT.Rows(k)("IP_COPAYMENTOER")), "0.00", RoomRentDT.Rows(k)("IP_COPAYMENTOER"))
                                    Dim RmcopayAmt As Object
                                    ' hfcopabased picks the copay base, using copay percent
                                    ' IP_COPAYMENTOER (null reads as 0). With 20 percent: "G" puts
                                    ' copay on gross, 800 × 20% = 160. "D" puts copay on gross,
                                    ' then recomputes the discount on gross minus copay, (800 −
                                    ' 160) × 10% = 64, net 736. Any other value, including empty,
                                    ' puts copay on net, 720 × 20% = 144.
                                    If hfcopabased.Value = "G" Then
                                        RmcopayAmt = Val(rmrow("Grossamnt")) * Val(copayPer) / 100
                                    ElseIf hfcopabased.Value = "D" Then
                                        RmcopayAmt = Val(rmrow("Grossamnt")) * Val(copayPer) / 100
                                        rmrow("discount") = (Val(rmrow("Grossamnt") - RmcopayAmt)) * Val(RoomRentDT.Rows(k)("RDN_DISCOUNTPER").ToString) / 100
                                        rmrow("netamnt") = Val(rmrow("Grossamnt")) - Val(rmrow("discount"))
                                    Else
                                        RmcopayAmt = Val(rmrow("netamnt")) * Val(copayPer) / 100
                                    End If

                                    ' Room-rent tax is taken only when tax is collected and the
                                    ' include-tax box is ticked. Otherwise both room tax amounts
                                    ' are 0.00, even with tax enabled.
                                    If ShoudCollectTax = "Y" And chkIncludeTax.Checked Then
                                        rmrow("ptpayTax") = RoomRentDT.Rows(k)("Tottaxch").ToString
                                        rmrow("creditamtTax") = RoomRentDT.Rows(k)("Tottaxcr").ToString
                                    Else
                                        rmrow("ptpayTax") = "0.00"
                                        rmrow("creditamtTax") = "0.00"
                                    End If
                                    ' RPC_SCHEME "N" makes the whole room net patient pay and
                                    ' non-insured. Any other value charges the patient only the
                                    ' copay computed above, and net minus copay plus credit tax
                                    ' becomes credit.
                                    If RoomRentDT.Rows(k)("RPC_SCHEME").ToString = "N" Then
                                        ptpays = Val(rmrow("netamnt"))
                                        rmrow("ptpay") = Val(rmrow("netamnt")) + Val(rmrow("ptpayTax"))
                                        ninsured = Val(rmrow("netamnt"))
                                        noninsureds = noninsureds + ninsured
                                    Else
                                        ptpays = RmcopayAmt
                                        rmrow("ptpay") = RmcopayAmt + Val(rmrow("ptpayTax"))
                                    End If


                                    ' RIN_COPAYMENT gets the computed copay even for "N" rooms, so
                                    ' it still feeds the copay totals below.
                                    rmrow("RIN_COPAYMENT") = RmcopayAmt
                                    rmrow("creditamt") = Val(rmrow("netamnt")) - ptpays + Val(rmrow("creditamtTax"))
                                    rmrow("Noninsured") = ninsured


                                    rmrow("Instax") = "0.00"
                                    rmrow("Noninstax") = "0.00"
                                    rmrow("Inscess") = "0.00"
                                    rmrow("Noninscess") = "0.00"
                                    rmrow("Retgross") = "0.00"
                                    rmrow("Retdiscount") = "0.00"

                                    If Val(rmrow("Grossamnt")) > 0 Or hasOtherCharges = False Then
                                        firstdt.Rows.Add(rmrow)
                                        slnoo = slnoo + 1
                                    End If

                                Next
                            Next
                        End If

                        '-----------------------Display Grid view-------------------------'
                        ninsured = "0"


                        ' catwisetotal is the grid source: one row per category, plus a header row
                        ' per charge type when chkCategoryTotal is ticked. Its amount columns are
                        ' Double, while Slno and CategoryCode are text, so header rows can carry
                        ' them empty.
                        Dim catwisetotal As New DataTable
                        catwisetotal.Columns.Add("Slno")
                        catwisetotal.Columns.Add("Category")
                        catwisetotal.Columns.Add("CategoryCode")
                        catwisetotal.Columns.Add("Grossamnt", GetType(Double))
                        catwisetotal.Columns.Add("discount", GetType(Double))
                        catwisetotal.Columns.Add("retamnt", GetType(Double))
                        catwisetotal.Columns.Add("netamnt", GetType(Double))
                        catwisetotal.Columns.Add("creamnt", GetType(Double))
                        catwisetotal.Columns.Add("ptpayTax", GetType(Double))
                        catwisetotal.Columns.Add("creditamtTax", GetType(Double))
                        catwisetotal.Columns.Add("ptpay", GetType(Double))
                        catwisetotal.Columns.Add("pkgamnt", GetType(Double))
                        catwisetotal.Columns.Add("Noninsured", GetType(Double))
                        catwisetotal.Columns.Add("CopayAmt", GetType(Double))
                        catwisetotal.Columns.Add("RicType")


                        Dim ctslno As Integer = 1

                        Dim Catwisertotal As Boolean
                        divCatwiseTotal.Visible = True
                        Catwisertotal = chkCategoryTotal.Checked
                        Dim objlast As DataTable
                        ' The distinct key list sets both the grouping and the row order. Ticked:
                        ' distinct (rictype, CategoryCode) pairs, so a code used by two types
                        ' yields two rows. Unticked: distinct CategoryCode only, so all lines
                        ' sharing a code merge whatever their type.
                        If Catwisertotal = True Then
                            objlast = firstdt.DefaultView.ToTable(True, "rictype", "CategoryCode")
                        Else
                            objlast = firstdt.DefaultView.ToTable(True, "CategoryCode")
                        End If

                        Dim actualamnt As Decimal = 0

                        Dim ctlast As String = ""
                        Dim grossamount, discount, netamount, retamount As Decimal
                        ' For each distinct key, every firstdt row is scanned and the matching
                        ' amounts are summed. When not grouping by type, ctct and ctfirst both
                        ' stay "", so only the code has to match. ctDesc and ctcode take the last
                        ' matching row's values.
                        For v = 0 To objlast.Rows.Count - 1
                            grossamount = 0
                            discount = 0
                            netamount = 0
                            retamount = 0
                            Dim ctDesc As String = ""
                            Dim ctcode As String = ""
                            Dim patpays As Decimal = 0
                            Dim noninsurd As Decimal = 0
                            Dim copayamount As Decimal = 0
                            Dim creditamount As Decimal = 0
                            Dim ptpayTax As Decimal = 0
                            Dim creditamtTax As Decimal = 0
                            Dim ctct As String = ""
                            If Catwisertotal = True Then
                                ctct = objlast.Rows(v)("RicType")
                            End If
                            For r = 0 To firstdt.Rows.Count - 1
                                Dim ctfirst As String = ""
                                If Catwisertotal = True Then
                                    ctfirst = firstdt.Rows(r)("rictype")
                                End If
                                If firstdt.Rows(r)("CategoryCode").ToString = objlast.Rows(v)("CategoryCode").ToString And ctct = ctfirst Then
                                    grossamount = grossamount + Val(firstdt.Rows(r)("Grossamnt").ToString)
                                    discount = discount + Val(firstdt.Rows(r)("discount").ToString)
                                    netamount = netamount + Val(firstdt.Rows(r)("netamnt").ToString)
                                    patpays = patpays + Val(firstdt.Rows(r)("ptpay").ToString)
                                    retamount = retamount + Val(firstdt.Rows(r)("retamnt").ToString)

                                    ctDesc = firstdt.Rows(r)("Category").ToString
                                    creditamount = creditamount + Val(IIf(IsDBNull(firstdt.Rows(r)("creditamt")), "0", (firstdt.Rows(r)("creditamt"))))
                                    ' actualamnt sums copayment across all categories for
                                    ' txtcopaymnt and hidCopay, while copayamount is the
                                    ' per-category copay shown in that category's row.
                                    If firstdt.Rows(r)("RIN_COPAYMENT") <> "" Then
                                        actualamnt = actualamnt + Val(IIf(IsDBNull(firstdt.Rows(r)("RIN_COPAYMENT")), "0", (firstdt.Rows(r)("RIN_COPAYMENT"))))
                                        copayamount = copayamount + Val(IIf(IsDBNull(firstdt.Rows(r)("RIN_COPAYMENT")), "0", (firstdt.Rows(r)("RIN_COPAYMENT"))))
                                    End If
                                    ctcode = firstdt.Rows(r)("CategoryCode").ToString
                                    noninsurd = noninsurd + Val(IIf(IsDBNull(firstdt.Rows(r)("Noninsured")), "0", (firstdt.Rows(r)("Noninsured"))))
                                    ptpayTax = ptpayTax + Val(IIf(IsDBNull(firstdt.Rows(r)("ptpayTax")), "0", (firstdt.Rows(r)("ptpayTax"))))
                                    creditamtTax = creditamtTax + Val(IIf(IsDBNull(firstdt.Rows(r)("creditamtTax")), "0", (firstdt.Rows(r)("creditamtTax"))))

                                End If
                            Next
                            ' ViewState and txtnoninsured get the same values on every pass and
                            ' end holding the full line table and the overall non-insured total.
                            ' They are not written at all when firstdt has no rows.
                            ViewState("firstdt") = firstdt
                            txtnoninsured.Value = noninsureds

                            Dim cr As DataRow
                            ' A header row is added whenever the key's type differs from the
                            ' previous key's type. Lines were appended one source at a time, so
                            ' each type's keys come together and get one header. ctlast starts as
                            ' "", so no header appears when grouping is off.
                            If ctlast <> ctct Then

                                cr = catwisetotal.NewRow

                                If ctct = "SUG" Then
                                    cr("Category") = "Surgery"
                                ElseIf ctct = "ROM" Then
                                    cr("Category") = "Room Rent"
                                ElseIf ctct = "SVR" Then
                                    cr("Category") = "Service"
                                ElseIf ctct = "IPV" Then
                                    cr("Category") = "Visit"
                                ElseIf ctct = "BIL" Then
                                    cr("Category") = "Procedure Bills"
                                ElseIf ctct = "PHY" Then
                                    cr("Category") = "Pharmacy Bills"
                                End If

                                cr("Slno") = ""
                                cr("CategoryCode") = ""
                                ' Header totals cover the whole type through DataTable.Compute,
                                ' with gross shown net of returns; pharmacy gross 1000 with
                                ' returns 200 shows 800. Compute gives DBNull when nothing
                                ' matches, and appending "" lets Val read it as 0.
                                cr("Grossamnt") = Val(firstdt.Compute("sum(Grossamnt)-sum(retamnt)", "rictype='" & ctct & "'") & "")
                                cr("discount") = Val(firstdt.Compute("sum(discount)", "rictype='" & ctct & "'") & "")
                                cr("netamnt") = Val(firstdt.Compute("sum(netamnt)", "rictype='" & ctct & "'") & "")
                                If ShoudCollectTax = "Y" Then
                                    cr("ptpayTax") = Val(firstdt.Compute("sum(ptpayTax)", "rictype='" & ctct & "'") & "")
                                    cr("creditamtTax") = Val(firstdt.Compute("sum(creditamtTax)", "rictype='" & ctct & "'") & "")
                                Else
                                    cr("ptpayTax") = 0
                                    cr("creditamtTax") = 0
                                End If

                                cr("retamnt") = Val(firstdt.Compute("sum(retamnt)", "rictype='" & ctct & "'") & "")

                                cr("ptpay") = Val(firstdt.Compute("sum(ptpay)", "rictype='" & ctct & "'") & "")
                                If cmbtype.SelectedValue = "C" Then
                                    cr("creamnt") = 0
                                Else
                                    cr("creamnt") = Val(firstdt.Compute("sum(creditamt)", "rictype='" & ctct & "'") & "")
                                End If
                                cr("creamnt") = Val(firstdt.Compute("sum(creditamt)", "rictype='" & ctct & "'") & "")
                                cr("pkgamnt") = 0
                                ' Header rows carry 0 for package, non-insured and copay amounts.
                                cr("Noninsured") = 0
                                cr("CopayAmt") = 0
                                If Catwisertotal = True Then cr("RicType") = ctct
                                catwisetotal.Rows.Add(cr)
                            End If
                            Dim maincr As DataRow

                            maincr = catwisetotal.NewRow
                            maincr("Slno") = ctslno
                            maincr("Category") = ctDesc
                            maincr("CategoryCode") = ctcode
                            ' Category rows show gross minus returns and keep the separately
                            ' summed return in retamnt, matching the header figure.
                            maincr("Grossamnt") = grossamount - retamount
                            maincr("discount") = discount
                            maincr("netamnt") = netamount
                            maincr("retamnt") = retamount
                            maincr("ptpay") = patpays
                            If cmbtype.SelectedValue = "C" Then
                                maincr("creamnt") = 0
                            Else
                                maincr("creamnt") = creditamount
                            End If

                            maincr("creamnt") = creditamount
                            If ShoudCollectTax = "Y" Then
                                maincr("ptpayTax") = ptpayTax
                                maincr("creditamtTax") = creditamtTax
                            Else
                                maincr("ptpayTax") = "0.00"
                                maincr("creditamtTax") = "0.00"
                            End If
                            maincr("pkgamnt") = "0.00"
                            maincr("Noninsured") = noninsurd
                            maincr("CopayAmt") = copayamount.ToString
                            If Catwisertotal = True Then maincr("RicType") = ctct
                            catwisetotal.Rows.Add(maincr)
                            ctslno = ctslno + 1
                            ctlast = ctct
                        Next

                        ' The overall copay, advance and non-insured totals go into hidden fields,
                        ' and the grid is bound before CalculateAmount is called.
                        txtcopaymnt.Value = actualamnt
                        rptcrdetails.DataSource = catwisetotal
                        rptcrdetails.DataBind()

                        hidAdvance.Value = advance
                        hidNoninsured.Value = noninsureds
                        hidCopay.Value = actualamnt
                        CalculateAmount()
                    Else
                        _genFun.RunScript(Me, "ShowError('Warning','Patient already billed');", False)
                    End If
                Else
                    _genFun.RunScript(Me, "ShowError('Warning','Patient already discharged');", False)
                End If
            Else
                _genFun.RunScript(Me, "ShowError('Warning','Enter patient number');", False)
            End If

            ' Edit mode always locks the type dropdown. For a new bill it is locked only when the
            ' type is "R" and there is an insurance serial or a scheme code, and unlocked in every
            ' other case.
            If hidmode.Value = "E" Then
                cmbtype.Enabled = False
            Else
                If cmbtype.SelectedValue = "R" And (hidinslno.Value <> "" Or hidsccode.Value <> "") Then
                    cmbtype.Enabled = False
                Else
                    cmbtype.Enabled = True
                End If
            End If

            ' This script runs after both successful and warning outcomes to resize the page, hide
            ' the loading overlay and format lab details. Only the early status exit or an
            ' exception skips it.
            _genFun.RunScript(Me, "adjheight();$('#divLoading').css('display', 'none');FormatLabDetail();", False)
            ' The recalculation prompt appears only for new bills whose insurance row asked for
            ' it.
            If Rcrequired And hidmode.Value <> "E" Then
                _genFun.RunScript(Me, "ShowRecalculation();", False)
            End If

            'Account posting details
            Dim pstprm As String = "N"
            ' hdnDailyPost defaults to "N" and stays that way unless credit posting is enabled for
            ' the head office.
            hdnDailyPost.Value = "N"
            pstprm = _BillBLL.GetIPCreditPostingParam(Session("HoCode"))
            If pstprm = "Y" Then
                Dim pstdt As New DataTable
                Dim billdyBll As New BillingBLL
                pstdt = billdyBll.GetAccountPostDetails(Session("HoCode"))
                Dim lbpflg As String = ""
                Dim lbdt As String = ""
                Dim phbpflg As String = ""
                Dim phbpdt As String = ""
                Dim ipprflg As String = ""
                Dim ipprdt As String = ""
                Dim postdate As New DateTime
                Dim admitdate As New DateTime
                If pstdt.Rows.Count > 0 Then
                    ' For each flag LBP, PBP and IPP, the POD_DATE of the last matching row is
                    ' kept. A flag missing from the table leaves its flag and date empty.
                    For i = 0 To pstdt.Rows.Count - 1
                        If pstdt.Rows(i)("POC_FLAG").ToString = "LBP" Then
                            lbpflg = pstdt.Rows(i)("POC_FLAG").ToString
                            lbdt = pstdt.Rows(i)("POD_DATE").ToString
                        End If
                        If pstdt.Rows(i)("POC_FLAG").ToString = "PBP" Then
                            phbpflg = pstdt.Rows(i)("POC_FLAG").ToString
                            phbpdt = pstdt.Rows(i)("POD_DATE").ToString
                        End If
                        If pstdt.Rows(i)("POC_FLAG").ToString = "IPP" Then
                            ipprflg = pstdt.Rows(i)("POC_FLAG").ToString
                            ipprdt = pstdt.Rows(i)("POD_DATE").ToString
                        End If
                    Next
                    ' admitdate and postdate start at DateTime.MinValue, and postdate is reused
                    ' for each of the three checks. hdnDailyPost becomes "Y" when any flag is
                    ' present and the admission date is on or before that flag's posting date.
                    _genFun.ConvertToDate(txtadmdate.Value, admitdate, "dd/MM/yyyy")
                    _genFun.ConvertToDate(lbdt, postdate, "dd/MM/yyyy")
                    If lbpflg = "LBP" And admitdate <= postdate Then
                        hdnDailyPost.Value = "Y"
                    End If
                    _genFun.ConvertToDate(phbpdt, postdate, "dd/MM/yyyy")
                    If phbpflg = "PBP" And admitdate <= postdate Then
                        hdnDailyPost.Value = "Y"
                    End If
                    _genFun.ConvertToDate(ipprdt, postdate, "dd/MM/yyyy")
                    If ipprflg = "IPP" And admitdate <= postdate Then
                        hdnDailyPost.Value = "Y"
                    End If

                End If
            End If
        Catch ex As Exception
            ' Exceptions are logged with the method name and request URL and are not rethrown;
            ' the user is told the bill could not be loaded.
            _genFun.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + Current.Request.RawUrl, ex, "", "")
            _genFun.RunScript(Me, "ShowError('Warning','The bill could not be loaded.');", False)
        End Try
    End Sub

#End Region

End Class
