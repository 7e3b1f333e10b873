' Sets up the inpatient bill edit page on every request. It queues client scripts, reads the
' hospital's decimal precision and tax settings into hidden fields, and writes today's date into
' txtcaldate. On the first request only, it also fills the date boxes and the discount authority,
' scheme, client and bill type dropdowns. Later in the method, those hidden values decide whether
' the tax columns and the include-tax checkbox are shown, and other hidden flags decide which
' optional panels a script reveals.
Imports Cylaza.Mediware.CAS.Domain
Imports Cylaza.Mediware.CAS.Core
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Globalization

Partial Public Class IP_InpatientBillEdit
    Inherits System.Web.UI.Page

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim dr As DataRow
        Dim dt As DataTable, dt1 As DataTable, dtAuth As DataTable, dtstaffcreditcustomer As DataTable, dtscheme As DataTable
        _genFun.RunScript(Me, "setPageNation2();", True)
        _genFun.RunScript(Me, "setDataTable();", True)
        _genFun.RunScript(Me, "dateload();", True)
        ' Invariant culture keeps the slashes literal whatever the server culture is.
        Me.txtcaldate.Value = System.DateTime.Today.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture)
        Dim itemList As HospitalDto = New HospitalDto()
        Dim itemCol As HospitalBLL = New HospitalBLL
        Dim criteria = New Criteria
        ' Takes the first hospital record returned for an empty criteria.
        itemList = itemCol.Retrieve(criteria).ElementAtOrDefault(0)
        ' decimalcount is copied into hiddecimalcount further down so client scripts use the same
        ' rounding precision.
        decimalcount = Convert.ToDecimal(itemList.HospitalDecimal)
        Dim dtTaxSettings As DataTable = itemCol.GetTaxSettings(Session("HoCode"))
        ' If no tax settings row exists, hidTaxenabled keeps whatever value it already had, and
        ' the visibility check below treats any value other than N as enabled.
        If (Not IsNothing(dtTaxSettings) AndAlso dtTaxSettings.Rows.Count > 0) Then
            hidTaxenabled.Value = IIf(IsDBNull(dtTaxSettings.Rows(0)("MHC_GST")) = True, "N", dtTaxSettings.Rows(0)("MHC_GST"))
            hidTaxbasedon.Value = IIf(IsDBNull(dtTaxSettings.Rows(0)("MHC_TAXONNET")) = True, "N", dtTaxSettings.Rows(0)("MHC_TAXONNET"))
        End If
        _genFun.CheckSession()
        ' ipparamDT is kept in a field, and its slab-tax flag later decides whether the
        ' include-tax box starts checked.
        ipparamDT = objdisbil.GET_IPPARAMDATA(Session("HoCode").ToString())
        If ipparamDT.Rows.Count > 0 Then
            hidAlladvance.Value = IIf(IsDBNull(ipparamDT.Rows(0)("Ipc_Alladvance")) = True, "", ipparamDT.Rows(0)("Ipc_Alladvance"))
            hidTaxwithslab.Value = IIf(IsDBNull(ipparamDT.Rows(0)("Ipc_Taxwithslab")) = True, "", ipparamDT.Rows(0)("Ipc_Taxwithslab"))
        End If
        hiddecimalcount.Value = decimalcount
        If Not IsPostBack Then
            Me.txtdate.Value = DateTime.Today.ToString("dd/MM/yyyy")
            Me.txtadmdate.Value = DateTime.Today.ToString("dd/MM/yyyy")
            Me.txtdisdate.Value = DateTime.Today.ToString("dd/MM/yyyy")
            hidmode.Value = ""
            dtAuth = crobj.GetDiscountAuthority()
            Cmbdiscount.DataSource = dtAuth
            Cmbdiscount.DataTextField = dtAuth.Columns("DAC_DESC").ToString()
            Cmbdiscount.DataValueField = dtAuth.Columns("DA_CODE").ToString()
            Cmbdiscount.DataBind()
            ' Appending an empty item and selecting it means no discount authority is preselected.
            Cmbdiscount.Items.Add("")
            Cmbdiscount.Value = ""
            LoadAuthority(Session("UserCode").ToString)
            dtstaffcreditcustomer = objdisbil.GetStaffcreditcustomer()
            If dtstaffcreditcustomer.Rows.Count > 0 Then
                hdnopcpayroll.Value = dtstaffcreditcustomer.Rows(0)("OPC_PAYROLL").ToString()
            End If
            dtscheme = objdisbil.GetScheme()
            cmbscheme.DataSource = dtscheme
            cmbscheme.DataTextField = dtscheme.Columns("SCHEMENAME").ToString()
            cmbscheme.DataValueField = dtscheme.Columns("SCHEMECODE").ToString()
            cmbscheme.DataBind()
            ' The empty-valued first item lets a bill carry no scheme.
            cmbscheme.Items.Insert(0, New ListItem("--No Scheme--", ""))
            dt = _ipAdmissionBLL.GetCustomermulti("", Session("HoCode").ToString())
            With cmbclient
                .DataSource = dt
                .DataTextField = dt.Columns("CUC_NAME").ToString
                .DataValueField = dt.Columns("CU_CODE").ToString
                .DataBind()
                ' A value of "0" marks that no client has been chosen yet.
                .Items.Insert(0, New ListItem("--Select--", "0"))
            End With
            dt1 = _ipAdmissionBLL.GetIPParamVariable(Session("HoCode"))
            If dt1.Rows.Count > 0 Then
                Dim dtvalue As DataTable = New DataTable
                dtvalue.Columns.Add("desc")
                dtvalue.Columns.Add("value")
                ' Each enabled payment type adds one row, in the order Cash, Credit,
                ' Complimentary. For example, if cash and complimentary are Y and credit is N, the
                ' list holds C and M. If dt1 has no rows, cmbtype is not bound at all.
                If dt1.Rows(0)("IPC_CASHTYPE").ToString() = "Y" Then
                    dr = dtvalue.NewRow
                    dr("value") = "C"
                    dr("desc") = "Cash"
                    dtvalue.Rows.Add(dr)
                End If
                If dt1.Rows(0)("IPC_CREDITTYPE").ToString() = "Y" Then
                    dr = dtvalue.NewRow
                    dr("value") = "R"
                    dr("desc") = "Credit"
                    dtvalue.Rows.Add(dr)
                End If
                If dt1.Rows(0)("IPC_COMPLITYPE").ToString() = "Y" Then
                    dr = dtvalue.NewRow
                    dr("value") = "M"
                    dr("desc") = "Complimentary"
                    dtvalue.Rows.Add(dr)
                End If
                With cmbtype
                    .DataSource = dtvalue
                    .DataTextField = dtvalue.Columns("desc").ToString
                    .DataValueField = dtvalue.Columns("value").ToString
                    .DataBind()
                End With
            End If
            ' When opened with CallFrom=IPAPPROAXIMATE, the patient number from the query string
            ' is locked in, and the lookup handler is called directly to load that patient without
            ' a click.
            If Request("CallFrom") = "IPAPPROAXIMATE" Then
                txtPatientID.Value = Request("PtNo")
                txtPatientID.Disabled = True
                txtptIDserver_Click(sender, e)
            End If
        End If
        ' This runs on every request, because Visible set on the server is not kept as the user's
        ' input and must follow the current tax setting.
        If hidTaxenabled.Value <> "N" Then
            MainTOTPTPAYTAX.Visible = True
            MainTOTCREAMNTTAX.Visible = True
            tdPtpaytax.Visible = True
            tdCredittax.Visible = True
        Else
            MainTOTPTPAYTAX.Visible = False
            MainTOTCREAMNTTAX.Visible = False
            tdPtpaytax.Visible = False
            tdCredittax.Visible = False
        End If
        ' The checkbox appears only when tax is enabled and hidTaxreqd is Y. Its label is shown or
        ' hidden by script instead of on the server.
        If hidTaxenabled.Value <> "N" And hidTaxreqd.Value = "Y" Then
            ' With slab tax on, the box starts checked; on a postback it keeps the user's choice.
            If hidTaxwithslab.Value = "Y" And Not IsPostBack Then
                chkIncludeTax.Checked = True
            End If
            chkIncludeTax.Visible = True
            RunScript("$('#lblIncludeTax').removeAttr('style');", False)
        Else
            chkIncludeTax.Visible = False
            RunScript("$('#lblIncludeTax').attr('style','display:none');", False)
        End If
        ' Queued after the tax layout is settled, so number formatting applies to the final set of
        ' visible fields.
        _genFun.RunScript(Me, "FormatNumbers();", True)
        EditDelRights()
        ' Each Y flag queues a script that shows its panel. A flag with any other value leaves its
        ' panel as it was.
        If hidChangeRmcat.Value = "Y" Then
            _genFun.RunScript(Me, "$('#divchangeroom').css('display','block');", True)
        End If
        If hidChangeIns.Value = "Y" Then
            _genFun.RunScript(Me, "$('#divinsurance').css('display','block');", True)
        End If
        If hidChangeSch.Value = "Y" Then
            _genFun.RunScript(Me, "$('#divscheme').css('display','block');", True)
        End If
        If hidCoveredAll.Value = "Y" Then
            _genFun.RunScript(Me, "$('#divCoveredAll').css('display','block');", True)
        End If
    End Sub

End Class
