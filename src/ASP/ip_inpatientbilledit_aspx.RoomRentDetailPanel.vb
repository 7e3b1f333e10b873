Namespace ASP
Partial Public Class ip_inpatientbilledit_aspx
    Inherits Global.IP_InpatientBillEdit

    '''<summary>
    '''__BuildControl__control114 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control114() As Global.System.Web.UI.HtmlControls.HtmlTableCell

        ' Builds footer cell "td2", which wraps control115 between two whitespace literals. Unlike
        ' td4 it gets no DataBinding handler, so its empty style is never replaced by the tax
        ' switch that hides td4 and the control116 spacer.
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell

        Dim __parser As Global.System.Web.UI.IParserAccessor

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")

        __ctrl.TemplateControl = Me
        __ctrl.ID = "td2"
        __ctrl.Attributes("style") = ""
        __ctrl.Align = "right"

        ' Children are added through IParserAccessor.AddParsedSubObject in parse order, so the
        ' three calls below render inside the cell in exactly this order.
        __parser = __ctrl

        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                    "))

        __parser.AddParsedSubObject(Me.__BuildControl__control115)

        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                "))

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control116 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control116() As Global.System.Web.UI.DataBoundLiteralControl

        ' Builds a literal that renders one whole, empty table cell. Its style attribute is filled
        ' only at data binding, which makes it the tax-dependent spacer cell in the footer row.
        Dim __ctrl As Global.System.Web.UI.DataBoundLiteralControl

        ' With two static strings and one bound string, DataBoundLiteralControl renders static 0,
        ' bound 0, static 1. The bound text therefore lands between the quotes of style='...'.
        __ctrl = New Global.System.Web.UI.DataBoundLiteralControl(2, 1)

        __ctrl.TemplateControl = Me

        __ctrl.SetStaticString(0, vbCrLf & "                                <td style='")

        __ctrl.SetStaticString(1, "'>" & vbCrLf & "                                </td>" & vbCrLf & "                                ")

        ' The style text is set only when DataBinding fires. If the repeater is never data bound,
        ' the bound slot stays unset and the cell renders as <td style=''>.
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control116

        Return __ctrl

    End Function

    '''<summary>
    '''__DataBind__control116 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBind__control116(ByVal sender As Object, ByVal e As System.EventArgs)

        ' Reads the page-level hidTaxenabled when binding runs, so that field must hold its final
        ' value before DataBind is called on the repeater. A value of "N" gives
        ' style='Display:none'. Any other value, including an empty one, gives style=''.
        Dim __ctrl As Global.System.Web.UI.DataBoundLiteralControl

        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem

        __ctrl = CType(sender, Global.System.Web.UI.DataBoundLiteralControl)

        ' The cast expects the binding container to be a RepeaterItem. Moving this literal into a
        ' template of a control whose items are another type makes the cast throw
        ' InvalidCastException.
        Container = CType(__ctrl.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)

        ' IIf evaluates both arms, but both are plain string literals here, so only the chosen one
        ' matters. Convert.ToString passes that string through unchanged.
        __ctrl.SetDataBoundString(0, Global.System.Convert.ToString(Microsoft.VisualBasic.IIf(hidTaxenabled.Value = "N", "Display:none", ""), Global.System.Globalization.CultureInfo.CurrentCulture))

    End Sub

    '''<summary>
    '''__BuildControl__control118 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control118() As Global.System.Web.UI.WebControls.TextBox

        ' Builds the total-tax textbox that sits in td4. No page field is assigned to it here,
        ' unlike the repeater and the buttons. A new instance is created each time the footer
        ' template is instantiated.
        Dim __ctrl As Global.System.Web.UI.WebControls.TextBox

        __ctrl = New Global.System.Web.UI.WebControls.TextBox

        ' The skin is applied before the ID, style and Enabled are set, so those explicit values
        ' override any matching skin settings.
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "txtTottax"
        __ctrl.Attributes("Style") = "width: 93%; text-align: right;"
        ' Enabled = False renders the input as disabled. Browsers do not submit disabled fields,
        ' so a value written into it on the client does not come back on postback.
        __ctrl.Enabled = False

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control117 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control117() As Global.System.Web.UI.HtmlControls.HtmlTableCell

        ' Builds footer cell "td4", which holds txtTottax. Its visibility follows the same
        ' hidTaxenabled switch as the control116 spacer, so the two cells hide and show together.
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell

        Dim __parser As Global.System.Web.UI.IParserAccessor

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")

        __ctrl.TemplateControl = Me
        __ctrl.ID = "td4"
        __ctrl.Align = "right"

        __parser = __ctrl

        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                    "))

        ' Control118 returns a fresh textbox on every call, so each footer instantiation gets its
        ' own txtTottax.
        __parser.AddParsedSubObject(Me.__BuildControl__control118)

        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                "))

        ' The handler only rewrites the cell's style attribute, leaving the textbox inside it
        ' untouched.
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control117

        Return __ctrl

    End Function

    '''<summary>
    '''__DataBinding__control117 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBinding__control117(ByVal sender As Object, ByVal e As System.EventArgs)

        ' Replaces the whole style attribute rather than adding to it. "N" gives "Display:none",
        ' which hides the cell and the textbox inside it. Any other value gives "width: 10%;
        ' text-align: right;". Because td4 has no style before binding, an unbound footer renders
        ' it with no style at all.
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell

        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem

        __ctrl = CType(sender, Global.System.Web.UI.HtmlControls.HtmlTableCell)

        Container = CType(__ctrl.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)

        __ctrl.Attributes("style") = Global.System.Convert.ToString(Microsoft.VisualBasic.IIf(hidTaxenabled.Value = "N", "Display:none", "width: 10%; text-align: right;"), Global.System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    '''<summary>
    '''__BuildControl__control105 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control105(ByVal __ctrl As Global.System.Web.UI.Control)

        ' Fills the repeater footer: a block of static markup from the page's string resource,
        ' then cells in the order added. These are control106, control108, an empty cell,
        ' control110, control112, another empty cell, td2, the tax spacer, td4 and a final empty
        ' cell, followed by the closing row and table tags. Reordering these calls reorders the
        ' rendered columns.
        Dim __parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl, Global.System.Web.UI.IParserAccessor)

        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(149060, 344, True))

        __parser.AddParsedSubObject(Me.__BuildControl__control106)

        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                "))

        __parser.AddParsedSubObject(Me.__BuildControl__control108)

        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                <td style="""">" & _
                    vbCrLf & "                                </td>" & _
                    vbCrLf & "                                "))

        __parser.AddParsedSubObject(Me.__BuildControl__control110)

        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                "))

        __parser.AddParsedSubObject(Me.__BuildControl__control112)

        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                <td style="""">" & _
                    vbCrLf & "                                </td>" & _
                    vbCrLf & "                                "))

        __parser.AddParsedSubObject(Me.__BuildControl__control114)

        __parser.AddParsedSubObject(Me.__BuildControl__control116)

        __parser.AddParsedSubObject(Me.__BuildControl__control117)

        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                <td style="""">" & _
                    vbCrLf & "                                </td>" & _
                    vbCrLf & "                            </tr>" & _
                    vbCrLf & "                            </table>" & _
                    vbCrLf & "                        "))

    End Sub

    '''<summary>
    '''__BuildControlrptRoomRentDetl control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlrptRoomRentDetl() As Global.System.Web.UI.WebControls.Repeater

        ' Creates the room-rent repeater and stores it in the page field before attaching
        ' templates, so page code works with the same instance the templates belong to. Each
        ' CompiledTemplateBuilder wraps a build method. The repeater calls control78 once per data
        ' item, and calls control76 and control105 for its header and footer.
        Dim __ctrl As Global.System.Web.UI.WebControls.Repeater

        __ctrl = New Global.System.Web.UI.WebControls.Repeater
        Me.rptRoomRentDetl = __ctrl

        __ctrl.HeaderTemplate = New Global.System.Web.UI.CompiledTemplateBuilder(AddressOf Me.__BuildControl__control76)

        __ctrl.ItemTemplate = New Global.System.Web.UI.CompiledTemplateBuilder(AddressOf Me.__BuildControl__control78)

        __ctrl.FooterTemplate = New Global.System.Web.UI.CompiledTemplateBuilder(AddressOf Me.__BuildControl__control105)

        __ctrl.ID = "rptRoomRentDetl"

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControlbtnRmDetl control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlbtnRmDetl() As Global.System.Web.UI.HtmlControls.HtmlInputButton

        ' Not visible to the user because of display:none. Its ServerClick is registered in
        ' control120 as an asynchronous trigger of UpdatePanel7, so a click on it refreshes that
        ' panel by partial postback.
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputButton

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputButton
        Me.btnRmDetl = __ctrl

        __ctrl.Attributes("type") = "button"
        __ctrl.ID = "btnRmDetl"
        __ctrl.Attributes("style") = "display: none"

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControlbtnRentCorr control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlbtnRentCorr() As Global.System.Web.UI.HtmlControls.HtmlInputButton

        ' Follows the same pattern as btnRmDetl: hidden by display:none, with its ServerClick
        ' registered as an asynchronous trigger of UpdatePanel7 in control122.
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputButton

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputButton
        Me.btnRentCorr = __ctrl

        __ctrl.Attributes("type") = "button"
        __ctrl.ID = "btnRentCorr"
        __ctrl.Attributes("style") = "display: none"

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControlbtnRoomRent control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlbtnRoomRent() As Global.System.Web.UI.HtmlControls.HtmlInputButton

        ' Labelled OK but starts hidden, because display:none ends its inline style. The float
        ' right and margin-right 50% only take effect once that display rule is changed. Its
        ' ServerClick is an asynchronous trigger of UpdatePanel7 in control124.
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputButton

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputButton
        Me.btnRoomRent = __ctrl

        __ctrl.Attributes("type") = "button"
        __ctrl.ID = "btnRoomRent"
        __ctrl.Value = "OK"
        __ctrl.Attributes("class") = "NewButton"
        __ctrl.Attributes("style") = "float: right; font-weight: normal; margin-right: 50%; margin-top: 0%; color:" & _
            " black; width: 100px; display: none;"

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControldivPatientRoomRentDetl control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControldivPatientRoomRentDetl() As Global.System.Web.UI.HtmlControls.HtmlGenericControl

        ' Builds the room-rent detail container, holding the repeater and then btnRmDetl,
        ' btnRentCorr and btnRoomRent, separated by whitespace literals. The page field is
        ' assigned before the children are added.
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlGenericControl

        Dim __parser As Global.System.Web.UI.IParserAccessor

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlGenericControl("div")
        Me.divPatientRoomRentDetl = __ctrl

        __ctrl.TemplateControl = Me
        __ctrl.ID = "divPatientRoomRentDetl"
        __ctrl.Attributes("class") = "RoomRentDetailHide"

        __parser = __ctrl

        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                    "))

        __parser.AddParsedSubObject(Me.__BuildControlrptRoomRentDetl)

        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                    "))

        __parser.AddParsedSubObject(Me.__BuildControlbtnRmDetl)

        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                    "))

        __parser.AddParsedSubObject(Me.__BuildControlbtnRentCorr)

        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                    "))

        __parser.AddParsedSubObject(Me.__BuildControlbtnRoomRent)

        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                "))

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControlchkIncludeTax control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlchkIncludeTax() As Global.System.Web.UI.WebControls.CheckBox

        ' Visible = False keeps the checkbox out of the rendered HTML entirely, not merely hidden
        ' by CSS. Until server code sets Visible to True, nothing is rendered for it and no value
        ' for it is posted.
        Dim __ctrl As Global.System.Web.UI.WebControls.CheckBox

        __ctrl = New Global.System.Web.UI.WebControls.CheckBox
        Me.chkIncludeTax = __ctrl

        __ctrl.TemplateControl = Me
        ' As with the textbox, the skin is applied before the ID and Visible are set, so those
        ' explicit values take precedence.
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "chkIncludeTax"
        __ctrl.Visible = False

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControlbtClse control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlbtClse() As Global.System.Web.UI.HtmlControls.HtmlInputButton

        ' The one button in the bottom bar without display:none, labelled Apply. It is not in
        ' UpdatePanel7's trigger list. An HTML input of type button submits nothing on its own.
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputButton

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputButton
        Me.btClse = __ctrl

        __ctrl.TemplateControl = Me
        __ctrl.Attributes("type") = "button"
        __ctrl.ID = "btClse"
        __ctrl.Value = "Apply"
        __ctrl.Attributes("class") = "NewButton"
        __ctrl.Attributes("style") = "font-weight: normal; margin-top: 0%; color: black; width: 100px; margin-right: 5px;"

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControlbtroom control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlbtroom() As Global.System.Web.UI.HtmlControls.HtmlInputButton

        ' Labelled OK and hidden by display:none, like btnRoomRent. Its ServerClick is registered
        ' in control123 as an asynchronous trigger of UpdatePanel7.
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputButton

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputButton
        Me.btroom = __ctrl

        __ctrl.TemplateControl = Me
        __ctrl.Attributes("type") = "button"
        __ctrl.ID = "btroom"
        __ctrl.Value = "OK"
        __ctrl.Attributes("class") = "NewButton"
        __ctrl.Attributes("style") = "font-weight: normal; margin-top: 0%; color: black; width: 100px; display: none;"

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control44 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control44(ByVal __ctrl As Global.System.Web.UI.Control)

        ' Content template of UpdatePanel7. It adds, in order, Div1, divRoomRent, ButRoomLoad,
        ' hftotRoomRent, txtcaldate and the detail container. It then adds a bottom bar holding
        ' chkIncludeTax, its label, btClse and btroom. Because all of these sit inside the panel's
        ' content, they are re-rendered together when one of the panel's triggers causes an
        ' asynchronous postback.
        Dim __parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl, Global.System.Web.UI.IParserAccessor)

        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                "))

        __parser.AddParsedSubObject(Me.__BuildControlDiv1)

        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                "))

        __parser.AddParsedSubObject(Me.__BuildControldivRoomRent)

        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                "))

        __parser.AddParsedSubObject(Me.__BuildControlButRoomLoad)

        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                "))

        __parser.AddParsedSubObject(Me.__BuildControlhftotRoomRent)

        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                "))

        __parser.AddParsedSubObject(Me.__BuildControltxtcaldate)

        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                "))

        __parser.AddParsedSubObject(Me.__BuildControldivPatientRoomRentDetl)

        ' The inline style pins the bar to the bottom of its nearest positioned ancestor with
        ' position:absolute and bottom:2px. box-sizing:border-box keeps the 7px padding inside the
        ' 100% width, so the bar does not run past the right edge.
        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                <div st" & _
                    "yle=""padding: 7px; background-color: #f1f1f1; text-align: right; bottom: 2px; p" & _
                    "osition: absolute; width: 100%; box-sizing: border-box;"">" & _
                    vbCrLf & "                    "))

        __parser.AddParsedSubObject(Me.__BuildControlchkIncludeTax)

        ' The label is static markup with display:none, not a server control, so server code
        ' cannot toggle it. Its for attribute pairs it with the checkbox id on the client.
        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                    " & _
                    "<label for=""chkIncludeTax"" id=""lblIncludeTax"" style=""display: none; cursor:" & _
                    " pointer;"">" & _
                    vbCrLf & "                        Include Tax</label>" & _
                    vbCrLf & "                    "))

        __parser.AddParsedSubObject(Me.__BuildControlbtClse)

        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                    "))

        __parser.AddParsedSubObject(Me.__BuildControlbtroom)

        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                </div>" & _
                    vbCrLf & "            "))

    End Sub

    '''<summary>
    '''__BuildControl__control120 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control120() As Global.System.Web.UI.AsyncPostBackTrigger

        ' Each trigger pairs a control ID with an event name that starts an asynchronous postback
        ' for UpdatePanel7. If the ID matches no reachable control, or the event name matches no
        ' event on it, the trigger throws when the panel initializes it.
        Dim __ctrl As Global.System.Web.UI.AsyncPostBackTrigger

        __ctrl = New Global.System.Web.UI.AsyncPostBackTrigger

        __ctrl.ControlID = "btnRmDetl"

        __ctrl.EventName = "ServerClick"

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control121 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control121() As Global.System.Web.UI.AsyncPostBackTrigger

        Dim __ctrl As Global.System.Web.UI.AsyncPostBackTrigger

        __ctrl = New Global.System.Web.UI.AsyncPostBackTrigger

        ' ButRoomLoad is one of the children added in control44. Renaming its ID means this string
        ' must change with it.
        __ctrl.ControlID = "ButRoomLoad"

        __ctrl.EventName = "ServerClick"

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control122 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control122() As Global.System.Web.UI.AsyncPostBackTrigger

        Dim __ctrl As Global.System.Web.UI.AsyncPostBackTrigger

        __ctrl = New Global.System.Web.UI.AsyncPostBackTrigger

        ' Must match the ID set on btnRentCorr in its build method.
        __ctrl.ControlID = "btnRentCorr"

        __ctrl.EventName = "ServerClick"

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control123 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control123() As Global.System.Web.UI.AsyncPostBackTrigger

        Dim __ctrl As Global.System.Web.UI.AsyncPostBackTrigger

        __ctrl = New Global.System.Web.UI.AsyncPostBackTrigger

        ' Must match the ID set on btroom, the hidden OK button in the bottom bar.
        __ctrl.ControlID = "btroom"

        __ctrl.EventName = "ServerClick"

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control124 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control124() As Global.System.Web.UI.AsyncPostBackTrigger

        Dim __ctrl As Global.System.Web.UI.AsyncPostBackTrigger

        __ctrl = New Global.System.Web.UI.AsyncPostBackTrigger

        ' Must match the ID set on btnRoomRent inside the detail container.
        __ctrl.ControlID = "btnRoomRent"

        __ctrl.EventName = "ServerClick"

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control119 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control119(ByVal __ctrl As Global.System.Web.UI.UpdatePanelTriggerCollection)

        ' Receives UpdatePanel7's own Triggers collection and adds five ServerClick triggers:
        ' btnRmDetl, ButRoomLoad, btnRentCorr, btroom and btnRoomRent.
        __ctrl.Add(Me.__BuildControl__control120)

        __ctrl.Add(Me.__BuildControl__control121)

        __ctrl.Add(Me.__BuildControl__control122)

        __ctrl.Add(Me.__BuildControl__control123)

        __ctrl.Add(Me.__BuildControl__control124)

    End Sub

    '''<summary>
    '''__BuildControlUpdatePanel7 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlUpdatePanel7() As Global.System.Web.UI.UpdatePanel

        ' Creates UpdatePanel7 and stores it in the page field. Its children come from control44
        ' through a template builder, so they are built when the panel instantiates its template,
        ' not inside this method.
        Dim __ctrl As Global.System.Web.UI.UpdatePanel

        __ctrl = New Global.System.Web.UI.UpdatePanel
        Me.UpdatePanel7 = __ctrl

        __ctrl.ContentTemplate = New Global.System.Web.UI.CompiledTemplateBuilder(AddressOf Me.__BuildControl__control44)

        __ctrl.ID = "UpdatePanel7"

        Me.__BuildControl__control119(__ctrl.Triggers)

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControldivPatientRoomRent control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControldivPatientRoomRent() As Global.System.Web.UI.HtmlControls.HtmlGenericControl

        ' Outer wrapper for UpdatePanel7 with class RoomRentHide. It lies outside the panel, so
        ' partial postbacks from the triggers replace only the panel's content and leave this
        ' div's attributes as the browser has them.
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlGenericControl

        Dim __parser As Global.System.Web.UI.IParserAccessor

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlGenericControl("div")
        Me.divPatientRoomRent = __ctrl

        __ctrl.ID = "divPatientRoomRent"
        __ctrl.Attributes("class") = "RoomRentHide"

        __parser = __ctrl

        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "        "))

        __parser.AddParsedSubObject(Me.__BuildControlUpdatePanel7)

        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "    "))

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control126 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control126(ByVal __ctrl As Global.System.Web.UI.Control)

        ' A template whose whole content is one block of static markup from the page's string
        ' resource. It holds no server controls or bindings.
        Dim __parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl, Global.System.Web.UI.IParserAccessor)

        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(149404, 1349, True))

    End Sub

    '''<summary>
    '''__BuildControl__control128 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control128() As Global.System.Web.UI.DataBoundLiteralControl

        ' Builds the first cells of an advance row. Five static and four bound strings render as
        ' static 0, bound 0, up to bound 3, then static 4. That gives a row-number cell, a date
        ' cell, an ar_no cell, and a balance cell that static 4 leaves open, so the two hidden
        ' inputs added next land inside it.
        Dim __ctrl As Global.System.Web.UI.DataBoundLiteralControl

        __ctrl = New Global.System.Web.UI.DataBoundLiteralControl(5, 4)

        __ctrl.TemplateControl = Me

        __ctrl.SetStaticString(0, vbCrLf & "                        <body>" & _
                    vbCrLf & "                            <tr>" & _
                    vbCrLf & "                                <td style=""text-align: left; width: 1%;"">" & _
                    vbCrLf & "                                    ")

        __ctrl.SetStaticString(1, vbCrLf & "                                </td>" & _
                    vbCrLf & "                                <td style=""text-align: left; width: 10%;"">" & _
                    vbCrLf & "                                    ")

        __ctrl.SetStaticString(2, vbCrLf & "                                </td>" & _
                    vbCrLf & "                                <td style=""text-align: left; width: 10%; padding-left: 10px;"">" & _
                    vbCrLf & "                                    ")

        __ctrl.SetStaticString(3, vbCrLf & "                                </td>" & _
                    vbCrLf & "                                <td style=""text-align: right; width: 10%;"">" & _
                    vbCrLf & "                                    ")

        __ctrl.SetStaticString(4, vbCrLf & "                                    ")

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control128

        Return __ctrl

    End Function

    '''<summary>
    '''__DataBind__control128 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBind__control128(ByVal sender As Object, ByVal e As System.EventArgs)

        ' Computes four values. ItemIndex is zero-based, so adding 1 makes the third row show 3.
        ' ARD_DATE uses dd/MM/yyyy hh:mm:ss tt, a 12-hour clock: a time of 14:05:09 shows as
        ' 02:05:09 followed by the current culture's PM designator. String.Format here has no
        ' provider, so it formats with the current culture.
        Dim __ctrl As Global.System.Web.UI.DataBoundLiteralControl

        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem

        __ctrl = CType(sender, Global.System.Web.UI.DataBoundLiteralControl)

        Container = CType(__ctrl.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)

        __ctrl.SetDataBoundString(0, Global.System.Convert.ToString(Container.ItemIndex + 1, Global.System.Globalization.CultureInfo.CurrentCulture))

        __ctrl.SetDataBoundString(1, Global.System.Convert.ToString(String.Format("{0:dd/MM/yyyy hh:mm:ss tt}", Container.DataItem("ARD_DATE")), Global.System.Globalization.CultureInfo.CurrentCulture))

        __ctrl.SetDataBoundString(2, Global.System.Convert.ToString(Container.DataItem("ar_no"), Global.System.Globalization.CultureInfo.CurrentCulture))

        ' hiddecimalcount picks the precision. A value of "3" gives f3, so a Balance of 1234.5
        ' shows 1234.500. Any other number, such as "2" or "4", gives f2 and 1234.50. CDbl throws
        ' InvalidCastException when the field is empty or not numeric, which aborts the bind. IIf
        ' formats both versions before choosing one.
        __ctrl.SetDataBoundString(3, Global.System.Convert.ToString(Microsoft.VisualBasic.IIf(CDbl(hiddecimalcount.Value) = 3, String.Format("{0:f3}", Container.DataItem("Balance")), String.Format("{0:f2}", Container.DataItem("Balance"))), Global.System.Globalization.CultureInfo.CurrentCulture))

    End Sub

    '''<summary>
    '''__BuildControl__control129 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control129() As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        ' Hidden input carrying the row's Balance unformatted. A Balance of 1234.5678 shows as
        ' 1234.57 in the row but stays 1234.5678 here. Each RepeaterItem is a naming container, so
        ' the repeated ID "hidadvamnt" renders with a distinct per-row prefix.
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me
        __ctrl.Attributes("type") = "hidden"
        __ctrl.Attributes("class") = "advamnt"
        __ctrl.ID = "hidadvamnt"

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control129

        Return __ctrl

    End Function

    '''<summary>
    '''__DataBinding__control129 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBinding__control129(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem

        __ctrl = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)

        Container = CType(__ctrl.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)

        ' Convert.ToString with CurrentCulture writes the number using the current culture's
        ' decimal separator.
        __ctrl.Value = Global.System.Convert.ToString(Container.DataItem("Balance"), Global.System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    '''<summary>
    '''__BuildControl__control130 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control130() As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        ' Hidden input holding the row's AR_SLNO. It shares the class advamnt with hidadvamnt, so
        ' a selector on that class matches both inputs in every row.
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me
        __ctrl.Attributes("type") = "hidden"
        __ctrl.Attributes("class") = "advamnt"
        __ctrl.ID = "hidArslno"

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control130

        Return __ctrl

    End Function

    '''<summary>
    '''__DataBinding__control130 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBinding__control130(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem

        __ctrl = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)

        Container = CType(__ctrl.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)

        __ctrl.Value = Global.System.Convert.ToString(Container.DataItem("AR_SLNO"), Global.System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    '''<summary>
    '''__BuildControl__control131 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control131() As Global.System.Web.UI.DataBoundLiteralControl

        ' Static 0 closes the balance cell and opens a padded cell for ARC_DESCRIPTION. Static 1
        ' closes that cell and opens the last one, left open for the chkAdvance checkbox, which
        ' control127 closes afterwards.
        Dim __ctrl As Global.System.Web.UI.DataBoundLiteralControl

        __ctrl = New Global.System.Web.UI.DataBoundLiteralControl(2, 1)

        __ctrl.TemplateControl = Me

        __ctrl.SetStaticString(0, vbCrLf & "                                </td>" & _
                    vbCrLf & "                                <td style=""text-align: left; width: 10%; padding-left: 10px;"">" & _
                    vbCrLf & "                                    ")

        __ctrl.SetStaticString(1, vbCrLf & "                                </td>" & _
                    vbCrLf & "                                <td style=""text-align: left; width: 10%;"">" & _
                    vbCrLf & "                                    ")

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control131

        Return __ctrl

    End Function

    '''<summary>
    '''__DataBind__control131 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBind__control131(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim __ctrl As Global.System.Web.UI.DataBoundLiteralControl

        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem

        __ctrl = CType(sender, Global.System.Web.UI.DataBoundLiteralControl)

        Container = CType(__ctrl.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)

        __ctrl.SetDataBoundString(0, Global.System.Convert.ToString(Container.DataItem("ARC_DESCRIPTION"), Global.System.Globalization.CultureInfo.CurrentCulture))

    End Sub

    '''<summary>
    '''__BuildControl__control132 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control132() As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox

        ' Checked = True sets each row's starting state on first render. On postback,
        ' HtmlInputCheckBox takes its state from the posted form instead. Every row gets its own
        ' instance, prefixed by its RepeaterItem.
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputCheckBox

        __ctrl.TemplateControl = Me
        __ctrl.ID = "chkAdvance"
        __ctrl.Name = "chkAdvance"
        __ctrl.Attributes("type") = "checkbox"
        __ctrl.Checked = True

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control127 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control127(ByVal __ctrl As Global.System.Web.UI.Control)

        ' Item template for the advance rows. Cells come out as row number, date, ar_no, balance
        ' with the two hidden inputs, description, and checkbox, because control128 and control131
        ' each leave their last cell open for the controls added after them. The closing literal
        ' ends the checkbox cell and the row.
        Dim __parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl, Global.System.Web.UI.IParserAccessor)

        __parser.AddParsedSubObject(Me.__BuildControl__control128)

        __parser.AddParsedSubObject(Me.__BuildControl__control129)

        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                    "))

        __parser.AddParsedSubObject(Me.__BuildControl__control130)

        __parser.AddParsedSubObject(Me.__BuildControl__control131)

        __parser.AddParsedSubObject(Me.__BuildControl__control132)

        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                </td>" & _
                    vbCrLf & "                            </tr>" & _
                    vbCrLf & "                        </body>" & _
                    vbCrLf & "                    "))

    End Sub

End Class
End Namespace
