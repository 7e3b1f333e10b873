' Declares the fields of a partial ASP.NET Page class: one Protected WithEvents field for each
' server control in the page markup, and private fields for business-layer objects and DataTables.
' ASP.NET creates the control tree and assigns the control fields before Init, so they are Nothing
' in the constructor and usable from Init onward. Hidden inputs carry string values between client
' script and server code on each postback. ScriptManager, UpdatePanel and UpdateProgress together
' allow partial-page postbacks. The fields in the region are created fresh with each page
' instance, so they start empty on every request unless code in the class fills them again.
Imports System.Web
Imports System.Runtime.Serialization.Json
Imports Newtonsoft.Json
Imports System.Web.Services
Imports System.Data
Imports System.Data.SqlClient
Imports System.Drawing
Imports System.Data.OleDb
Imports Cylaza.Mediware.CAS.Domain
Imports Cylaza.Mediware.CAS.Core
Imports Cylaza.Mediware.CAS.Cache

Partial Public Class IP_InpatientBillEdit
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Every control field is Protected so the page built from the markup, which inherits this
    ''' class, can set it by matching control ID. WithEvents lets handlers in the class attach with
    ''' Handles clauses. The Global qualifier makes each type resolve from the root namespace, so a
    ''' project namespace named System cannot hide it.
    ''' </summary>
    Protected WithEvents Head1 As Global.System.Web.UI.HtmlControls.HtmlHead
    ''' <summary>
    ''' The HtmlInputHidden fields hold plain strings that are posted back with the form. Server
    ''' code reads them through Value and must parse any number or code it expects. An empty string
    ''' comes back whenever client script never set the field.
    ''' </summary>
    Protected WithEvents hiddecimalcount As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidTaxwithslab As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidAlladvance As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    ''' <summary>
    ''' A ScriptManager must come before any UpdatePanel in the markup. Without it, the UpdatePanel
    ''' controls declared below throw when the page renders.
    ''' </summary>
    Protected WithEvents ScriptManager1 As Global.System.Web.UI.ScriptManager
    ''' <summary>
    ''' This is an UpdateProgress control, not a plain div. It shows its template only while an
    ''' asynchronous postback from an UpdatePanel is in progress.
    ''' </summary>
    Protected WithEvents divLoadMessage As Global.System.Web.UI.UpdateProgress
    Protected WithEvents hidRccodeChged As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidNoninsured As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidCopay As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidAdvance As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidSchemediv As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidmode As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidInsSlno As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidipno As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidptcode As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidsacode As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hiddocode As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidrccode As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidrscode As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidbdcode As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidcucode As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hiduscode As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidpkcode As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidinsaprvlcode As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidadmitypcode As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidadmitype As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidadmitypecode As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidipcinhouse As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidinslno As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hiddmcslno As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hddmcslnoforprint As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hiddacode As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidempcode As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidmlc As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidptcpatient As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidvip As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidsrchptno As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidsrchbmno As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidsrchcncl As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hdUpToDate As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hdBmcSlNo As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hdSelectdBmcSlno As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hdSelectedSlNo As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hdLabDetlEdited As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidfinalnoninscess As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidfinalinstax As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidfinalnoninstax As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidfinalinscess As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hiddmno As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidphascheme As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hdinsslno As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hdnsccode As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidsccode As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidpatno As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidAdvanceSlno As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hfpharmacy As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hfbilling As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidTaxreqd As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidTaxbasedon As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidTaxenabled As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hdnSelectedRow As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hdnDailyPost As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    ''' <summary>
    ''' These WebControls Button fields post the form back and raise Click on the server. They
    ''' include txtptIDserver and srchbtnservr, which are buttons, not text inputs.
    ''' </summary>
    Protected WithEvents txtptIDserver As Global.System.Web.UI.WebControls.Button
    Protected WithEvents Btnsave As Global.System.Web.UI.WebControls.Button
    Protected WithEvents btLabBill As Global.System.Web.UI.WebControls.Button
    Protected WithEvents BtnTemScheme As Global.System.Web.UI.WebControls.Button
    Protected WithEvents btLabBillDetl As Global.System.Web.UI.WebControls.Button
    Protected WithEvents btLabBottomRate As Global.System.Web.UI.WebControls.Button
    Protected WithEvents srchbtnservr As Global.System.Web.UI.WebControls.Button
    Protected WithEvents srchloadbtnserver As Global.System.Web.UI.WebControls.Button
    Protected WithEvents advbt As Global.System.Web.UI.WebControls.Button
    Protected WithEvents Btnew As Global.System.Web.UI.WebControls.Button
    Protected WithEvents btnTaxSetting As Global.System.Web.UI.WebControls.Button
    Protected WithEvents txtPatientID As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents pattype As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents lblbtsts As Global.System.Web.UI.WebControls.Label
    Protected WithEvents divvip As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents divvvip As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents lblmlc As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    ''' <summary>
    ''' cmbtype is a DropDownList. Its selection is restored from view state on postback, and a
    ''' change raises SelectedIndexChanged once postback data has been loaded.
    ''' </summary>
    Protected WithEvents cmbtype As Global.System.Web.UI.WebControls.DropDownList
    Protected WithEvents txtbillno As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents txtsaln As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents txtname As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents txtage As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents txtaddress As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents txtaddress2 As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents txtcategory As Global.System.Web.UI.HtmlControls.HtmlInputText
    ''' <summary>
    ''' HtmlSelect controls such as cmbclient and Cmbdiscount post back only the selected option's
    ''' value. Their option list survives a postback only when view state carries it or server code
    ''' rebuilds it.
    ''' </summary>
    Protected WithEvents cmbclient As Global.System.Web.UI.HtmlControls.HtmlSelect
    Protected WithEvents txtbed As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents txtrefdate As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents txtrefno As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents txtcardno As Global.System.Web.UI.HtmlControls.HtmlInputText
    ''' <summary>
    ''' cmbdoctor is declared as a plain text input, not a list control. Its Value is whatever text
    ''' was typed or set by script.
    ''' </summary>
    Protected WithEvents cmbdoctor As Global.System.Web.UI.HtmlControls.HtmlInputText
    ''' <summary>
    ''' An HtmlInputCheckBox posts a value only when checked, so Checked reads False on postback
    ''' whenever the box was left clear.
    ''' </summary>
    Protected WithEvents ChkStaffCredit As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox
    Protected WithEvents txtstfcr As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents txtremarks As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents txtclaimno As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents txtapprcode As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents btapprcode As Global.System.Web.UI.HtmlControls.HtmlInputButton
    Protected WithEvents lblInsurance1 As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents lblSchme As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents lblinsurance As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents lblscheme As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents lblpolicyy As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents lblpolicy As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents lblpolicyNum As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents lblpolicyNo As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents Cmbdiscount As Global.System.Web.UI.HtmlControls.HtmlSelect
    Protected WithEvents lblcancel As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents lalpackamnt As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents txtnetamount As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents txttotstld As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents txtnoninsured As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents txtinsured As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents txtcopaymnt As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents btnatc As Global.System.Web.UI.HtmlControls.HtmlInputButton
    Protected WithEvents txtptpayadv As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents hidadv As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents txtcradv As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents txtvatcess As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents txtcramnt1 As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents hidcramt1 As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents txtptpay As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents hidptpay As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents txtvatcess2 As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents Hidden1 As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents txtcramnt As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents hidcramt As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    ''' <summary>
    ''' chkAllAdvance is a WebControls CheckBox, unlike the HTML checkboxes above. It can raise
    ''' CheckedChanged on the server and can post back on its own when AutoPostBack is set in the
    ''' markup.
    ''' </summary>
    Protected WithEvents chkAllAdvance As Global.System.Web.UI.WebControls.CheckBox
    Protected WithEvents imgPhoto As Global.System.Web.UI.HtmlControls.HtmlImage
    Protected WithEvents txtdate As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents txtadmdate As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents hidAdmit As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents txtdisdate As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents hidDischarge As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents rrbtn As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents serbtn As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents visbtn As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents surbtn As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents advbtn As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents phybtn As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents prcbtn As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents chgbtn As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents chkCategoryTotal As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox
    Protected WithEvents divCatwiseTotal As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    ''' <summary>
    ''' The Repeater fields render their item templates once for each row of whatever data is bound
    ''' to them. Controls inside those templates have no fields here and must be found through each
    ''' RepeaterItem.
    ''' </summary>
    Protected WithEvents rptcrdetails As Global.System.Web.UI.WebControls.Repeater
    Protected WithEvents MainTOTGROSS As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents MainTOTDSC As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents MainTOTNETAMNT As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents MainTOTPTPAYTAX As Global.System.Web.UI.HtmlControls.HtmlInputText
    ''' <summary>
    ''' tdPtpaytax and tdCredittax are server-side table cells. Setting Visible to False removes the
    ''' cell and its contents from the rendered HTML, not just from view.
    ''' </summary>
    Protected WithEvents tdPtpaytax As Global.System.Web.UI.HtmlControls.HtmlTableCell
    Protected WithEvents MainTOTCREAMNTTAX As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents tdCredittax As Global.System.Web.UI.HtmlControls.HtmlTableCell
    Protected WithEvents MainTOTPTPAY As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents MainTOTCREAMNT As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents rptLabBillBottom As Global.System.Web.UI.WebControls.Repeater
    Protected WithEvents btnLabSave As Global.System.Web.UI.WebControls.Button
    ''' <summary>
    ''' Each UpdatePanel re-renders only its own content during an asynchronous postback. Controls
    ''' outside it keep what the browser already shows, even if server code changes them in that
    ''' request.
    ''' </summary>
    Protected WithEvents UpdatePanel4 As Global.System.Web.UI.UpdatePanel
    Protected WithEvents rptBillRefund As Global.System.Web.UI.WebControls.Repeater
    Protected WithEvents btnLabRefund As Global.System.Web.UI.HtmlControls.HtmlInputButton
    Protected WithEvents UpdatePanel8 As Global.System.Web.UI.UpdatePanel
    Protected WithEvents rptRoomcatgory As Global.System.Web.UI.WebControls.Repeater
    Protected WithEvents btnRoomcategoryChange As Global.System.Web.UI.HtmlControls.HtmlInputButton
    Protected WithEvents upRoomcategory As Global.System.Web.UI.UpdatePanel
    Protected WithEvents divRoomcategory As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    ''' <summary>
    ''' form1 is the single server-side form. All the inputs above post back through it.
    ''' </summary>
    Protected WithEvents form1 As Global.System.Web.UI.HtmlControls.HtmlForm

#Region "Page Objects"
    ''' <summary>
    ''' Fields declared with Dim at class level are private to this class. None of them has an
    ''' initializer, so each object reference and DataTable is Nothing until code in the class
    ''' assigns it within the current request.
    ''' </summary>
    Dim _genFun As GenFunction
    Dim objdisbil As IpDischargeBillBLL
    Dim objpat As PatientBLL
    Dim _ipAdmissionBLL As IPAdmissionBLL
    Dim _BillBLL As BillingBLL
    Dim _billEditBll As billEditBLL
    Dim crobj As IPcreditnoteBLL
    ''' <summary>
    ''' These DataTables belong to one page instance only. They are not kept between postbacks, so
    ''' any code that needs them on a later request has to load them again.
    ''' </summary>
    Dim ipadmissDT As DataTable
    Dim pbillDT As DataTable
    Dim serviceDT As DataTable
    Dim visitDT As DataTable
    Dim PharmacybillDT As DataTable
    Dim RoomRentDT As DataTable
    Dim labbillDT As DataTable
    Dim surgothrDT As DataTable
    Dim surgdetlDT As DataTable
    Dim patsurgDT As DataTable
    Dim ipparamDT As DataTable
    Dim ipadvanceDT As DataTable
    ''' <summary>
    ''' firstdt is Public and, like the other tables, begins each request as Nothing.
    ''' </summary>
    Public firstdt As DataTable
    ''' <summary>
    ''' decimalcount is Shared, so a single value exists for the whole application domain. A value
    ''' written while serving one request is the one every other request and user reads until it is
    ''' written again.
    ''' </summary>
    Public Shared decimalcount As Integer
    Dim dt As DataTable
    Dim LabDt As DataTable
    ''' <summary>
    ''' DmcSlNo is a String field that starts as Nothing, not as an empty string, until it is
    ''' assigned.
    ''' </summary>
    Dim DmcSlNo As String
    Dim disbillDto As DischargebillDto
    ''' <summary>
    ''' roomUpdateflag is an Integer, so it starts at 0 on every request unless code in the class
    ''' sets it.
    ''' </summary>
    Dim roomUpdateflag As Integer
#End Region

End Class
