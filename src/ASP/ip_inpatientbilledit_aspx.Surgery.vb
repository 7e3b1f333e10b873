' Builds the surgery-details part of the inpatient bill edit page as a tree of controls. The outer
' piece is a div, hidden at first, holding an update panel. The panel's content template places a
' surgery repeater and then a row of page-level hidden fields. Each builder creates one control,
' stores it in the matching page field where there is one, and returns it to a parent builder. The
' parent adds it with AddParsedSubObject, so the order of those calls is the render order.
' Literals and per-row hidden inputs get their values in DataBinding handlers that read the
' current RepeaterItem's data item, and one table header hides its two tax columns based on the
' page's hidTaxenabled value.
Imports System.Globalization
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
    Partial Public Class ip_inpatientbilledit_aspx
        Inherits Global.IP_InpatientBillEdit

        ''' <summary>
        ''' Creates the surgery repeater and stores it in rptSurgery first, so page code works on
        ''' the same instance the tree holds. The header, item and footer templates are passed as
        ''' BuildTemplateMethod delegates. The repeater runs the header and footer builders once
        ''' each and the item builder once per data row. Visible starts as False, so none of its
        ''' output renders until Visible is set to True.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlrptSurgery() As Repeater
            Dim result As Repeater
            Dim ctrl As New Repeater()
            rptSurgery = ctrl
            ctrl.TemplateControl = Me
            ctrl.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control135))
            ctrl.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control137))
            ctrl.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control149))
            ctrl.ID = "rptSurgery"
            ctrl.Visible = False
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' Creates the hfsurgerybill hidden input and keeps it in the page field of that name, so
        ''' its posted value can be read after a postback. The ID decides the UniqueID that the
        ''' posted value is matched against, so renaming it breaks the round trip. The explicit type
        ''' attribute makes it render as type="hidden". The nine page-level hidden-field builders
        ''' after this one follow the same steps with their own field and ID.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlhfsurgerybill() As HtmlInputHidden
            Dim result As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            hfsurgerybill = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hfsurgerybill"
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' Same steps for hfGrossSurgeryamt. It is added second among the hidden fields that follow
        ''' the repeater in the panel content.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlhfGrossSurgeryamt() As HtmlInputHidden
            Dim result As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            hfGrossSurgeryamt = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hfGrossSurgeryamt"
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' Same steps for hideditrights. The value travels with the form like any other input, so
        ''' the browser can read and change it.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlhideditrights() As HtmlInputHidden
            Dim result As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            hideditrights = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hideditrights"
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' Same steps for hiddelright, stored in its own page field so its value can be set before
        ''' render or read after postback.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlhiddelright() As HtmlInputHidden
            Dim result As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            hiddelright = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hiddelright"
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' Same steps for hidrateeditrights. It sits in the same update panel as the repeater, so
        ''' both refresh together.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlhidrateeditrights() As HtmlInputHidden
            Dim result As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            hidrateeditrights = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidrateeditrights"
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' Same steps for hfeditapprovalcode. As with its siblings, the page field is assigned
        ''' before the ID is set, and the order among these steps does not change the result.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlhfeditapprovalcode() As HtmlInputHidden
            Dim result As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            hfeditapprovalcode = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hfeditapprovalcode"
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' Same steps for hidChangeIns, one of the three change fields added in sequence near the
        ''' end of the panel content.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlhidChangeIns() As HtmlInputHidden
            Dim result As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            hidChangeIns = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidChangeIns"
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' Same steps for hidChangeSch, added right after hidChangeIns.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlhidChangeSch() As HtmlInputHidden
            Dim result As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            hidChangeSch = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidChangeSch"
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' Same steps for hidChangeRmcat, added after hidChangeSch and before hidCoveredAll.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlhidChangeRmcat() As HtmlInputHidden
            Dim result As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            hidChangeRmcat = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidChangeRmcat"
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' Same steps for hidCoveredAll, the last hidden field in the panel content.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlhidCoveredAll() As HtmlInputHidden
            Dim result As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            hidCoveredAll = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidCoveredAll"
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' Fills the update panel's content container in render order. First comes a block of
        ''' static markup read from the page's string resource by offset and length. Then come the
        ''' repeater, a literal holding a closing div tag, and the ten hidden fields, each followed
        ''' by a whitespace literal. Because all of these sit inside the UpdatePanel, a partial
        ''' postback that refreshes upSurgery re-renders the repeater rows and all ten hidden values
        ''' together. The locals only carry each control from its builder to AddParsedSubObject.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control134(ByVal __ctrl As Control)
            Dim surgeryRepeater As Repeater
            Dim rmcatHidden, coveredAllHidden, surgeryBillHidden, grossSurgeryHidden, editRightsHidden, delRightHidden, rateEditRightsHidden, approvalCodeHidden, changeInsHidden, changeSchHidden As HtmlInputHidden
            Dim parser As IParserAccessor = __ctrl
            ' Must stay first, because the repeater and the closing tag that follow continue the
            ' markup it emits.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(150753, 321, True))
            surgeryRepeater = __BuildControlrptSurgery()
            parser.AddParsedSubObject(surgeryRepeater)
            ' Placed after the repeater, so the repeater output lands before this closing tag and
            ' the hidden fields land after it.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </div>" & vbCrLf & "                "))
            ' From here each hidden field is built, added and followed by its own whitespace
            ' literal. Moving a pair changes only the order of the inputs in the HTML.
            surgeryBillHidden = __BuildControlhfsurgerybill()
            parser.AddParsedSubObject(surgeryBillHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            grossSurgeryHidden = __BuildControlhfGrossSurgeryamt()
            parser.AddParsedSubObject(grossSurgeryHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            editRightsHidden = __BuildControlhideditrights()
            parser.AddParsedSubObject(editRightsHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            delRightHidden = __BuildControlhiddelright()
            parser.AddParsedSubObject(delRightHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            rateEditRightsHidden = __BuildControlhidrateeditrights()
            parser.AddParsedSubObject(rateEditRightsHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            approvalCodeHidden = __BuildControlhfeditapprovalcode()
            parser.AddParsedSubObject(approvalCodeHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            changeInsHidden = __BuildControlhidChangeIns()
            parser.AddParsedSubObject(changeInsHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            changeSchHidden = __BuildControlhidChangeSch()
            parser.AddParsedSubObject(changeSchHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            rmcatHidden = __BuildControlhidChangeRmcat()
            parser.AddParsedSubObject(rmcatHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            coveredAllHidden = __BuildControlhidCoveredAll()
            parser.AddParsedSubObject(coveredAllHidden)
            ' The final literal carries shorter indentation because it ends the panel content.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
        End Sub

        ''' <summary>
        ''' Creates upSurgery and stores it in its page field. The content template is a delegate,
        ''' so the panel itself calls the builder above when it creates its content container,
        ''' rather than this method building the content directly.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlupSurgery() As UpdatePanel
            Dim result As UpdatePanel
            Dim ctrl As New UpdatePanel()
            upSurgery = ctrl
            ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control134))
            ctrl.ID = "upSurgery"
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' Creates divPatientSurgery as a plain div carrying a title attribute and an inline
        ''' display:none style, so the browser hides it until that style is changed. Its children
        ''' are whitespace, the update panel and more whitespace. Because the panel is nested here,
        ''' hiding the div hides the whole surgery section, including the repeater.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControldivPatientSurgery() As HtmlGenericControl
            Dim result As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("div")
            divPatientSurgery = ctrl
            ctrl.ID = "divPatientSurgery"
            CType(ctrl, IAttributeAccessor).SetAttribute("title", "Suregry Details")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "display: none")
            Dim surgeryPanel As UpdatePanel
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
            surgeryPanel = __BuildControlupSurgery()
            parser.AddParsedSubObject(surgeryPanel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' Builds a table header as one literal with 3 static strings and 2 bound slots. They
        ''' render alternately: static 0, bound 0, static 1, bound 1, static 2. Each bound slot
        ''' lands inside the style attribute of the Tax-Cash or Tax-Credit header cell, so only
        ''' those two columns depend on data binding, while every other header has a fixed
        ''' alignment. The literal opens the table and closes the thead but not the table, so output
        ''' rendered after it continues inside that table.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control158() As DataBoundLiteralControl
            Dim result As DataBoundLiteralControl
            Dim ctrl As New DataBoundLiteralControl(3, 2)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf &
                "                            <table id=""tblpharm"" style=""width: 100%;"" class=""CommonTable"" cellpadding=""0"" cellspacing=""0"">" & vbCrLf &
                "                                <thead>" & vbCrLf &
                "                                    <tr>" & vbCrLf &
                "                                        <th style=""text-align: left;"">" & vbCrLf &
                "                                            Sl#" & vbCrLf &
                "                                        </th>" & vbCrLf &
                "                                        <th style=""text-align: left;"">" & vbCrLf &
                "                                            Date" & vbCrLf &
                "                                        </th>" & vbCrLf &
                "                                        <th style=""text-align: left;"">" & vbCrLf &
                "                                            Bill#" & vbCrLf &
                "                                        </th>" & vbCrLf &
                "                                        <th style=""text-align: left;"">" & vbCrLf &
                "                                            Doctor" & vbCrLf &
                "                                        </th>" & vbCrLf &
                "                                        <th style=""text-align: right;"">" & vbCrLf &
                "                                            Gross" & vbCrLf &
                "                                        </th>" & vbCrLf &
                "                                        <th style=""text-align: right;"">" & vbCrLf &
                "                                            Discount" & vbCrLf &
                "                                        </th>" & vbCrLf &
                "                                        <th style=""text-align: right;"">" & vbCrLf &
                "                                            Net Amount" & vbCrLf &
                "                                        </th>" & vbCrLf &
                "                                        <th style=""text-align: right;"">" & vbCrLf &
                "                                            Co-Payment" & vbCrLf &
                "                                        </th>" & vbCrLf &
                "                                        " & vbCrLf &
                "                                        <th style='")
            ctrl.SetStaticString(1, "'>" & vbCrLf &
                "                                            Tax-Cash" & vbCrLf &
                "                                        </th>" & vbCrLf &
                "                                        <th style='")
            ctrl.SetStaticString(2, "'>" & vbCrLf &
                "                                            Tax-Credit" & vbCrLf &
                "                                        </th>" & vbCrLf &
                "                                        <th style=""text-align: right;"">" & vbCrLf &
                "                                            Patient Payable" & vbCrLf &
                "                                        </th>" & vbCrLf &
                "                                        <th style=""text-align: right;"">" & vbCrLf &
                "                                            Credit" & vbCrLf &
                "                                        </th>" & vbCrLf &
                "                                        <th style=""text-align: right;"">" & vbCrLf &
                "                                            Refund" & vbCrLf &
                "                                        </th>" & vbCrLf &
                "                                        <th style=""text-align: left;"">" & vbCrLf &
                "                                            Pharmacy/Outlet" & vbCrLf &
                "                                        </th>" & vbCrLf &
                "                                        <th></th>" & vbCrLf &
                "                                    </tr>" & vbCrLf &
                "                                </thead>" & vbCrLf &
                "                        ")
            ' The bound slots are only filled when DataBinding fires. Without a bind, both tax
            ' headers render with an empty style attribute and stay visible.
            AddHandler ctrl.DataBinding, AddressOf __DataBind__control158
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' Sets both tax header styles from hidTaxenabled. Only the exact value "N" yields
        ''' "Display:none", hiding both the Tax-Cash and Tax-Credit headers; any other value yields
        ''' right alignment. Both slots always get the same result, so the two columns show or hide
        ''' together. The cast of BindingContainer to RepeaterItem needs this literal to sit in a
        ''' repeater template, otherwise CType throws InvalidCastException. IIf evaluates both
        ''' branches, which is harmless here because both are constants.
        ''' </summary>
        Public Sub __DataBind__control158(ByVal sender As Object, ByVal e As EventArgs)
            Dim item As RepeaterItem
            Dim ctrl As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            item = CType(ctrl.BindingContainer, RepeaterItem)
            ctrl.SetDataBoundString(0, Convert.ToString(IIf(hidTaxenabled.Value = "N", "Display:none", "text-align: right;"), CultureInfo.CurrentCulture))
            ctrl.SetDataBoundString(1, Convert.ToString(IIf(hidTaxenabled.Value = "N", "Display:none", "text-align: right;"), CultureInfo.CurrentCulture))
        End Sub

        ''' <summary>
        ''' Template builder that gives the container the header literal as its only child. The
        ''' literal is created fresh on each call, so every instantiation of the template gets its
        ''' own copy with its own DataBinding handler.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control157(ByVal __ctrl As Control)
            Dim headerLiteral As DataBoundLiteralControl = __BuildControl__control158()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(headerLiteral)
        End Sub

        ''' <summary>
        ''' Builds the start of one data row as a literal with 5 static strings and 4 bound slots,
        ''' alternating as in the header. Slot 0 completes the id txtForFocus_, slot 1 is the
        ''' serial-number text, slot 2 is the date in the second cell and slot 3 is the bill number
        ''' in the third cell. The focus input is 1px wide, has no border and pushes its text
        ''' off-screen with text-indent, so it can take focus while being practically invisible. The
        ''' last static string leaves the third cell and the row open, so controls added after this
        ''' literal in the same template render inside that cell.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control160() As DataBoundLiteralControl
            Dim result As DataBoundLiteralControl
            Dim ctrl As New DataBoundLiteralControl(5, 4)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf &
                "                            <tr class='ClsPharmPageRow'>" & vbCrLf &
                "                                <td style=""text-align: left;"">" & vbCrLf &
                "                                <input type=""text"" class=""Orangeview"" style=""cursor: pointer; width: 1px; border: 0px none; text-indent: -9999em;"" id='txtForFocus_")
            ctrl.SetStaticString(1, "' />" & vbCrLf &
                "                                    ")
            ctrl.SetStaticString(2, vbCrLf &
                "                                </td>" & vbCrLf &
                "                                <td style=""text-align: left;"">" & vbCrLf &
                "                                    ")
            ctrl.SetStaticString(3, vbCrLf &
                "                                </td>" & vbCrLf &
                "                                <td style=""text-align: left;"">" & vbCrLf &
                "                                    ")
            ctrl.SetStaticString(4, vbCrLf &
                "                                    ")
            AddHandler ctrl.DataBinding, AddressOf __DataBind__control160
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' Fills the four row slots from the current RepeaterItem. ItemIndex is zero-based, so the
        ''' third row (ItemIndex 2) gets id txtForFocus_3 and shows serial 3. This keeps the ids
        ''' distinct within one bound set of rows.
        ''' </summary>
        Public Sub __DataBind__control160(ByVal sender As Object, ByVal e As EventArgs)
            Dim item As RepeaterItem
            Dim ctrl As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            item = CType(ctrl.BindingContainer, RepeaterItem)
            ctrl.SetDataBoundString(0, Convert.ToString(item.ItemIndex + 1, CultureInfo.CurrentCulture))
            ctrl.SetDataBoundString(1, Convert.ToString(item.ItemIndex + 1, CultureInfo.CurrentCulture))
            ' DataBinder.Eval formats BMD_DATE with String.Format and returns an empty string for
            ' null or DBNull. In the format, hh with tt gives a 12-hour clock with the culture's
            ' AM/PM designator, and the slashes become the current culture's date separator.
            ctrl.SetDataBoundString(2, Convert.ToString(DataBinder.Eval(item.DataItem, "BMD_DATE", "{0:dd/MM/yyyy hh:mm:ss tt}"), CultureInfo.CurrentCulture))
            ' Indexes the data item late-bound by column name, so the item must support a string
            ' indexer, as a DataRowView does. A DBNull value converts to an empty string.
            ctrl.SetDataBoundString(3, Convert.ToString(item.DataItem("BM_NO"), CultureInfo.CurrentCulture))
        End Sub

        ''' <summary>
        ''' Creates a per-row hidden input with the ID hidbmcslno. No page field is set because the
        ''' item template creates one instance per row. Each RepeaterItem is a naming container, so
        ''' the same ID repeats across rows while the rendered names stay distinct.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control161() As HtmlInputHidden
            Dim result As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidbmcslno"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control161
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' Copies BMC_SLNO from the row's data item into the hidden value, which then posts back
        ''' with the form. A DBNull becomes an empty string, and a missing column makes the data
        ''' item's indexer throw.
        ''' </summary>
        Public Sub __DataBinding__control161(ByVal sender As Object, ByVal e As EventArgs)
            Dim item As RepeaterItem
            Dim ctrl As HtmlInputHidden = CType(sender, HtmlInputHidden)
            item = CType(ctrl.BindingContainer, RepeaterItem)
            ctrl.Value = Convert.ToString(item.DataItem("BMC_SLNO"), CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Per-row hidden input hidcncode, built like hidbmcslno. It relies on the RepeaterItem
        ''' naming container to keep each row's copy separate.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control162() As HtmlInputHidden
            Dim result As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidcncode"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control162
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' Stores PC_CNTRCODE for this row. As with the other per-row fields, the value is only set
        ''' during DataBinding, so a row that is never bound posts back whatever value was restored
        ''' for it.
        ''' </summary>
        Public Sub __DataBinding__control162(ByVal sender As Object, ByVal e As EventArgs)
            Dim item As RepeaterItem
            Dim ctrl As HtmlInputHidden = CType(sender, HtmlInputHidden)
            item = CType(ctrl.BindingContainer, RepeaterItem)
            ctrl.Value = Convert.ToString(item.DataItem("PC_CNTRCODE"), CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Per-row hidden input hidoucode, built the same way, holding the row's OU_CODE.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control163() As HtmlInputHidden
            Dim result As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidoucode"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control163
            result = ctrl
            Return result
        End Function

        Public Sub __DataBinding__control163(ByVal sender As Object, ByVal e As EventArgs)
            Dim item As RepeaterItem
            Dim ctrl As HtmlInputHidden = CType(sender, HtmlInputHidden)
            item = CType(ctrl.BindingContainer, RepeaterItem)
            ctrl.Value = Convert.ToString(item.DataItem("OU_CODE"), CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Per-row hidden input hidnoninstax. It is the first of four non-insurance tax and cess
        ''' fields, each holding one column of the row.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control164() As HtmlInputHidden
            Dim result As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidnoninstax"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control164
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' The NONINSTAX value goes in as text through the current culture. A decimal column
        ''' therefore uses that culture's decimal separator, so any client-side parsing has to
        ''' expect it.
        ''' </summary>
        Public Sub __DataBinding__control164(ByVal sender As Object, ByVal e As EventArgs)
            Dim item As RepeaterItem
            Dim ctrl As HtmlInputHidden = CType(sender, HtmlInputHidden)
            item = CType(ctrl.BindingContainer, RepeaterItem)
            ctrl.Value = Convert.ToString(item.DataItem("NONINSTAX"), CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Per-row hidden input hidnoninscess, bound to NONINSCESS.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control165() As HtmlInputHidden
            Dim result As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidnoninscess"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control165
            result = ctrl
            Return result
        End Function

        Public Sub __DataBinding__control165(ByVal sender As Object, ByVal e As EventArgs)
            Dim item As RepeaterItem
            Dim ctrl As HtmlInputHidden = CType(sender, HtmlInputHidden)
            item = CType(ctrl.BindingContainer, RepeaterItem)
            ctrl.Value = Convert.ToString(item.DataItem("NONINSCESS"), CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Per-row hidden input hidnoninscessrt. Its ID ends in rt while its source column ends in
        ''' RET.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control166() As HtmlInputHidden
            Dim result As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidnoninscessrt"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control166
            result = ctrl
            Return result
        End Function

        Public Sub __DataBinding__control166(ByVal sender As Object, ByVal e As EventArgs)
            Dim item As RepeaterItem
            Dim ctrl As HtmlInputHidden = CType(sender, HtmlInputHidden)
            item = CType(ctrl.BindingContainer, RepeaterItem)
            ctrl.Value = Convert.ToString(item.DataItem("NONINSCESSRET"), CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Per-row hidden input hidnoninstaxrt, bound to NONINSTAXRET, following the same rt and
        ''' RET naming as the cess field above.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control167() As HtmlInputHidden
            Dim result As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidnoninstaxrt"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control167
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' Like the other per-row handlers, this one resolves the row through BindingContainer. The
        ''' input must therefore be created inside a repeater item template for the cast to succeed.
        ''' </summary>
        Public Sub __DataBinding__control167(ByVal sender As Object, ByVal e As EventArgs)
            Dim item As RepeaterItem
            Dim ctrl As HtmlInputHidden = CType(sender, HtmlInputHidden)
            item = CType(ctrl.BindingContainer, RepeaterItem)
            ctrl.Value = Convert.ToString(item.DataItem("NONINSTAXRET"), CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Per-row hidden input hidinstax, the first of the two insurance-side fields.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control168() As HtmlInputHidden
            Dim result As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidinstax"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control168
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' Converts INSTAX with the current culture, matching the non-insurance tax field so the
        ''' two can be read the same way.
        ''' </summary>
        Public Sub __DataBinding__control168(ByVal sender As Object, ByVal e As EventArgs)
            Dim item As RepeaterItem
            Dim ctrl As HtmlInputHidden = CType(sender, HtmlInputHidden)
            item = CType(ctrl.BindingContainer, RepeaterItem)
            ctrl.Value = Convert.ToString(item.DataItem("INSTAX"), CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Per-row hidden input hidinscess, the last per-row field in this section, bound to
        ''' INSCESS.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control169() As HtmlInputHidden
            Dim result As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidinscess"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control169
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' Sets the row's INSCESS value. As with the other handlers, DBNull becomes an empty string
        ''' rather than zero, so any code that reads this value needs to handle an empty entry.
        ''' </summary>
        Public Sub __DataBinding__control169(ByVal sender As Object, ByVal e As EventArgs)
            Dim item As RepeaterItem
            Dim ctrl As HtmlInputHidden = CType(sender, HtmlInputHidden)
            item = CType(ctrl.BindingContainer, RepeaterItem)
            ctrl.Value = Convert.ToString(item.DataItem("INSCESS"), CultureInfo.CurrentCulture)
        End Sub

    End Class
End Namespace
