' Sets up a new instance of the inpatient bill edit page by creating its business-logic helper
' objects and empty data tables, so these fields refer to objects before any page event runs.
Imports Cylaza.Mediware.CAS.Domain
Imports Cylaza.Mediware.CAS.Core

Imports System.Data.SqlClient
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web

Partial Class IP_InpatientBillEdit
    Inherits System.Web.UI.Page
    Implements System.Web.SessionState.IRequiresSessionState

    Public Sub New()
        _genFun = New GenFunction()
        objdisbil = New IpDischargeBillBLL()
        objpat = New PatientBLL()
        _ipAdmissionBLL = New IPAdmissionBLL()
        _BillBLL = New BillingBLL()
        _billEditBll = New billEditBLL()
        crobj = New IPcreditnoteBLL()
        ' Each table is created with no columns or rows, so its shape comes only from whatever
        ' later fills it.
        ipadmissDT = New DataTable()
        pbillDT = New DataTable()
        serviceDT = New DataTable()
        visitDT = New DataTable()
        labbillDT = New DataTable()
        surgothrDT = New DataTable()
        surgdetlDT = New DataTable()
        patsurgDT = New DataTable()
        ipparamDT = New DataTable()
        ipadvanceDT = New DataTable()
        firstdt = New DataTable()
        dt = New DataTable()
        LabDt = New DataTable()
        ' DmcSlNo starts as an empty string rather than Nothing, and roomUpdateflag starts at
        ' zero.
        DmcSlNo = ""
        disbillDto = New DischargebillDto()
        roomUpdateflag = 0
    End Sub

End Class
