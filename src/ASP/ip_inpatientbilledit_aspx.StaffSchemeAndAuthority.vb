' Builds the server controls for part of an inpatient bill edit page: an update panel whose
' asynchronous postbacks are tied to three buttons, a staff lookup block of text boxes, hidden
' fields and buttons, a scheme selector row, save and reason controls, an authority drop-down, a
' print panel, a title block, and the header and item pieces of a repeater that lists room rent
' rows. Each builder creates one control, stores it in the page field of the same name where one
' exists, sets its ID and attributes, and returns it to a parent builder. The parent adds it to a
' cell, trigger or item collection, or passes it to AddParsedSubObject, so children are added in
' the order the markup is rendered. Update panel templates are passed as delegates, so their
' contents are built only when the panel instantiates the template. The repeater pieces register
' DataBinding handlers that read columns from the current RepeaterItem's DataItem each time the
' repeater binds a row.
Imports System.Globalization
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP

    Partial Public Class ip_inpatientbilledit_aspx
        Inherits Global.IP_InpatientBillEdit

        ''' <summary>
        ''' Makes a Click on the control with ID btLabBottomRate refresh its panel through an
        ''' asynchronous postback. The ID is resolved at run time by the owning UpdatePanel, which
        ''' raises an error if no such control is found.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control32() As AsyncPostBackTrigger
            Dim trigger As New AsyncPostBackTrigger()
            trigger.ControlID = "btLabBottomRate"
            trigger.EventName = "Click"
            Return trigger
        End Function

        ''' <summary>
        ''' Same pattern as the trigger above, for the btLabBill button's Click event.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control33() As AsyncPostBackTrigger
            Dim trigger As New AsyncPostBackTrigger()
            trigger.ControlID = "btLabBill"
            trigger.EventName = "Click"
            Return trigger
        End Function

        ''' <summary>
        ''' Trigger for srchbtnservr. It is the third and last trigger that the collection builder
        ''' below adds to UpdatePanel1.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control34() As AsyncPostBackTrigger
            Dim trigger As New AsyncPostBackTrigger()
            trigger.ControlID = "srchbtnservr"
            trigger.EventName = "click"
            Return trigger
        End Function

        ''' <summary>
        ''' Fills the trigger collection of UpdatePanel1 in order: bottom rate, lab bill, then
        ''' search. Removing an entry here stops that button from refreshing the panel
        ''' asynchronously.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control31(ByVal triggers As UpdatePanelTriggerCollection)
            Dim labBottomRateTrigger As AsyncPostBackTrigger = __BuildControl__control32()
            triggers.Add(labBottomRateTrigger)
            Dim labBillTrigger As AsyncPostBackTrigger = __BuildControl__control33()
            triggers.Add(labBillTrigger)
            Dim searchTrigger As AsyncPostBackTrigger = __BuildControl__control34()
            triggers.Add(searchTrigger)
        End Sub

        ''' <summary>
        ''' Builds UpdatePanel1. Its content comes from the template delegate
        ''' __BuildControl__control9, and its triggers come from the collection builder above. The
        ''' field is assigned before any properties are set, so it refers to this exact instance.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlUpdatePanel1() As UpdatePanel
            Dim panel As New UpdatePanel()
            UpdatePanel1 = panel
            ' Only the delegate is stored at this point. The template's controls are created
            ' later, when the panel instantiates its content template.
            panel.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control9))
            panel.ID = "UpdatePanel1"
            __BuildControl__control31(panel.Triggers)
            Return panel
        End Function

        ''' <summary>
        ''' Editable staff code box. ApplyStyleSheetSkin runs before ID and attributes are set, so
        ''' any property set afterwards overrides the stylesheet theme skin. Each text box below
        ''' keeps this order.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControltxtstaffcode() As TextBox
            Dim box As New TextBox()
            txtstaffcode = box
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtstaffcode"
            ' Written through IAttributeAccessor, so it is rendered as an inline style attribute
            ' rather than set through the typed Width property.
            DirectCast(box, IAttributeAccessor).SetAttribute("Style", "width: 57%;")
            Return box
        End Function

        ''' <summary>
        ''' Disabled display box. Browsers do not submit disabled inputs, so text shown here does
        ''' not come back in the posted form data.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlTextBox1() As TextBox
            Dim box As New TextBox()
            TextBox1 = box
            box.ApplyStyleSheetSkin(Me)
            box.ID = "TextBox1"
            box.Enabled = False
            DirectCast(box, IAttributeAccessor).SetAttribute("Style", "width: 70%;")
            Return box
        End Function

        ''' <summary>
        ''' Disabled box for the employee name. As with TextBox1, its value is display-only and is
        ''' not posted back.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControltxtempname() As TextBox
            Dim box As New TextBox()
            txtempname = box
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtempname"
            box.Enabled = False
            DirectCast(box, IAttributeAccessor).SetAttribute("Style", "width: 65%;")
            Return box
        End Function

        ''' <summary>
        ''' Disabled date-of-birth display box, 70% wide, following the same disabled pattern.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControltxtdob() As TextBox
            Dim box As New TextBox()
            txtdob = box
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtdob"
            box.Enabled = False
            DirectCast(box, IAttributeAccessor).SetAttribute("Style", "width: 70%;")
            Return box
        End Function

        ''' <summary>
        ''' Disabled designation display box, 80% wide.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControltxtdesignation() As TextBox
            Dim box As New TextBox()
            txtdesignation = box
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtdesignation"
            box.Enabled = False
            DirectCast(box, IAttributeAccessor).SetAttribute("Style", "width: 80%;")
            Return box
        End Function

        ''' <summary>
        ''' Disabled department display box, 80% wide, the last of the read-only staff fields.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControltxtdepartment() As TextBox
            Dim box As New TextBox()
            txtdepartment = box
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtdepartment"
            box.Enabled = False
            DirectCast(box, IAttributeAccessor).SetAttribute("Style", "width: 80%;")
            Return box
        End Function

        ''' <summary>
        ''' Hidden input that starts with an empty value on every build. During a postback, the
        ''' submitted value is loaded into Value after the control is built, so a value set in the
        ''' browser reaches the server.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnstaffcucode() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hdnstaffcucode = hidden
            DirectCast(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hdnstaffcucode"
            hidden.Value = ""
            Return hidden
        End Function

        ''' <summary>
        ''' Hidden field with the same empty-start, post-back behaviour as hdnstaffcucode.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnopcpayroll() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hdnopcpayroll = hidden
            DirectCast(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hdnopcpayroll"
            hidden.Value = ""
            Return hidden
        End Function

        ''' <summary>
        ''' Third hidden field in the staff block, also starting empty.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnstaffcuname() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hdnstaffcuname = hidden
            DirectCast(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hdnstaffcuname"
            hidden.Value = ""
            Return hidden
        End Function

        ''' <summary>
        ''' Editable employee code box. Unlike the display boxes it is enabled, so its text is
        ''' posted back.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControltxtempcode() As TextBox
            Dim box As New TextBox()
            txtempcode = box
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtempcode"
            DirectCast(box, IAttributeAccessor).SetAttribute("Style", "margin-right: 5%;")
            Return box
        End Function

        ''' <summary>
        ''' Editable employee name box, 79% wide, enabled and therefore posted.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControltxtemployeename() As TextBox
            Dim box As New TextBox()
            txtemployeename = box
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtemployeename"
            DirectCast(box, IAttributeAccessor).SetAttribute("Style", "width: 79%;")
            Return box
        End Function

        ''' <summary>
        ''' type="button" stops the browser from submitting the form natively when this button is
        ''' clicked. The caption is added as a literal child, so it renders as the button's inner
        ''' content, including the leading line break and indentation.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlbtsearch() As HtmlButton
            Dim button As New HtmlButton()
            btsearch = button
            button.ID = "btsearch"
            DirectCast(button, IAttributeAccessor).SetAttribute("type", "button")
            DirectCast(button, IAttributeAccessor).SetAttribute("title", "Search")
            DirectCast(button, IAttributeAccessor).SetAttribute("style", "margin-right: 3%;")
            DirectCast(button, IAttributeAccessor).SetAttribute("class", "NewButton")
            Dim parser As IParserAccessor = button
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                Search Employee"))
            Return button
        End Function

        ''' <summary>
        ''' Clear button built the same way as the search button: it does not submit the form
        ''' natively, and its caption is a literal child.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnclear() As HtmlButton
            Dim button As New HtmlButton()
            btnclear = button
            button.ID = "btnclear"
            DirectCast(button, IAttributeAccessor).SetAttribute("type", "button")
            DirectCast(button, IAttributeAccessor).SetAttribute("title", "Clear")
            DirectCast(button, IAttributeAccessor).SetAttribute("class", "NewButton")
            Dim parser As IParserAccessor = button
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                Clear"))
            Return button
        End Function

        ''' <summary>
        ''' Label cell for the scheme row. It is the first of the two cells added by
        ''' __BuildControl__control35.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control36() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            DirectCast(cell, IAttributeAccessor).SetAttribute("style", "text-align: center; width: 30%; height: 20%;")
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    Scheme" & vbCrLf & "                "))
            Return cell
        End Function

        ''' <summary>
        ''' Plain HTML select with no options added here, so it renders empty unless options are
        ''' added to it later.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlcmbscheme() As HtmlSelect
            Dim selectBox As New HtmlSelect()
            cmbscheme = selectBox
            selectBox.ID = "cmbscheme"
            DirectCast(selectBox, IAttributeAccessor).SetAttribute("style", "width: 92%")
            Return selectBox
        End Function

        ''' <summary>
        ''' Wraps the scheme select between whitespace literals. AddParsedSubObject appends children
        ''' in call order, which keeps the select between them.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control37() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            Dim schemeSelect As HtmlSelect
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            schemeSelect = __BuildControlcmbscheme()
            parser.AddParsedSubObject(schemeSelect)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            Return cell
        End Function

        ''' <summary>
        ''' Adds the label cell and then the select cell. This call order sets the column order of
        ''' the scheme row.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control35(ByVal cells As HtmlTableCellCollection)
            Dim labelCell As HtmlTableCell = __BuildControl__control36()
            cells.Add(labelCell)
            Dim selectCell As HtmlTableCell = __BuildControl__control37()
            cells.Add(selectCell)
        End Sub

        ''' <summary>
        ''' The scheme row has its own ID and page field, so the whole two-cell row can be reached
        ''' from the page as one control.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlscheme() As HtmlTableRow
            Dim row As New HtmlTableRow()
            scheme = row
            row.ID = "scheme"
            __BuildControl__control35(row.Cells)
            Return row
        End Function

        ''' <summary>
        ''' Save button with a fixed 100px by 30px size. Like the other HtmlButtons here,
        ''' type="button" prevents a native form submit.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlbutsavescheme() As HtmlButton
            Dim button As New HtmlButton()
            butsavescheme = button
            button.ID = "butsavescheme"
            DirectCast(button, IAttributeAccessor).SetAttribute("type", "button")
            DirectCast(button, IAttributeAccessor).SetAttribute("title", "Save")
            DirectCast(button, IAttributeAccessor).SetAttribute("style", "width: 100px; height: 30px; margin-right: 28px;")
            DirectCast(button, IAttributeAccessor).SetAttribute("class", "NewButton")
            Dim parser As IParserAccessor = button
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                Save"))
            Return button
        End Function

        ''' <summary>
        ''' Editable reason text box, 85% wide.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControltxtreason() As TextBox
            Dim box As New TextBox()
            txtreason = box
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtreason"
            DirectCast(box, IAttributeAccessor).SetAttribute("Style", "width: 85%;")
            Return box
        End Function

        ''' <summary>
        ''' Only Text is set. ListItem.Value falls back to Text when no value is given, so this item
        ''' reports the value "--Select--".
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control39() As ListItem
            Dim item As New ListItem()
            item.Text = "--Select--"
            Return item
        End Function

        ''' <summary>
        ''' Places the placeholder at index 0. Any items appended later follow it.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control38(ByVal items As ListItemCollection)
            Dim selectItem As ListItem = __BuildControl__control39()
            items.Add(selectItem)
        End Sub

        ''' <summary>
        ''' Authority drop-down that starts with just the placeholder item. Width is set through the
        ''' typed property, not a style attribute.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlDdlAuthority() As DropDownList
            Dim list As New DropDownList()
            DdlAuthority = list
            list.ApplyStyleSheetSkin(Me)
            list.ID = "DdlAuthority"
            DirectCast(list, IAttributeAccessor).SetAttribute("class", "chooseCombo")
            ' A percentage unit, rendered as width:88%.
            list.Width = New Unit(88.0R, UnitType.Percentage)
            __BuildControl__control38(list.Items)
            Return list
        End Function

        ''' <summary>
        ''' Static label cell, "Summary Print", for the print row.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control42() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            Summary Print" & vbCrLf & "                        "))
            Return cell
        End Function

        ''' <summary>
        ''' The print target is raw HTML inside a literal, not a server control. The div with id
        ''' btnSummary exists only in the rendered markup and has no server-side field or event.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control43() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            cell.Align = "center"
            cell.VAlign = "middle"
            DirectCast(cell, IAttributeAccessor).SetAttribute("style", "cursor: pointer")
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl(vbCrLf &
                "                            <div id=""btnSummary"" class=""mouse-visible divprint "">" & vbCrLf &
                "                                <img src=""../img/print.png"" class=""ButtonImg"" />Print" & vbCrLf &
                "                            </div>" & vbCrLf &
                "                        "))
            Return cell
        End Function

        ''' <summary>
        ''' Label cell first, then the print cell, giving the two columns of trSum.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control41(ByVal cells As HtmlTableCellCollection)
            Dim labelCell As HtmlTableCell = __BuildControl__control42()
            cells.Add(labelCell)
            Dim printCell As HtmlTableCell = __BuildControl__control43()
            cells.Add(printCell)
        End Sub

        ''' <summary>
        ''' TemplateControl is set because this row is built inside the upPrint template rather than
        ''' directly under the page.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControltrSum() As HtmlTableRow
            Dim row As New HtmlTableRow()
            trSum = row
            row.TemplateControl = Me
            row.ID = "trSum"
            __BuildControl__control41(row.Cells)
            Return row
        End Function

        ''' <summary>
        ''' Template body for upPrint. It writes the opening table markup, adds the trSum row, and
        ''' then adds a resource-based literal that holds the remaining markup. The order of these
        ''' three calls is the order in which they render.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control40(ByVal container As Control)
            Dim summaryRow As HtmlTableRow
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <table style=""width: 100%; margin-top: 10px; height: 100px"">" & vbCrLf & "                    "))
            summaryRow = __BuildControltrSum()
            parser.AddParsedSubObject(summaryRow)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(147808, 518, True))
        End Sub

        ''' <summary>
        ''' upPrint registers no triggers of its own. Its content comes from
        ''' __BuildControl__control40 when the template is instantiated.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlupPrint() As UpdatePanel
            Dim panel As New UpdatePanel()
            upPrint = panel
            panel.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control40))
            panel.ID = "upPrint"
            Return panel
        End Function

        ''' <summary>
        ''' Title block for the room rent section. It is absolutely positioned at top 0 through its
        ''' inline style.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlDiv1() As HtmlGenericControl
            Dim div As New HtmlGenericControl("div")
            Div1 = div
            div.TemplateControl = Me
            div.ID = "Div1"
            DirectCast(div, IAttributeAccessor).SetAttribute("class", "TitleDisplay")
            DirectCast(div, IAttributeAccessor).SetAttribute("style", "position: absolute; width: 97.8%; margin: 3px; top: 0px; color: black;")
            Dim parser As IParserAccessor = div
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    Room Rent Details" & vbCrLf & "                "))
            Return div
        End Function

        ''' <summary>
        ''' DataBoundLiteralControl(2, 1) has two static strings and one bound slot, rendered as
        ''' static 0, bound 0, static 1. The bound slot falls inside the style='...' of the last
        ''' header cell, so only that cell's style is decided at bind time.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control46() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf &
                "                            <table id=""SearchDetails"" style=""width: 100%;"" class=""CommonTable"" cellspacing=""0"" cellpadding=""0"">" & vbCrLf &
                "                                <thead>" & vbCrLf &
                "                                    <tr>" & vbCrLf &
                "                                        <th style=""text-align: left; width: 2%;"">" & vbCrLf &
                "                                            Sl#" & vbCrLf &
                "                                        </th>" & vbCrLf &
                "                                        <th style=""text-align: left; width: 5%;"">" & vbCrLf &
                "                                            Bed" & vbCrLf &
                "                                        </th>" & vbCrLf &
                "                                        <th style=""text-align: left; width: 15%;"">" & vbCrLf &
                "                                            RoomType" & vbCrLf &
                "                                        </th>" & vbCrLf &
                "                                        <th style=""text-align: left; width: 10%;"">" & vbCrLf &
                "                                            From Date" & vbCrLf &
                "                                        </th>" & vbCrLf &
                "                                        <th style=""text-align: left; width: 10%;"">" & vbCrLf &
                "                                            End Date" & vbCrLf &
                "                                        </th>" & vbCrLf &
                "                                        <th style=""text-align: left; width: 7%;"">" & vbCrLf &
                "                                            Occupied By" & vbCrLf &
                "                                        </th>" & vbCrLf &
                "                                        <th style=""width: 11%; text-align: right;"">" & vbCrLf &
                "                                            Room Rent" & vbCrLf &
                "                                        </th>" & vbCrLf &
                "                                        <th style=""width: 10%; text-align: right;"">" & vbCrLf &
                "                                            Days/Hr." & vbCrLf &
                "                                        </th>" & vbCrLf &
                "                                        <th style=""width: 10%; text-align: right;"">" & vbCrLf &
                "                                            Total Rent" & vbCrLf &
                "                                        </th>" & vbCrLf &
                "                                        <th style=""width: 10%; text-align: right;"">" & vbCrLf &
                "                                            Discount" & vbCrLf &
                "                                        </th>" & vbCrLf &
                "                                        <th style='")
            literal.SetStaticString(1, "'>" & vbCrLf &
                "                                            Total Tax" & vbCrLf &
                "                                        </th>" & vbCrLf &
                "                                    </tr>" & vbCrLf &
                "                                </thead>" & vbCrLf &
                "                        ")
            ' The style is filled in when the repeater binds, not when the control is built.
            ' Without this handler the Total Tax header would get an empty style.
            AddHandler literal.DataBinding, AddressOf Me.__DataBind__control46
            Return literal
        End Function

        ''' <summary>
        ''' Chooses the style of the Total Tax header from hidTaxenabled. A value of "N" gives
        ''' style='Display:none', which hides the column header. Other values, such as "Y" or an
        ''' empty string, give a right-aligned header 10% wide.
        ''' </summary>
        Public Sub __DataBind__control46(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim container As RepeaterItem
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            ' The cast needs the literal to sit inside a RepeaterItem. CType raises
            ' InvalidCastException for any other binding container.
            container = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, Convert.ToString(IIf(hidTaxenabled.Value = "N", "Display:none", "width: 10%;text-align: right;"), CultureInfo.CurrentCulture))
        End Sub

        ''' <summary>
        ''' Header template body: it adds only the data-bound header literal built above.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control45(ByVal container As Control)
            Dim headerLiteral As DataBoundLiteralControl = __BuildControl__control46()
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(headerLiteral)
        End Sub

        ''' <summary>
        ''' Item literal with five static strings and four bound slots, rendered alternately from
        ''' static 0 to static 4. Bound 0 goes in the data-slno attribute, and bounds 1 to 3 go in
        ''' the serial, bed and room type cells. Static 4 leaves the room type cell open, so
        ''' controls added after it render inside that cell.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control48() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(5, 4)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                            <body>" & vbCrLf & "                                <tr data-slno=""")
            literal.SetStaticString(1, """>" & vbCrLf & "                                    <td style=""text-align: left; width: 2%;"">" & vbCrLf & "                                        ")
            literal.SetStaticString(2, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""text-align: left; width: 5%;"">" & vbCrLf & "                                        ")
            literal.SetStaticString(3, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""text-align: left; width: 15%;"">" & vbCrLf & "                                        ")
            literal.SetStaticString(4, vbCrLf & "                                        ")
            AddHandler literal.DataBinding, AddressOf Me.__DataBind__control48
            Return literal
        End Function

        ''' <summary>
        ''' Fills the four slots for one row. ItemIndex is zero-based, so the third row gets
        ''' data-slno="2" and shows 3 in the serial cell.
        ''' </summary>
        Public Sub __DataBind__control48(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim container As RepeaterItem
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            container = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, Convert.ToString(container.ItemIndex, CultureInfo.CurrentCulture))
            target.SetDataBoundString(1, Convert.ToString(container.ItemIndex + 1, CultureInfo.CurrentCulture))
            ' DataItem is indexed late-bound by column name, so the data item needs a string
            ' indexer holding these columns. A DBNull or Nothing value converts to an empty
            ' string, and a missing column raises from the indexer.
            target.SetDataBoundString(2, Convert.ToString(container.DataItem("BDC_NO"), CultureInfo.CurrentCulture))
            target.SetDataBoundString(3, Convert.ToString(container.DataItem("rtc_desc"), CultureInfo.CurrentCulture))
        End Sub

        ''' <summary>
        ''' Per-row hidden input. Each RepeaterItem is a naming container, so the repeated server ID
        ''' hidrmslno gets a distinct client ID in every row.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control49() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidden.TemplateControl = Me
            DirectCast(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidrmslno"
            AddHandler hidden.DataBinding, AddressOf Me.__DataBinding__control49
            Return hidden
        End Function

        ''' <summary>
        ''' Copies the row's RM_SLNO into the hidden value as text. A DBNull value becomes an empty
        ''' string.
        ''' </summary>
        Public Sub __DataBinding__control49(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim container As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            container = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(container.DataItem("RM_SLNO"), CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Per-row hidden input for the room type code, following the same pattern as hidrmslno.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control50() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidden.TemplateControl = Me
            DirectCast(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hfRtCode"
            AddHandler hidden.DataBinding, AddressOf Me.__DataBinding__control50
            Return hidden
        End Function

        ''' <summary>
        ''' Stores RT_CODE from the current row, converted to text with the current culture.
        ''' </summary>
        Public Sub __DataBinding__control50(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim container As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            container = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(container.DataItem("RT_CODE"), CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Per-row hidden input that holds the Days column.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control51() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidden.TemplateControl = Me
            DirectCast(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hfRmDays"
            AddHandler hidden.DataBinding, AddressOf Me.__DataBinding__control51
            Return hidden
        End Function

        ''' <summary>
        ''' Days is converted with CultureInfo.CurrentCulture, so a fractional value is written with
        ''' that culture's decimal separator, for example 1.5 or 1,5.
        ''' </summary>
        Public Sub __DataBinding__control51(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim container As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            container = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(container.DataItem("Days"), CultureInfo.CurrentCulture)
        End Sub

    End Class

End Namespace
