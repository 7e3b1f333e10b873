Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports System.Web.Services
Imports System.Web.Script.Services
Imports System.Web
Imports Cylaza.Mediware.CAS.Domain
Imports Cylaza.Mediware.CAS.Core
Imports System.Reflection

Partial Class IP_InpatientBillEdit
    Inherits System.Web.UI.Page

#Region "SAVE LAB BILL"
    ''' <summary>
    ''' Builds one BillEditDto per row of rptLabBills and saves them all in a single
    ''' SaveBillEditLabBill call. For each lab row the inner loop rebuilds the child list from every
    ''' row of rptLabBillBottom, so each header DTO carries the same full set of bottom rows. For
    ''' example, 3 lab bills and 4 bottom rows give 3 header DTOs, each with its own list of 4 child
    ''' DTOs.
    ''' </summary>
    Protected Sub btnLabSave_Click(sender As Object, e As System.EventArgs) Handles btnLabSave.Click

        Try
            Dim appLogData As New ApplogDto
            Dim insertBillEditDtolist As New List(Of BillEditDto)

            For j As Integer = 0 To rptLabBills.Items.Count - 1
                Dim billEditSaveDto As New BillEditDto
                Dim billEditSaveDtolist As New List(Of BillEditDto)

                ' Amounts are copied from the label text as it was last rendered; nothing is
                ' recalculated on the server before saving.
                billEditSaveDto.BMN_GROAMT = DirectCast(rptLabBills.Items(j).FindControl("lbGroAmnt"), Label).Text
                billEditSaveDto.BMN_NETAMT = DirectCast(rptLabBills.Items(j).FindControl("lbNetAmnt"), Label).Text
                billEditSaveDto.BMN_DISAMT = DirectCast(rptLabBills.Items(j).FindControl("lbDisAmnt"), Label).Text
                billEditSaveDto.RPN_PTPAYABLE = DirectCast(rptLabBills.Items(j).FindControl("lbPtPayable"), Label).Text
                billEditSaveDto.RPN_TOTCOPAYMENT = DirectCast(rptLabBills.Items(j).FindControl("lbTotCopayment"), Label).Text
                billEditSaveDto.BMN_CREDIT = DirectCast(rptLabBills.Items(j).FindControl("lbCredit"), Label).Text
                ' The collected amount is filled from the same lbPtPayable label as RPN_PTPAYABLE,
                ' so both fields carry the patient-payable figure.
                billEditSaveDto.BMN_COLLECTED = DirectCast(rptLabBills.Items(j).FindControl("lbPtPayable"), Label).Text
                billEditSaveDto.BMC_RECEDITED = "From Dischage Bill Edit"
                billEditSaveDto.BMC_SLNO = DirectCast(rptLabBills.Items(j).FindControl("hdLabBmcSlno"), HtmlInputHidden).Value
                billEditSaveDto.Pt_no = hidipno.Value
                ' If the session has expired, Session("HoCode") or Session("UserCode") is Nothing
                ' and ToString throws. The catch then logs it, nothing is saved and no message
                ' reaches the user.
                billEditSaveDto.MH_CODE = Session("HoCode").ToString()
                billEditSaveDto.UserCode = Session("UserCode").ToString()

                ' This lookup runs inside the loop, before the save that follows it, so APC_BEFORE
                ' holds the amount stored for this bill serial before this edit.
                Dim getData As String = _billEditBll.GetBillAmount(DirectCast(rptLabBills.Items(j).FindControl("hdLabBmcSlno"), HtmlInputHidden).Value)
                billEditSaveDto.APC_BEFORE = getData

                For k As Integer = 0 To rptLabBillBottom.Items.Count - 1
                    Dim billEditSaveDtoBottom As New BillEditDto
                    ' Unlike the header DTO, the hospital code is assigned here without ToString.
                    billEditSaveDtoBottom.MH_CODE = Session("HoCode")
                    billEditSaveDtoBottom.BMC_SLNO = DirectCast(rptLabBillBottom.Items(k).FindControl("hidBmcSlNo"), HtmlInputHidden).Value
                    billEditSaveDtoBottom.BMN_NETAMT = DirectCast(rptLabBillBottom.Items(k).FindControl("hidNetAmnt"), HtmlInputHidden).Value
                    billEditSaveDtoBottom.BMN_DISPER = DirectCast(rptLabBillBottom.Items(k).FindControl("hidBmnDisper"), HtmlInputHidden).Value
                    billEditSaveDtoBottom.BMN_DISAMT = DirectCast(rptLabBillBottom.Items(k).FindControl("hidDisAmnt"), HtmlInputHidden).Value
                    billEditSaveDtoBottom.RPN_COPAYMENT = DirectCast(rptLabBillBottom.Items(k).FindControl("hidCoPayment"), HtmlInputHidden).Value

                    billEditSaveDtolist.Add(billEditSaveDtoBottom)
                Next
                ' The child list is created fresh for each lab row, so header DTOs never share one
                ' list instance.
                billEditSaveDto.billEditDtoList = billEditSaveDtolist
                insertBillEditDtolist.Add(billEditSaveDto)
            Next

            ' Both outcomes show a message and rerun setPageNation, so the client paging is
            ' rebuilt after the postback whether or not the save succeeded.
            If _billEditBll.SaveBillEditLabBill(appLogData, insertBillEditDtolist) Then ''Save Bill from Summay bottom Details
                _genFun.RunScript(Me, "ShowError('Info','Data updated successfully');", False)
                _genFun.RunScript(Me, "setPageNation();", True)
            Else
                _genFun.RunScript(Me, "ShowError('Warning','Cannot be save');", False)
                _genFun.RunScript(Me, "setPageNation();", True)
            End If
            ' adjheight is skipped when an exception occurs, because the catch block only logs.
            _genFun.RunScript(Me, "adjheight();", False)
        Catch ex As Exception
            ' The log entry records the method name, the exception message and the raw request
            ' URL; the user is shown no error.
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub
#End Region

#Region "CLEAR CONTROLS"
    ''' <summary>
    ''' Resets the bill-edit form: totals, patient and insurance fields, labels, action buttons, the
    ''' credit repeater and hidden state. With the default empty mode it also clears hidAdvanceSlno,
    ''' hidmode and the patient ID. Any non-empty mode keeps those three, so the current patient
    ''' stays selected.
    ''' </summary>
    Sub clearcontrols(Optional ByVal mode As String = "")
        Try
            txtnoninsured.Value = ""
            txtcopaymnt.Value = ""
            txtptpayadv.Value = ""
            txtvatcess.Value = ""
            txtptpay.Value = ""
            txtnetamount.Value = ""
            txtinsured.Value = ""
            txtcradv.Value = ""
            txtcramnt.Value = ""
            txtvatcess2.Value = ""


            txtbillno.Value = ""

            txtsaln.Value = ""
            txtname.Value = ""

            txtage.Value = ""

            txtaddress.Value = ""

            txtaddress2.Value = ""
            txtcategory.Value = ""

            ' The client combo is reset to 0, while every other field here is reset to an empty
            ' string.
            cmbclient.Value = 0

            txtrefdate.Value = ""
            txtbed.Value = ""
            txtrefno.Value = ""
            txtcardno.Value = ""
            cmbdoctor.Value = ""


            txtstfcr.Value = ""
            txtremarks.Value = ""
            txtclaimno.Value = ""
            txtapprcode.Value = ""
            Cmbdiscount.Value = ""
            lblcancel.InnerHtml = ""
            MainTOTGROSS.Value = ""
            MainTOTDSC.Value = ""
            MainTOTNETAMNT.Value = ""
            MainTOTPTPAY.Value = ""
            MainTOTCREAMNT.Value = ""
            MainTOTPKAMNT.Value = ""

            lblpolicy.InnerHtml = ""
            lblinsurance.InnerHtml = ""
            ' The insurance and scheme captions are hidden, not just emptied, so they stay out of
            ' view until a patient is loaded again.
            lblInsurance1.Visible = False
            lblscheme.InnerHtml = ""
            lblpolicyNo.InnerHtml = ""
            lblSchme.Visible = False

            ' All charge-section buttons are re-enabled so the next patient starts with every
            ' action available.
            rrbtn.Disabled = False
            serbtn.Disabled = False
            visbtn.Disabled = False
            surbtn.Disabled = False
            advbtn.Disabled = False
            phybtn.Disabled = False
            prcbtn.Disabled = False
            chgbtn.Disabled = False
            ' Binding Nothing renders the credit-details repeater with no items.
            rptcrdetails.DataSource = Nothing
            rptcrdetails.DataBind()
            cmbtype.Enabled = True
            txtPatientID.Focus()
            hidinslno.Value = ""
            hidsccode.Value = ""
            hidcucode.Value = ""
            hidbdcode.Value = ""
            hidRccodeChged.Value = ""
            hidNoninsured.Value = ""
            hidCopay.Value = ""
            hidAdvance.Value = ""

            ' Only an empty mode clears the advance serial, mode flag and patient ID; callers that
            ' pass a mode keep the loaded patient.
            If mode = "" Then
                hidAdvanceSlno.Value = ""
                hidmode.Value = ""
                txtPatientID.Value = ""
            End If


        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub
#End Region
End Class
