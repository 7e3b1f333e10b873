' Builds the server control tree for the inpatient bill edit page and supplies the page's runtime
' hooks. FrameworkInitialize first registers the page's string resource and then calls
' __BuildControlTree, which writes the doctype and html shell, the head, three hidden inputs and
' form1. The form1 builder calls one builder per child control, and the divRoomcategory builder
' nests an update panel in turn. Each builder creates its control, stores it in the matching page
' field, sets its ID and attributes, then appends children and literal markup through
' IParserAccessor in render order. The factory class in the second namespace has one shared method
' that returns a new page instance.
Option Strict Off
Option Explicit On

Namespace ASP
Partial Public Class ip_inpatientbilledit_aspx
    Inherits Global.IP_InpatientBillEdit

    ''' <summary>
    ''' Creates the divRoomcategory container: a div that starts hidden and holds the upRoomcategory
    ''' update panel between two whitespace literals.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldivRoomcategory() As System.Web.UI.HtmlControls.HtmlGenericControl

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim __parser As System.Web.UI.IParserAccessor

        __ctrl = New System.Web.UI.HtmlControls.HtmlGenericControl("div")
        ' The page field is assigned before any children are added, so page code sees the same
        ' instance that ends up in the tree.
        Me.divRoomcategory = __ctrl
        __parser = __ctrl
        __ctrl.ID = "divRoomcategory"
        ' HtmlGenericControl has no typed style setter here, so the inline style goes in as a raw
        ' attribute; the div renders with display none.
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "display: none")

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "        "))

        Dim __ctrl1 As System.Web.UI.UpdatePanel
        ' The update panel's own contents are decided by its builder, so changes to the panel
        ' belong there, not here.
        __ctrl1 = Me.__BuildControlupRoomcategory()
        __parser.AddParsedSubObject(__ctrl1)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))

        Return __ctrl

    End Function

    ''' <summary>
    ''' Creates form1 and appends its children in the exact order they render, alternating between
    ''' controls from their builders and literal markup that opens and closes the surrounding tables
    ''' and dialog divs.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlform1() As System.Web.UI.HtmlControls.HtmlForm

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlForm
        Dim __parser As System.Web.UI.IParserAccessor

        __ctrl = New System.Web.UI.HtmlControls.HtmlForm
        Me.form1 = __ctrl
        __parser = __ctrl
        __ctrl.ID = "form1"

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))

        Dim __ctrl1 As System.Web.UI.ScriptManager
        ' The ScriptManager is added before the UpdateProgress and every UpdatePanel because those
        ' controls need a ScriptManager earlier on the page.
        __ctrl1 = Me.__BuildControlScriptManager1()
        __parser.AddParsedSubObject(__ctrl1)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))

        Dim __ctrl2 As System.Web.UI.UpdateProgress
        __ctrl2 = Me.__BuildControldivLoadMessage()
        __parser.AddParsedSubObject(__ctrl2)

        ' This literal's text is read from the string resource registered in FrameworkInitialize,
        ' by offset and length rather than inline; this one covers 156444 to 157172.
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(156444, 729, True))

        Dim __ctrl3 As System.Web.UI.UpdatePanel
        __ctrl3 = Me.__BuildControlUpdatePanel1()
        __parser.AddParsedSubObject(__ctrl3)

        ' Resource literals take consecutive slices: 156444 plus 729 gives 157173, where this one
        ' starts, and 157173 plus 278 gives 157451, the start of the next.
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(157173, 278, True))

        Dim __ctrl4 As System.Web.UI.WebControls.TextBox
        __ctrl4 = Me.__BuildControltxtstaffcode()
        __parser.AddParsedSubObject(__ctrl4)

        ' The labels and table cells around each text box live only in these literals, so moving a
        ' control without its neighbouring literal breaks the table layout.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    <span class=""NewButton"" id=""spstaffsearch"">:</span>" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    <label style=""margin-right: 5%;"">" & vbCrLf & "                        Age :</label>" & vbCrLf & "                    "))

        Dim __ctrl5 As System.Web.UI.WebControls.TextBox
        __ctrl5 = Me.__BuildControlTextBox1()
        __parser.AddParsedSubObject(__ctrl5)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>" & vbCrLf & "                    <label style=""margin-right: 13%;"">" & vbCrLf & "                        Name :</label>" & vbCrLf & "                    "))

        Dim __ctrl6 As System.Web.UI.WebControls.TextBox
        __ctrl6 = Me.__BuildControltxtempname()
        __parser.AddParsedSubObject(__ctrl6)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    <label>" & vbCrLf & "                        D O J :</label>" & vbCrLf & "                    "))

        Dim __ctrl7 As System.Web.UI.WebControls.TextBox
        __ctrl7 = Me.__BuildControltxtdob()
        __parser.AddParsedSubObject(__ctrl7)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td colspan=""2"">" & vbCrLf & "                    <label>" & vbCrLf & "                        Designation :</label>" & vbCrLf & "                    "))

        Dim __ctrl8 As System.Web.UI.WebControls.TextBox
        __ctrl8 = Me.__BuildControltxtdesignation()
        __parser.AddParsedSubObject(__ctrl8)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td colspan=""2"">" & vbCrLf & "                    <label>" & vbCrLf & "                        Department :</label>" & vbCrLf & "                    "))

        Dim __ctrl9 As System.Web.UI.WebControls.TextBox
        __ctrl9 = Me.__BuildControltxtdepartment()
        __parser.AddParsedSubObject(__ctrl9)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))

        ' Three hidden inputs sit together after the department box; their values round-trip with
        ' the form because they are inside form1.
        Dim __ctrl10 As System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl10 = Me.__BuildControlhdnstaffcucode()
        __parser.AddParsedSubObject(__ctrl10)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))

        Dim __ctrl11 As System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl11 = Me.__BuildControlhdnopcpayroll()
        __parser.AddParsedSubObject(__ctrl11)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))

        Dim __ctrl12 As System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl12 = Me.__BuildControlhdnstaffcuname()
        __parser.AddParsedSubObject(__ctrl12)

        ' Starts at 157451, where the previous slice ended, and runs 869 characters to 158320, the
        ' next resource literal's offset.
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(157451, 869, True))

        Dim __ctrl13 As System.Web.UI.WebControls.TextBox
        __ctrl13 = Me.__BuildControltxtempcode()
        __parser.AddParsedSubObject(__ctrl13)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            Name" & vbCrLf & "                                            "))

        Dim __ctrl14 As System.Web.UI.WebControls.TextBox
        __ctrl14 = Me.__BuildControltxtemployeename()
        __parser.AddParsedSubObject(__ctrl14)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            "))

        Dim __ctrl15 As System.Web.UI.HtmlControls.HtmlButton
        __ctrl15 = Me.__BuildControlbtsearch()
        __parser.AddParsedSubObject(__ctrl15)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                            "))

        Dim __ctrl16 As System.Web.UI.HtmlControls.HtmlButton
        __ctrl16 = Me.__BuildControlbtnclear()
        __parser.AddParsedSubObject(__ctrl16)

        ' Covers 158320 plus 682, ending just before 159002, where the later resource literal
        ' begins.
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(158320, 682, True))

        Dim __ctrl17 As System.Web.UI.HtmlControls.HtmlTableRow
        ' The scheme row is a server-side table row, so it must stay between the literal that
        ' opens its table and the one that closes it after this call.
        __ctrl17 = Me.__BuildControlscheme()
        __parser.AddParsedSubObject(__ctrl17)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            " & vbCrLf & "        </table>" & vbCrLf & "        <div style=""/* margin-bottom: 1px; */height: 23px; width: 101%; text-align: right; background-color: #dcdede; padding: 10px; margin-left: -12px;"">" & vbCrLf & "            "))

        Dim __ctrl18 As System.Web.UI.HtmlControls.HtmlButton
        __ctrl18 = Me.__BuildControlbutsavescheme()
        __parser.AddParsedSubObject(__ctrl18)

        ' The last resource literal, starting at 159002 and running 1171 characters, precedes the
        ' reason text box.
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(159002, 1171, True))

        Dim __ctrl19 As System.Web.UI.WebControls.TextBox
        __ctrl19 = Me.__BuildControltxtreason()
        __parser.AddParsedSubObject(__ctrl19)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td width=""20%"">" & vbCrLf & "                    Authority" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))

        Dim __ctrl20 As System.Web.UI.WebControls.DropDownList
        __ctrl20 = Me.__BuildControlDdlAuthority()
        __parser.AddParsedSubObject(__ctrl20)

        ' The closing tag of the authority table and the opening tag of divPrintPreview share one
        ' literal; its matching close follows the print update panel.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "    </div>" & vbCrLf & "    <div title=""Print Details"" id=""divPrintPreview"" style=""display: none"">" & vbCrLf & "        "))

        Dim __ctrl21 As System.Web.UI.UpdatePanel
        __ctrl21 = Me.__BuildControlupPrint()
        __parser.AddParsedSubObject(__ctrl21)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    " & vbCrLf & "    " & vbCrLf & "    <div class=""ui-widget-overlay ui-front"" id=""divdialogoverlay"" style=""display: none; z-index: 0;"">" & vbCrLf & "    </div>" & vbCrLf & "    "))

        Dim __ctrl22 As System.Web.UI.HtmlControls.HtmlGenericControl
        __ctrl22 = Me.__BuildControldivPatientRoomRent()
        __parser.AddParsedSubObject(__ctrl22)

        ' Each dialog div below is opened in one literal and closed in the next, with its update
        ' panel added in between.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    " & vbCrLf & "    " & vbCrLf & "    <div id=""Advdialog"" title=""Advance Details"" style=""display: none;"" class=""DivDialouge"">" & vbCrLf & "        "))

        Dim __ctrl23 As System.Web.UI.UpdatePanel
        __ctrl23 = Me.__BuildControlUpdatePanel2()
        __parser.AddParsedSubObject(__ctrl23)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    " & vbCrLf & "    " & vbCrLf & "    "))

        Dim __ctrl24 As System.Web.UI.HtmlControls.HtmlGenericControl
        __ctrl24 = Me.__BuildControldivPatientSurgery()
        __parser.AddParsedSubObject(__ctrl24)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    " & vbCrLf & "    " & vbCrLf & "    <div id=""PBdialog"" title=""Pharmacy Bill Details"" style=""display: none; padding: 0px;"">" & vbCrLf & "        "))

        Dim __ctrl25 As System.Web.UI.UpdatePanel
        __ctrl25 = Me.__BuildControlUpdatePanel3()
        __parser.AddParsedSubObject(__ctrl25)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    " & vbCrLf & "    " & vbCrLf & "    <div id=""labdialog"" title=""Procedures Bill Details"" style=""display: none; overflow: hidden;"">" & vbCrLf & "        "))

        Dim __ctrl26 As System.Web.UI.UpdatePanel
        __ctrl26 = Me.__BuildControlUpdatePanel4()
        __parser.AddParsedSubObject(__ctrl26)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    <div id=""LabRefundDialog"" title=""Lab Bill Refund Details"" style=""display: none"">" & vbCrLf & "        "))

        Dim __ctrl27 As System.Web.UI.UpdatePanel
        __ctrl27 = Me.__BuildControlUpdatePanel8()
        __parser.AddParsedSubObject(__ctrl27)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    " & vbCrLf & "    " & vbCrLf & "    "))

        Dim __ctrl28 As System.Web.UI.HtmlControls.HtmlGenericControl
        ' divRoomcategory is the last control in form1, so it renders after all other dialog
        ' containers.
        __ctrl28 = Me.__BuildControldivRoomcategory()
        __parser.AddParsedSubObject(__ctrl28)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    " & vbCrLf & "    " & vbCrLf & "    "))

        Return __ctrl

    End Function

    ''' <summary>
    ''' Builds the page-level tree: doctype and html literal, head, three hidden inputs, form1, then
    ''' the closing body and html literal.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As ip_inpatientbilledit_aspx)

        ' Culture is initialized before any control is created, so controls built below see the
        ' page culture.
        Me.InitializeCulture()
        Dim __parser As System.Web.UI.IParserAccessor = __ctrl

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3" & _
                ".org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf))

        Dim __ctrl1 As System.Web.UI.HtmlControls.HtmlHead
        __ctrl1 = Me.__BuildControlHead1()
        __parser.AddParsedSubObject(__ctrl1)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "<body>" & vbCrLf & "    "))

        Dim __ctrl2 As System.Web.UI.HtmlControls.HtmlInputHidden
        ' These hidden inputs are added directly under body, before form1, not inside the form.
        __ctrl2 = Me.__BuildControlhiddecimalcount()
        __parser.AddParsedSubObject(__ctrl2)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))

        Dim __ctrl3 As System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl3 = Me.__BuildControlhidTaxwithslab()
        __parser.AddParsedSubObject(__ctrl3)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))

        Dim __ctrl4 As System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl4 = Me.__BuildControlhidAlladvance()
        __parser.AddParsedSubObject(__ctrl4)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))

        Dim __ctrl5 As System.Web.UI.HtmlControls.HtmlForm
        ' form1 builds its whole subtree before it is attached here, so the tree is complete by
        ' the time this call returns.
        __ctrl5 = Me.__BuildControlform1()
        __parser.AddParsedSubObject(__ctrl5)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))

    End Sub

    ''' <summary>
    ''' Runs the base initialization, then fills the control tree, records file dependencies and
    ''' turns on request validation.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()

        ' The string resource must be set before the tree is built, because every resource-based
        ' literal reads its text from it.
        Me.SetStringResourcePointer(__stringResource, 0)
        Me.__BuildControlTree(Me)
        ' Registers the files this page depends on, so a change to any of them marks the page as
        ' out of date.
        Me.AddWrappedFileDependencies(__fileDependencies)
        ' Turns on validation of request input, so form, query string and cookie values are
        ' checked when they are read.
        Me.Request.ValidateInput()

    End Sub

    ''' <summary>
    ''' Returns a fixed value, so every instance of this page type reports the same hash.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer

        Return -1253924734

    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As Global.System.Web.HttpContext)
        MyBase.ProcessRequest(context)

    End Sub

End Class
End Namespace

Namespace __ASP
''' <summary>
''' Its only public member is a shared creation method, so callers get page instances without
''' constructing this class.
''' </summary>
Class FastObjectFactory_app_web_inpatientbilledit_aspx_e82a4a1f

    ''' <summary>
    ''' The constructor is private and empty, so the class cannot be instantiated from outside.
    ''' </summary>
    Private Sub New()
    End Sub

    ''' <summary>
    ''' Returns a new page instance on each call; nothing is cached or shared between calls.
    ''' </summary>
    Public Shared Function Create_ASP_ip_inpatientbilledit_aspx() As Object

        Return New ASP.ip_inpatientbilledit_aspx

    End Function

End Class
End Namespace
