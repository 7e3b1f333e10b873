' Builds the procedure-bill section of the inpatient bill edit page: a scrolling div holding a
' Repeater whose header, item and footer templates are created by the builder methods here. Each
' template builder adds controls and raw HTML literals to its container in render order. Each
' bound control has a DataBinding handler that casts its BindingContainer to the RepeaterItem and
' reads one named column from container.DataItem. The footer labels bind nothing. Two footer cells
' choose their style from hidTaxenabled at bind time, and further builders create a resource-only
' template and cells bound to the Slno column.
Namespace ASP
    Partial Public Class ip_inpatientbilledit_aspx
        Inherits Global.IP_InpatientBillEdit

        ''' <summary>
        ''' Runs when the item binds. It writes the row's BMN_CREDIT value into the label.
        ''' Convert.ToString uses CurrentCulture, so a decimal such as 1234.5 shows as "1234,5"
        ''' under a culture whose decimal separator is a comma.
        ''' </summary>
        Public Sub __DataBinding__control204(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim container As System.Web.UI.WebControls.RepeaterItem
            Dim target As System.Web.UI.WebControls.Label = CType(sender, System.Web.UI.WebControls.Label)
            ' BindingContainer is the RepeaterItem that the template was instantiated into, so
            ' DataItem here is the current row of the bound source. The column is looked up by
            ' name through a late-bound call.
            container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
            target.Text = System.Convert.ToString(container.DataItem("BMN_CREDIT"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' DebuggerNonUserCode makes the debugger step over this builder. This applies equally to
        ''' every builder below that carries the attribute.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control205() As System.Web.UI.WebControls.Label
            ' Called once per Repeater item from the item-template builder, so each row gets its
            ' own label instance. The RepeaterItem is a naming container, so the repeated ID
            ' "lbRefund" stays unique per row.
            Dim ctrl As New System.Web.UI.WebControls.Label()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbRefund"
            ' The "class" attribute goes into the Attributes collection, while CssClass is the
            ' WebControl property. Both are set on this label.
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "Amnt")
            ctrl.CssClass = "lblDecimal"
            ' Without this handler the label keeps no value, because the refund amount is assigned
            ' only during DataBinding.
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control205
            Return ctrl
        End Function

        ''' <summary>
        ''' Copies BMN_REFUND into the refund label using current-culture formatting. This is the
        ''' same column that decides whether the row's Refund button is visible.
        ''' </summary>
        Public Sub __DataBinding__control205(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim container As System.Web.UI.WebControls.RepeaterItem
            Dim target As System.Web.UI.WebControls.Label = CType(sender, System.Web.UI.WebControls.Label)
            container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
            target.Text = System.Convert.ToString(container.DataItem("BMN_REFUND"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control206() As System.Web.UI.HtmlControls.HtmlInputHidden
            ' Hidden inputs post their Value back with the form. This lets per-row keys travel
            ' with the rendered row even though they are never displayed.
            Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidcncode"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control206
            Return ctrl
        End Function

        ''' <summary>
        ''' Stores the row's CN_CODE in the hidden input. It is read back from the RepeaterItem, for
        ''' example through FindControl("hidcncode"), since no page field points at per-row
        ''' controls.
        ''' </summary>
        Public Sub __DataBinding__control206(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim container As System.Web.UI.WebControls.RepeaterItem
            Dim target As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
            container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
            target.Value = System.Convert.ToString(container.DataItem("CN_CODE"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control207() As System.Web.UI.HtmlControls.HtmlInputHidden
            Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidoucode"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control207
            Return ctrl
        End Function

        ''' <summary>
        ''' Stores the row's OU_CODE in the hidden input next to the outlet description label.
        ''' </summary>
        Public Sub __DataBinding__control207(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim container As System.Web.UI.WebControls.RepeaterItem
            Dim target As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
            container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
            target.Value = System.Convert.ToString(container.DataItem("OU_CODE"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control208() As System.Web.UI.WebControls.Label
            Dim ctrl As New System.Web.UI.WebControls.Label()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbOutlet"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control208
            Return ctrl
        End Function

        ''' <summary>
        ''' Shows the row's OUC_DESC text in the lbOutlet label, beside the two hidden code fields
        ''' in the same cell.
        ''' </summary>
        Public Sub __DataBinding__control208(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim container As System.Web.UI.WebControls.RepeaterItem
            Dim target As System.Web.UI.WebControls.Label = CType(sender, System.Web.UI.WebControls.Label)
            container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
            target.Text = System.Convert.ToString(container.DataItem("OUC_DESC"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control209() As System.Web.UI.HtmlControls.HtmlInputButton
            ' An HtmlInputButton of type "button" renders as a plain input that does not submit
            ' the form by itself.
            Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputButton()
            ctrl.TemplateControl = Me
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "button")
            ctrl.ID = "imgSearch"
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "NewButton")
            ' The caption is fixed to "Refund" for every row. Only its visibility depends on the
            ' data.
            ctrl.Value = "Refund"
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 100%;")
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control209
            Return ctrl
        End Function

        ''' <summary>
        ''' Shows the button only for rows with a positive refund. With BMN_REFUND = 25.00 the
        ''' comparison is True and the button renders; with 0 it is False, and a control with
        ''' Visible = False is not rendered at all.
        ''' </summary>
        Public Sub __DataBinding__control209(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim container As System.Web.UI.WebControls.RepeaterItem
            Dim target As System.Web.UI.HtmlControls.HtmlInputButton = CType(sender, System.Web.UI.HtmlControls.HtmlInputButton)
            container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
            ' The comparison runs late-bound on the DataItem value. IIf then returns a boxed
            ' Boolean, which CBool unboxes.
            target.Visible = CBool(IIf(container.DataItem("BMN_REFUND") > 0, True, False))
        End Sub

        ''' <summary>
        ''' Item-template builder. The Repeater calls it once per data row with that row's
        ''' RepeaterItem as parentControl, so a fresh control set is built for every row.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control189(ByVal parentControl As System.Web.UI.Control)
            Dim slnoLiteral As System.Web.UI.DataBoundLiteralControl = __BuildControl__control190()
            ' AddParsedSubObject appends to the container's Controls in call order, and rendering
            ' follows that order. The literal strings carry the closing and opening <td> tags, so
            ' moving a call shifts controls into the wrong cell.
            Dim parser As System.Web.UI.IParserAccessor = parentControl
            parser.AddParsedSubObject(slnoLiteral)
            parser.AddParsedSubObject(__BuildControl__control191())
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                        "))
            parser.AddParsedSubObject(__BuildControl__control192())
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                        "))
            parser.AddParsedSubObject(__BuildControl__control193())
            ' From here, literals of the form "</td><td style=...>" separate the amount columns.
            ' Each builder call that follows lands in the next table cell.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""text-align: left;"">" & vbCrLf & "                                        "))
            parser.AddParsedSubObject(__BuildControl__control194())
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""text-align: right;"">" & vbCrLf & "                                        "))
            parser.AddParsedSubObject(__BuildControl__control195())
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""text-align: right;"">" & vbCrLf & "                                        "))
            parser.AddParsedSubObject(__BuildControl__control196())
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""text-align: right;"">" & vbCrLf & "                                        "))
            parser.AddParsedSubObject(__BuildControl__control197())
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""text-align: right;"">" & vbCrLf & "                                        "))
            ' These five builders are added back to back with no literal between them. Any markup
            ' between their outputs comes from those controls themselves.
            parser.AddParsedSubObject(__BuildControl__control198())
            parser.AddParsedSubObject(__BuildControl__control199())
            parser.AddParsedSubObject(__BuildControl__control200())
            parser.AddParsedSubObject(__BuildControl__control201())
            parser.AddParsedSubObject(__BuildControl__control202())
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""text-align: right;"">" & vbCrLf & "                                        "))
            parser.AddParsedSubObject(__BuildControl__control203())
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""text-align: right;"">" & vbCrLf & "                                        "))
            ' Credit column: the label built for BMN_CREDIT, followed by the refund column opened
            ' by the next literal.
            parser.AddParsedSubObject(__BuildControl__control204())
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""text-align: right;"">" & vbCrLf & "                                        "))
            parser.AddParsedSubObject(__BuildControl__control205())
            ' The outlet cell is left-aligned and wraps text. It holds both hidden code inputs and
            ' the outlet description.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""text-align: left; padding-left: 5px; white-space: initial;"">" & vbCrLf & "                                        "))
            parser.AddParsedSubObject(__BuildControl__control206())
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                        "))
            parser.AddParsedSubObject(__BuildControl__control207())
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                        "))
            parser.AddParsedSubObject(__BuildControl__control208())
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""text-align: left;"" class=""RefButton"">" & vbCrLf & "                                        "))
            ' The Refund button sits in the last cell, styled by the RefButton class.
            parser.AddParsedSubObject(__BuildControl__control209())
            ' The row's remaining markup comes from a resource-based literal appended after the
            ' button.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(152118, 397, True))
        End Sub

        ''' <summary>
        ''' Footer caption label. Its text is the fixed "Total", and it has no binding handler.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control211() As System.Web.UI.WebControls.Label
            Dim ctrl As New System.Web.UI.WebControls.Label()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbltotalProcedreBill"
            ' A "Style" attribute on a WebControl is parsed into its inline style. This gives the
            ' footer figures bold 14px right-aligned text.
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Style", "width: 93%; font-weight: bold; font-size: 14px; text-align: right;")
            ctrl.Text = "Total"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control212() As System.Web.UI.WebControls.Label
            ' Footer total labels such as this one register no DataBinding handler and set no
            ' Text. They render empty unless Text is assigned on the control after the footer is
            ' created.
            Dim ctrl As New System.Web.UI.WebControls.Label()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "FootGrAmt"
            ctrl.CssClass = "lblDecimal"
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Style", "width: 93%; font-size: 14px; font-weight: bold; text-align: right;")
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control213() As System.Web.UI.WebControls.Label
            Dim ctrl As New System.Web.UI.WebControls.Label()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "FootrDiscount"
            ctrl.CssClass = "lblDecimal"
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Style", "width: 93%; font-size: 14px; font-weight: bold; text-align: right;")
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control214() As System.Web.UI.WebControls.Label
            Dim ctrl As New System.Web.UI.WebControls.Label()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "FootrNetAmnt"
            ctrl.CssClass = "lblDecimal"
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Style", "width: 93%; font-size: 14px; font-weight: bold; text-align: right;")
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control215() As System.Web.UI.WebControls.Label
            Dim ctrl As New System.Web.UI.WebControls.Label()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "FootrCoPay"
            ctrl.CssClass = "lblDecimal"
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Style", "width: 93%; font-size: 14px; font-weight: bold; text-align: right;")
            Return ctrl
        End Function

        ''' <summary>
        ''' A DataBoundLiteralControl(2, 1) holds two static strings and one bound string and
        ''' renders them interleaved. For example, "...&lt;td style='" + bound value + "'&gt;"
        ''' produces &lt;td style='Display:none'&gt; when the bound value is "Display:none".
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control216() As System.Web.UI.DataBoundLiteralControl
            Dim ctrl As New System.Web.UI.DataBoundLiteralControl(2, 1)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                                </td>" & vbCrLf & "                                <td style='")
            ctrl.SetStaticString(1, "'>" & vbCrLf & "                                    ")
            AddHandler ctrl.DataBinding, AddressOf __DataBind__control216
            Return ctrl
        End Function

        ''' <summary>
        ''' Chooses the style of the footer cell that follows. If hidTaxenabled.Value is "N", the
        ''' cell gets Display:none and is hidden; any other value, such as "Y", gives a
        ''' right-aligned cell.
        ''' </summary>
        Public Sub __DataBind__control216(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim container As System.Web.UI.WebControls.RepeaterItem
            Dim target As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)
            container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
            ' This reads the page-level hidTaxenabled field, not the row data, so it does not
            ' depend on DataItem, which the Repeater leaves as Nothing for the footer item. The
            ' field's Value must already be set when the Repeater binds, because it is read only
            ' at that moment.
            target.SetDataBoundString(0, System.Convert.ToString(IIf(hidTaxenabled.Value = "N", "Display:none", "text-align: right;"), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control217() As System.Web.UI.WebControls.Label
            Dim ctrl As New System.Web.UI.WebControls.Label()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "FootrPtpaytax"
            ctrl.CssClass = "lblDecimal"
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Style", "width: 93%; font-size: 14px; font-weight: bold; text-align: right;")
            Return ctrl
        End Function

        ''' <summary>
        ''' Same conditional cell opener as the one above, placed before the second tax label so
        ''' both tax columns hide together when hidTaxenabled is "N".
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control218() As System.Web.UI.DataBoundLiteralControl
            Dim ctrl As New System.Web.UI.DataBoundLiteralControl(2, 1)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                                </td>" & vbCrLf & "                                <td style='")
            ctrl.SetStaticString(1, "'>" & vbCrLf & "                                    ")
            AddHandler ctrl.DataBinding, AddressOf __DataBind__control218
            Return ctrl
        End Function

        ''' <summary>
        ''' Uses the same rule as the first conditional cell: "N" gives Display:none, and anything
        ''' else right-aligns the cell.
        ''' </summary>
        Public Sub __DataBind__control218(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim container As System.Web.UI.WebControls.RepeaterItem
            Dim target As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)
            container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
            target.SetDataBoundString(0, System.Convert.ToString(IIf(hidTaxenabled.Value = "N", "Display:none", "text-align: right;"), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control219() As System.Web.UI.WebControls.Label
            Dim ctrl As New System.Web.UI.WebControls.Label()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "FootrCredittax"
            ctrl.CssClass = "lblDecimal"
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Style", "width: 93%; font-size: 14px; font-weight: bold; text-align: right;")
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control220() As System.Web.UI.WebControls.Label
            Dim ctrl As New System.Web.UI.WebControls.Label()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "FootrPatientPay"
            ctrl.CssClass = "lblDecimal"
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Style", "width: 93%; font-size: 14px; font-weight: bold; text-align: right;")
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control221() As System.Web.UI.WebControls.Label
            Dim ctrl As New System.Web.UI.WebControls.Label()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "FootrCredit"
            ctrl.CssClass = "lblDecimal"
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Style", "width: 93%; font-size: 14px; font-weight: bold; text-align: right;")
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control222() As System.Web.UI.WebControls.Label
            Dim ctrl As New System.Web.UI.WebControls.Label()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "FootrRefund"
            ctrl.CssClass = "lblDecimal"
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Style", "width: 93%; font-size: 14px; font-weight: bold; text-align: right;")
            Return ctrl
        End Function

        ''' <summary>
        ''' Footer-template builder, called once for the Repeater footer. It lays out the Total
        ''' caption, then the amount labels in the same column order as the item rows, so the totals
        ''' line up under their columns.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control210(ByVal parentControl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = parentControl
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(152515, 354, True))
            parser.AddParsedSubObject(__BuildControl__control211())
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td style=""text-align: right;"">" & vbCrLf & "                                    "))
            parser.AddParsedSubObject(__BuildControl__control212())
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td style=""text-align: right;"">" & vbCrLf & "                                    "))
            parser.AddParsedSubObject(__BuildControl__control213())
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td style=""text-align: right;"">" & vbCrLf & "                                    "))
            parser.AddParsedSubObject(__BuildControl__control214())
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td style=""text-align: right;"">" & vbCrLf & "                                    "))
            parser.AddParsedSubObject(__BuildControl__control215())
            ' The co-pay label is followed directly by a conditional cell opener, a tax label, a
            ' second conditional opener and another tax label. Hiding those two cells removes both
            ' tax totals from view.
            parser.AddParsedSubObject(__BuildControl__control216())
            parser.AddParsedSubObject(__BuildControl__control217())
            parser.AddParsedSubObject(__BuildControl__control218())
            parser.AddParsedSubObject(__BuildControl__control219())
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td style=""text-align: right;"">" & vbCrLf & "                                    "))
            parser.AddParsedSubObject(__BuildControl__control220())
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td style=""text-align: right;"">" & vbCrLf & "                                    "))
            parser.AddParsedSubObject(__BuildControl__control221())
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td style=""text-align: right;"">" & vbCrLf & "                                    "))
            parser.AddParsedSubObject(__BuildControl__control222())
            ' The footer's closing markup comes from a resource-based literal appended last.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(152869, 361, True))
        End Sub

        ''' <summary>
        ''' Assigns the new Repeater to the rptLabBills page field before configuring it, so page
        ''' code reaches it by that field. Controls inside its templates have no such field.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlrptLabBills() As System.Web.UI.WebControls.Repeater
            Dim ctrl As New System.Web.UI.WebControls.Repeater()
            rptLabBills = ctrl
            ' Each CompiledTemplateBuilder wraps a builder delegate. The Repeater invokes it
            ' through InstantiateIn to fill the header once, each item once per row, and the
            ' footer once.
            ctrl.HeaderTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControl__control187))
            ctrl.ItemTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControl__control189))
            ctrl.FooterTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControl__control210))
            ctrl.ID = "rptLabBills"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldivProcedureBill() As System.Web.UI.HtmlControls.HtmlGenericControl
            ' A div with overflow auto and half height, so a long bill list scrolls inside the
            ' page instead of stretching it.
            Dim ctrl As New System.Web.UI.HtmlControls.HtmlGenericControl("div")
            ' Stores the div in the divProcedureBill field so page code can reach it, for example
            ' to show or hide the whole section.
            divProcedureBill = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "divProcedureBill"
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "overflow: auto; height: 50%; padding-bottom: 10px;")
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
            ' The Repeater is the div's only server control. The literals around it add only
            ' whitespace and an empty inner div.
            parser.AddParsedSubObject(__BuildControlrptLabBills())
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    <div>" & vbCrLf & "                    </div>" & vbCrLf & "                "))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlHidRptLabBottomEdit() As System.Web.UI.HtmlControls.HtmlInputHidden
            ' A page-level hidden input, reachable through the HidRptLabBottomEdit field. Its
            ' Value posts back with the form and has no binding handler here.
            Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden()
            HidRptLabBottomEdit = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "HidRptLabBottomEdit"
            Return ctrl
        End Function

        ''' <summary>
        ''' Template builder whose whole content is a single resource-based literal. It binds no
        ''' data, so every instance renders the same markup.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control223(ByVal parentControl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = parentControl
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(153230, 2258, True))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control225() As System.Web.UI.DataBoundLiteralControl
            ' Two static strings around one bound string. The first static string opens a row and
            ' a 2%-wide cell, and the bound slot is filled with the serial number.
            Dim ctrl As New System.Web.UI.DataBoundLiteralControl(2, 1)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                            <body>" & vbCrLf & "                                <tr>" & vbCrLf & "                                    <td width=""2%"">" & vbCrLf & "                                        ")
            ctrl.SetStaticString(1, vbCrLf & "                                        ")
            AddHandler ctrl.DataBinding, AddressOf __DataBind__control225
            Return ctrl
        End Function

        ''' <summary>
        ''' Writes the row's Slno into the bound slot. With Slno = 3 the output is the opening
        ''' markup, then "3", then the trailing whitespace string.
        ''' </summary>
        Public Sub __DataBind__control225(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim container As System.Web.UI.WebControls.RepeaterItem
            Dim target As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)
            container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
            target.SetDataBoundString(0, System.Convert.ToString(container.DataItem("Slno"), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control226() As System.Web.UI.HtmlControls.HtmlInputHidden
            Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "HidSlNo"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control226
            Return ctrl
        End Function

        ''' <summary>
        ''' Puts the same Slno value into the hidden input that the literal displays. This keeps the
        ''' visible number and the posted number equal for each row.
        ''' </summary>
        Public Sub __DataBinding__control226(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim container As System.Web.UI.WebControls.RepeaterItem
            Dim target As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
            container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
            target.Value = System.Convert.ToString(container.DataItem("Slno"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

    End Class
End Namespace
