' Builds the part of the inpatient bill edit page that lists refunds against the bill and room
' category changes, each inside its own UpdatePanel so that it can refresh without a full page
' postback. Each panel's content template holds a Repeater and a hidden input button; the
' Repeaters' header, item and footer templates are build methods that ASP.NET calls once per
' instantiation, so each RepeaterItem gets its own fresh controls. Row values are filled only when
' DataBind runs: each bound control's DataBinding handler reads the current row from its
' RepeaterItem's DataItem. The order in which controls are added is the order their HTML renders,
' and the markup for a row is split across several controls.
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls

Namespace ASP
#Region "Partial Class ip_inpatientbilledit_aspx"
    Partial Public Class ip_inpatientbilledit_aspx
        Inherits Global.IP_InpatientBillEdit
#Region "Repeater"

#Region "Discharge Inpatient Bill"

        ''' <summary>
        ''' Header template of the refund Repeater: appends one data-bound literal, created by its
        ''' own builder, to the header container.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode>
        Private Sub __BuildControl__control270(ByVal __ctrl As Control)
            Dim literal As DataBoundLiteralControl = Me.__BuildControl__control271()
            ' AddParsedSubObject appends to the container's Controls in call order, and that order
            ' is the render order.
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(literal)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControl__control273() As DataBoundLiteralControl
            ' Two static strings and one bound slot render as static 0, bound 0, static 1: this
            ' opens the row and its first cell, writes the refund number, and leaves the cell open
            ' so the hidden inputs added next land inside it.
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                            <body>" & vbCrLf & "                                <tr>" & vbCrLf & "                                    <td>" & vbCrLf & "                                        ")
            literal.SetStaticString(1, vbCrLf & "                                        ")
            ' The bound slot stays empty until DataBind raises DataBinding on this literal.
            AddHandler literal.DataBinding, AddressOf Me.__DataBind__control273
            Return literal
        End Function

        ''' <summary>
        ''' Runs during the Repeater's data binding. BindingContainer is the RepeaterItem that owns
        ''' the literal, and its DataItem is the row being bound. DataItem("RF_NO") is a late-bound,
        ''' string-keyed lookup, so every row must expose that column. Convert.ToString turns DBNull
        ''' into an empty string rather than throwing.
        ''' </summary>
        Public Sub __DataBind__control273(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, System.Convert.ToString(Container.DataItem("RF_NO"), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControl__control274() As HtmlInputHidden
            ' Each row gets its own hidden input. Because RepeaterItem is a naming container, the
            ' same ID "hidrfcslno" can repeat on every row, and the rendered client IDs are made
            ' unique by the item prefix.
            Dim hidden As New HtmlInputHidden()
            hidden.TemplateControl = Me
            ' Writing "type" through IAttributeAccessor stores it as a plain attribute on the
            ' control.
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidrfcslno"
            AddHandler hidden.DataBinding, AddressOf Me.__DataBinding__control274
            Return hidden
        End Function

        ''' <summary>
        ''' Copies the row's RFC_SLNO into the hidden field. The value then travels with the form on
        ''' postback, so server code can find it again through the row's controls without rebinding.
        ''' </summary>
        Public Sub __DataBinding__control274(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = System.Convert.ToString(Container.DataItem("RFC_SLNO"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControl__control275() As HtmlInputHidden
            ' Same pattern as the previous hidden field, but for the refund number. RF_NO is both
            ' shown in the visible cell and kept here.
            Dim hidden As New HtmlInputHidden()
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidrfno"
            AddHandler hidden.DataBinding, AddressOf Me.__DataBinding__control275
            Return hidden
        End Function

        ''' <summary>
        ''' An empty string is stored when RF_NO is DBNull.
        ''' </summary>
        Public Sub __DataBinding__control275(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = System.Convert.ToString(Container.DataItem("RF_NO"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControl__control276() As HtmlInputHidden
            ' Hidden per-row holder for CN_CODE, bound by the handler below.
            Dim hidden As New HtmlInputHidden()
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidcncode"
            AddHandler hidden.DataBinding, AddressOf Me.__DataBinding__control276
            Return hidden
        End Function

        Public Sub __DataBinding__control276(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = System.Convert.ToString(Container.DataItem("CN_CODE"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControl__control277() As HtmlInputHidden
            ' Hidden per-row holder for OU_CODE. It is the last control placed in the first cell
            ' before the rest of the row opens.
            Dim hidden As New HtmlInputHidden()
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidoucode"
            AddHandler hidden.DataBinding, AddressOf Me.__DataBinding__control277
            Return hidden
        End Function

        Public Sub __DataBinding__control277(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = System.Convert.ToString(Container.DataItem("OU_CODE"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControl__control278() As DataBoundLiteralControl
            ' Thirteen static strings alternate with twelve bound values: static 0, bound 0,
            ' static 1, bound 1, and so on up to static 12. Static 0 closes the first cell that
            ' holds the hidden inputs. The static strings that follow open right-aligned amount
            ' cells, or cells whose style attribute is left open for a bound value.
            Dim literal As New DataBoundLiteralControl(13, 12)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td align=""right"">" & vbCrLf & "                                        ")
            literal.SetStaticString(1, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td align=""right"">" & vbCrLf & "                                        ")
            literal.SetStaticString(2, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td align=""right"">" & vbCrLf & "                                        ")
            literal.SetStaticString(3, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td align=""right"">" & vbCrLf & "                                        ")
            literal.SetStaticString(4, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td align=""right"">" & vbCrLf & "                                        ")
            ' Static 5 ends inside an open style attribute, and static 6 closes it. Bound slot 5
            ' therefore supplies the style text for the first tax cell.
            literal.SetStaticString(5, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style='")
            literal.SetStaticString(6, "'>" & vbCrLf & "                                        ")
            ' Static strings 7 and 8 wrap the second tax cell's style in the same way, filled by
            ' bound slot 7.
            literal.SetStaticString(7, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style='")
            literal.SetStaticString(8, "'>" & vbCrLf & "                                        ")
            literal.SetStaticString(9, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td align=""right"">" & vbCrLf & "                                        ")
            literal.SetStaticString(10, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td align=""right"">" & vbCrLf & "                                        ")
            literal.SetStaticString(11, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td align=""right"">" & vbCrLf & "                                        ")
            ' Static 12 closes the last cell and the row after bound slot 11, the outlet
            ' description.
            literal.SetStaticString(12, vbCrLf & "                                    </td>" & vbCrLf & "                                </tr>" & vbCrLf & "                            </body>" & vbCrLf & "                        ")
            AddHandler literal.DataBinding, AddressOf Me.__DataBind__control278
            Return literal
        End Function

        ''' <summary>
        ''' Fills the twelve bound slots in render order. Slot 0 is the refund date; slots 1–4, 6
        ''' and 8–10 are amounts; slots 5 and 7 are tax cell styles; slot 11 is a description.
        ''' </summary>
        Public Sub __DataBind__control278(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            ' DataBinder.Eval applies the format and returns an empty string for a null or DBNull
            ' date. The pattern gives day/month/year and then a 12-hour time with seconds and an
            ' AM/PM designator.
            target.SetDataBoundString(0, System.Convert.ToString(DataBinder.Eval(Container.DataItem, "RFD_DATE", "{0:dd/MM/yyyy hh:mm:ss tt}"), System.Globalization.CultureInfo.CurrentCulture))
            ' The decimal count comes from the page's hiddecimalcount field. Val("2") gives 2, so
            ' 1234.5 formats as "1234.50". TriState.False turns digit grouping off, so there is no
            ' thousands separator. An empty or non-numeric field makes Val return 0, and the
            ' amounts are rounded to whole numbers.
            target.SetDataBoundString(1, System.Convert.ToString(FormatNumber(Container.DataItem("RFN_GROAMT"), CInt(Val(Me.hiddecimalcount.Value)), TriState.UseDefault, TriState.UseDefault, TriState.False), System.Globalization.CultureInfo.CurrentCulture))
            target.SetDataBoundString(2, System.Convert.ToString(FormatNumber(Container.DataItem("RFN_DISAMT"), CInt(Val(Me.hiddecimalcount.Value)), TriState.UseDefault, TriState.UseDefault, TriState.False), System.Globalization.CultureInfo.CurrentCulture))
            target.SetDataBoundString(3, System.Convert.ToString(FormatNumber(Container.DataItem("RFN_NETAMT"), CInt(Val(Me.hiddecimalcount.Value)), TriState.UseDefault, TriState.UseDefault, TriState.False), System.Globalization.CultureInfo.CurrentCulture))
            target.SetDataBoundString(4, System.Convert.ToString(FormatNumber(Container.DataItem("RPN_RTTOTCOPAYMENT"), CInt(Val(Me.hiddecimalcount.Value)), TriState.UseDefault, TriState.UseDefault, TriState.False), System.Globalization.CultureInfo.CurrentCulture))
            ' Hides the tax cells when hidTaxenabled is exactly "N". The comparison is
            ' case-sensitive, so any other value, including an empty one, shows them at 10% width.
            ' Slots 5 and 7 must use the same rule as the matching header cells, or the columns
            ' shift.
            target.SetDataBoundString(5, System.Convert.ToString(IIf(Me.hidTaxenabled.Value = "N", "Display:none", "width: 10%; text-align: right;"), System.Globalization.CultureInfo.CurrentCulture))
            ' Tax amounts still go into the markup when hidden. Only the style stops them from
            ' showing.
            target.SetDataBoundString(6, System.Convert.ToString(FormatNumber(Container.DataItem("RFN_TOTTAXCH"), CInt(Val(Me.hiddecimalcount.Value)), TriState.UseDefault, TriState.UseDefault, TriState.False), System.Globalization.CultureInfo.CurrentCulture))
            target.SetDataBoundString(7, System.Convert.ToString(IIf(Me.hidTaxenabled.Value = "N", "Display:none", "width: 10%; text-align: right;"), System.Globalization.CultureInfo.CurrentCulture))
            target.SetDataBoundString(8, System.Convert.ToString(FormatNumber(Container.DataItem("RFN_TOTTAXCR"), CInt(Val(Me.hiddecimalcount.Value)), TriState.UseDefault, TriState.UseDefault, TriState.False), System.Globalization.CultureInfo.CurrentCulture))
            target.SetDataBoundString(9, System.Convert.ToString(FormatNumber(Container.DataItem("RPN_RTPTPAYABLE"), CInt(Val(Me.hiddecimalcount.Value)), TriState.UseDefault, TriState.UseDefault, TriState.False), System.Globalization.CultureInfo.CurrentCulture))
            target.SetDataBoundString(10, System.Convert.ToString(FormatNumber(Container.DataItem("BMN_RTCREDIT"), CInt(Val(Me.hiddecimalcount.Value)), TriState.UseDefault, TriState.UseDefault, TriState.False), System.Globalization.CultureInfo.CurrentCulture))
            ' The outlet description is written as it comes from the data, with no number
            ' formatting.
            target.SetDataBoundString(11, System.Convert.ToString(Container.DataItem("OUC_DESC"), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode>
        Private Sub __BuildControl__control272(ByVal __ctrl As Control)
            ' Item template for one refund row. The order matters: the opening literal starts the
            ' first cell, the four hidden inputs sit inside it with whitespace between them, and
            ' the row literal closes that cell and renders the rest. Moving a control outside this
            ' sequence would put it outside its table cell.
            Dim literal As DataBoundLiteralControl = Me.__BuildControl__control273()
            Dim hidRfcSlNo, hidRfNo, hidCnCode, hidOuCode As HtmlInputHidden
            Dim literalRow As DataBoundLiteralControl
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(literal)
            hidRfcSlNo = Me.__BuildControl__control274()
            parser.AddParsedSubObject(hidRfcSlNo)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            hidRfNo = Me.__BuildControl__control275()
            parser.AddParsedSubObject(hidRfNo)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            hidCnCode = Me.__BuildControl__control276()
            parser.AddParsedSubObject(hidCnCode)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            hidOuCode = Me.__BuildControl__control277()
            parser.AddParsedSubObject(hidOuCode)
            literalRow = Me.__BuildControl__control278()
            parser.AddParsedSubObject(literalRow)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode>
        Private Sub __BuildControl__control279(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            ' Footer template: after the last row it emits the closing table tag.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </table>" & vbCrLf & "                        "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControlrptBillRefund() As Repeater
            ' Assigning the new Repeater to the page's rptBillRefund field lets the page code bind
            ' it and read its items.
            Dim rptControl As New Repeater()
            Me.rptBillRefund = rptControl
            rptControl.TemplateControl = Me
            ' Each template is a CompiledTemplateBuilder around a build method. InstantiateIn
            ' calls that method with the header, each item or the footer container.
            rptControl.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control270))
            rptControl.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control272))
            rptControl.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control279))
            rptControl.ID = "rptBillRefund"
            Return rptControl
        End Function

        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControlbtnLabRefund() As HtmlInputButton
            Dim btnControl As New HtmlInputButton()
            Me.btnLabRefund = btnControl
            btnControl.TemplateControl = Me
            CType(btnControl, IAttributeAccessor).SetAttribute("type", "button")
            btnControl.ID = "btnLabRefund"
            CType(btnControl, IAttributeAccessor).SetAttribute("style", "display: none")
            Return btnControl
        End Function

        <System.Diagnostics.DebuggerNonUserCode>
        Private Sub __BuildControl__control269(ByVal __ctrl As Control)
            Dim rptControl As Repeater
            Dim btnControl As HtmlInputButton
            Dim parser As IParserAccessor = __ctrl
            ' Content of UpdatePanel8: a centered div holding the refund Repeater and then the
            ' hidden button. Both sit inside the panel, so both are re-rendered on a partial
            ' update.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <div id=""div6"" align=""center"" style=""width: 100%;"">" & vbCrLf & "                    "))
            rptControl = Me.__BuildControlrptBillRefund()
            parser.AddParsedSubObject(rptControl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            btnControl = Me.__BuildControlbtnLabRefund()
            parser.AddParsedSubObject(btnControl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </div>" & vbCrLf & "            "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControl__control281() As AsyncPostBackTrigger
            ' The trigger finds the button by ID and event name. Renaming btnLabRefund or its
            ' ServerClick event without updating these strings would break the async refresh.
            Dim trigger As New AsyncPostBackTrigger()
            trigger.ControlID = "btnLabRefund"
            trigger.EventName = "ServerClick"
            Return trigger
        End Function

        <System.Diagnostics.DebuggerNonUserCode>
        Private Sub __BuildControl__control280(ByVal __ctrl As UpdatePanelTriggerCollection)
            ' Adds the single async trigger to the panel's trigger collection.
            Dim trigger As AsyncPostBackTrigger = Me.__BuildControl__control281()
            __ctrl.Add(trigger)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControlUpdatePanel8() As UpdatePanel
            Dim panel As New UpdatePanel()
            Me.UpdatePanel8 = panel
            ' The content template is built when the panel instantiates it, so the refund Repeater
            ' and button exist only after that point.
            panel.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control269))
            panel.ID = "UpdatePanel8"
            ' Triggers are registered after the ID is set and before the panel is returned to its
            ' parent.
            Me.__BuildControl__control280(panel.Triggers)
            Return panel
        End Function

#End Region

#Region "Room Catagory Change"

        <System.Diagnostics.DebuggerNonUserCode>
        Private Sub __BuildControl__control283(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            ' Header of the room category Repeater: a single literal whose text is read from the
            ' page's resources rather than built from strings here.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(155836, 608, True))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControl__control285() As DataBoundLiteralControl
            ' Two static strings and two bound slots interleaved, plus a trailing static string.
            ' This renders a row with a serial number cell, then a second cell that holds the
            ' description and stays open for the hidden code field.
            Dim literal As New DataBoundLiteralControl(3, 2)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                        <body>" & vbCrLf & "                            <tr>" & vbCrLf & "                                <td style=""width: 1%;"">" & vbCrLf & "                                    ")
            literal.SetStaticString(1, vbCrLf & "                                </td>" & vbCrLf & "                                <td style=""width: 1%;"">" & vbCrLf & "                                    ")
            literal.SetStaticString(2, vbCrLf & "                                    ")
            AddHandler literal.DataBinding, AddressOf Me.__DataBind__control285
            Return literal
        End Function

        ''' <summary>
        ''' Fills the serial number and category description for the row being bound.
        ''' </summary>
        Public Sub __DataBind__control285(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            ' ItemIndex is zero-based, so the first row shows 1 and the fifth shows 5. The number
            ' follows bind order, not any value in the data.
            target.SetDataBoundString(0, System.Convert.ToString(Container.ItemIndex + 1, System.Globalization.CultureInfo.CurrentCulture))
            target.SetDataBoundString(1, System.Convert.ToString(Container.DataItem("RCC_DESC"), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        ''' <summary>
        ''' Per-row hidden holder for RC_CODE. Its ID repeats on every row, as the RepeaterItem
        ''' naming container allows.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControl__control286() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidRccode"
            AddHandler hidden.DataBinding, AddressOf Me.__DataBinding__control286
            Return hidden
        End Function

        Public Sub __DataBinding__control286(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = System.Convert.ToString(Container.DataItem("RC_CODE"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode>
        Private Sub __BuildControl__control284(ByVal __ctrl As Control)
            ' Room category row: the opening literal, then the hidden code field inside the
            ' still-open second cell, then a literal that closes the cell and the row. Reordering
            ' these would leave the hidden field outside the cell.
            Dim literal As DataBoundLiteralControl = Me.__BuildControl__control285()
            Dim hidRcCode As HtmlInputHidden
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(literal)
            hidRcCode = Me.__BuildControl__control286()
            parser.AddParsedSubObject(hidRcCode)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                            </tr>" & vbCrLf & "                        </body>" & vbCrLf & "                    "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode>
        Private Sub __BuildControl__control287(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            ' Footer emits the closing table tag after the last room category row.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        " & vbCrLf & "                        </table>" & vbCrLf & "                    "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControlrptRoomcatgory() As Repeater
            Dim rptControl As New Repeater()
            ' Stored in the page field rptRoomcatgory so the page code can bind it and walk its
            ' items.
            Me.rptRoomcatgory = rptControl
            rptControl.TemplateControl = Me
            rptControl.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control283))
            rptControl.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control284))
            rptControl.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control287))
            rptControl.ID = "rptRoomcatgory"
            Return rptControl
        End Function

        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControlbtnRoomcategoryChange() As HtmlInputButton
            Dim btnControl As New HtmlInputButton()
            Me.btnRoomcategoryChange = btnControl
            btnControl.TemplateControl = Me
            CType(btnControl, IAttributeAccessor).SetAttribute("type", "button")
            btnControl.ID = "btnRoomcategoryChange"
            CType(btnControl, IAttributeAccessor).SetAttribute("style", "display: none")
            Return btnControl
        End Function

        <System.Diagnostics.DebuggerNonUserCode>
        Private Sub __BuildControl__control282(ByVal __ctrl As Control)
            Dim rptControl As Repeater
            Dim btnControl As HtmlInputButton
            Dim parser As IParserAccessor = __ctrl
            ' Content of upRoomcategory: the Repeater and then the hidden button, with whitespace
            ' literals only and no wrapping div.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            rptControl = Me.__BuildControlrptRoomcatgory()
            parser.AddParsedSubObject(rptControl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            btnControl = Me.__BuildControlbtnRoomcategoryChange()
            parser.AddParsedSubObject(btnControl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControlupRoomcategory() As UpdatePanel
            Dim panel As New UpdatePanel()
            Me.upRoomcategory = panel
            ' No Triggers are added to this panel. With the UpdatePanel defaults, postbacks from
            ' controls inside it, such as this button, still refresh it asynchronously.
            panel.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control282))
            panel.ID = "upRoomcategory"
            Return panel
        End Function

#End Region

#End Region
    End Class
#End Region
End Namespace
