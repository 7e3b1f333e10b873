' Builds part of an inpatient bill edit page: the repeater row that lists pharmacy bill lines, and
' the bold labels that hold column totals. __BuildControl__control159 fills each row container in
' a fixed order: a leading literal, eleven hidden inputs from __BuildControl__control161 through
' __BuildControl__control171, and a closing literal from __BuildControl__control172. Each
' data-bound control gets its text only when its DataBinding handler runs during the repeater's
' DataBind. At that moment the handler reads the row's DataItem fields and two page-level hidden
' fields, hiddecimalcount and hidTaxenabled. Those two fields must therefore hold their values
' before the repeater is bound.
Namespace ASP
Partial Public Class ip_inpatientbilledit_aspx
    Inherits Global.IP_InpatientBillEdit

    ''' <summary>
    ''' DebuggerNonUserCode makes the debugger step over this builder. The builder runs once for
    ''' each repeater item, so every row gets its own hidden input.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control170() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        ' The page is set as the TemplateControl before the control joins the tree, so it belongs
        ' to this page and not to the repeater item.
        __ctrl.TemplateControl = Me

        ' The type is set as a raw attribute through IAttributeAccessor, so it renders as written
        ' in the markup.
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")

        ' The repeater item is a naming container, so this ID repeats in every row while the
        ' rendered client IDs still differ per row.
        __ctrl.ID = "hidinscessrt"

        ' Value stays empty until DataBind reaches this control, so an unbound repeater renders
        ' these inputs with no value.
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control170

        Return __ctrl

    End Function

    ''' <summary>
    ''' Copies the row's INSCESSRET field into the hidden input, so the value travels with the
    ''' posted form for that row.
    ''' </summary>
    Public Sub __DataBinding__control170(ByVal sender As Object, ByVal e As EventArgs)

        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        ' BindingContainer must be a RepeaterItem; any other container makes CType throw
        ' InvalidCastException before the value is read.
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        ' DataItem is read late-bound by column name. Convert.ToString turns a DBNull or Nothing
        ' field into an empty string instead of throwing.
        target.Value = Convert.ToString(Container.DataItem("INSCESSRET"), System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control171() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")

        ' Same pattern as the input above. Only the ID and the bound column differ.
        __ctrl.ID = "hidinstaxrt"

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control171

        Return __ctrl

    End Function

    Public Sub __DataBinding__control171(ByVal sender As Object, ByVal e As EventArgs)

        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        ' INSTAXRET is copied as text without a decimal format, unlike the amounts shown in the
        ' visible cells.
        target.Value = Convert.ToString(Container.DataItem("INSTAXRET"), System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    ''' <summary>
    ''' Builds the literal that finishes the row, from the doctor cell through the view icon and the
    ''' closing row tag.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control172() As System.Web.UI.DataBoundLiteralControl
        Dim __ctrl As System.Web.UI.DataBoundLiteralControl

        ' The arguments are 16 static strings and 15 bound slots. Rendering interleaves them as
        ' static 0, bound 0, static 1, bound 1, and so on, ending with static 15. Each static
        ' string must therefore break exactly where a bound value belongs.
        __ctrl = New System.Web.UI.DataBoundLiteralControl(16, 15)

        __ctrl.TemplateControl = Me

        ' Static 0 closes the cell left open before this control and stops inside a title
        ' attribute after "Dr. ". Bound slot 0 completes that tooltip.
        __ctrl.SetStaticString(0, "" & vbCrLf & "                                </td>" & vbCrLf & "                                <td style=""text-align: left;"" title=""Dr. ")

        ' Bound slot 1 is the visible doctor name inside the span, after the fixed "Dr." prefix.
        __ctrl.SetStaticString(1, """>" & vbCrLf & "                                    <span class=""spnPatientName"">Dr." & vbCrLf & "                                        ")

        __ctrl.SetStaticString(2, "</span>" & vbCrLf & "                                </td>" & vbCrLf & "                                <td style=""text-align: right;"">" & vbCrLf & "                                    ")

        __ctrl.SetStaticString(3, vbCrLf & "                                </td>" & vbCrLf & "                                <td style=""text-align: right;"">" & vbCrLf & "                                    ")

        __ctrl.SetStaticString(4, vbCrLf & "                                </td>" & vbCrLf & "                                <td style=""text-align: right;"">" & vbCrLf & "                                    ")

        __ctrl.SetStaticString(5, vbCrLf & "                                </td>" & vbCrLf & "                                <td align=""right"">" & vbCrLf & "                                    ")

        ' Ends inside an open single-quoted style attribute. Bound slot 6 supplies the style text,
        ' and static 7 closes the quote and the tag.
        __ctrl.SetStaticString(6, vbCrLf & "                                </td>" & vbCrLf & "                                " & vbCrLf & "                                <td align=""right"" style='")

        __ctrl.SetStaticString(7, "'>" & vbCrLf & "                                    ")

        ' The second tax cell uses the same open style attribute, filled by bound slot 8.
        __ctrl.SetStaticString(8, vbCrLf & "                                </td>" & vbCrLf & "                                <td align=""right"" style='")

        __ctrl.SetStaticString(9, "'>" & vbCrLf & "                                    ")

        __ctrl.SetStaticString(10, vbCrLf & "                                </td>" & vbCrLf & "                                <td style=""text-align: right;"">" & vbCrLf & "                                    ")

        __ctrl.SetStaticString(11, vbCrLf & "                                </td>" & vbCrLf & "                                <td style=""text-align: right;"">" & vbCrLf & "                                    ")

        ' Sets white-space to initial so that this amount cell can wrap, unlike the other
        ' right-aligned amount cells.
        __ctrl.SetStaticString(12, vbCrLf & "                                </td>" & vbCrLf & "                                <td style=""text-align: right; white-space: initial;"">" & vbCrLf & "                                    ")

        ' Opens a title attribute that bound slot 13 fills. Static 14 then adds a space before
        ' closing the quote.
        __ctrl.SetStaticString(13, vbCrLf & "                                </td>" & vbCrLf & "                                <td style=""text-align: left;"" title=""")

        __ctrl.SetStaticString(14, " "">" & vbCrLf & "                                    <span class=""spnPatientName"" style=""max-width: 104.5px !important"">" & vbCrLf & "                                        ")

        ' The last static string adds the view icon cell and closes the table row. No bound slot
        ' follows it.
        __ctrl.SetStaticString(15, "</span>" & vbCrLf & "                                </td>" & vbCrLf & "                                <td class=""ViewItem"">" & vbCrLf & "                                    <img src=""../img/view.png"" class=""ImgView NewButton"" style=""padding:1px;width:16px;"" title=""View bill details""/>" & vbCrLf & "                                </td>" & vbCrLf & "                            </tr>" & vbCrLf & "                        ")

        ' All 15 bound slots are filled in a single handler, so any slot it skips renders as
        ' nothing.
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control172

        Return __ctrl

    End Function

    ''' <summary>
    ''' Fills the 15 bound slots in the order they render. Slot i always lands right after static
    ''' string i.
    ''' </summary>
    Public Sub __DataBind__control172(ByVal sender As Object, ByVal e As EventArgs)

        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl

        target = CType(sender, System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        ' DOC_NAME is written twice, first as the cell tooltip and then as the span text. Slots 0
        ' and 1 must both carry it.
        target.SetDataBoundString(0, Convert.ToString(Container.DataItem("DOC_NAME"), System.Globalization.CultureInfo.CurrentCulture))

        target.SetDataBoundString(1, Convert.ToString(Container.DataItem("DOC_NAME"), System.Globalization.CultureInfo.CurrentCulture))

        ' IIf evaluates both String.Format calls before it chooses one. The Value string is
        ' compared to the number 3 numerically, so "3" selects three decimals and any other number
        ' selects two. Example: Bmn_Gramt 125.5 gives "125.500" when the count is 3 and "125.50"
        ' otherwise. The separator follows the current culture.
        target.SetDataBoundString(2, Convert.ToString(IIf(hiddecimalcount.Value = 3, String.Format("{0:f3}", Container.DataItem("Bmn_Gramt")), String.Format("{0:f2}", Container.DataItem("Bmn_Gramt"))), System.Globalization.CultureInfo.CurrentCulture))

        target.SetDataBoundString(3, Convert.ToString(IIf(hiddecimalcount.Value = 3, String.Format("{0:f3}", Container.DataItem("BMN_DISAMT")), String.Format("{0:f2}", Container.DataItem("BMN_DISAMT"))), System.Globalization.CultureInfo.CurrentCulture))

        target.SetDataBoundString(4, Convert.ToString(IIf(hiddecimalcount.Value = 3, String.Format("{0:f3}", Container.DataItem("BMN_NETAMT")), String.Format("{0:f2}", Container.DataItem("BMN_NETAMT"))), System.Globalization.CultureInfo.CurrentCulture))

        ' The copayment column uses the same decimal-count rule as the gross, discount and net
        ' amounts above it.
        target.SetDataBoundString(5, Convert.ToString(IIf(hiddecimalcount.Value = 3, String.Format("{0:f3}", Container.DataItem("Rpn_Totcopayment")), String.Format("{0:f2}", Container.DataItem("Rpn_Totcopayment"))), System.Globalization.CultureInfo.CurrentCulture))

        ' Slot 6 lands inside the style attribute of the first tax cell. When hidTaxenabled is
        ' "N", the cell is hidden with Display:none. Any other value right-aligns it.
        target.SetDataBoundString(6, Convert.ToString(IIf(hidTaxenabled.Value = "N", "Display:none", "text-align: right;"), System.Globalization.CultureInfo.CurrentCulture))

        ' Noninstax fills the first tax cell, whose visibility slot 6 has just set.
        target.SetDataBoundString(7, Convert.ToString(IIf(hiddecimalcount.Value = 3, String.Format("{0:f3}", Container.DataItem("Noninstax")), String.Format("{0:f2}", Container.DataItem("Noninstax"))), System.Globalization.CultureInfo.CurrentCulture))

        ' Slot 8 repeats the slot 6 test, so both tax cells are shown or hidden together.
        target.SetDataBoundString(8, Convert.ToString(IIf(hidTaxenabled.Value = "N", "Display:none", "text-align: right;"), System.Globalization.CultureInfo.CurrentCulture))

        ' Instax fills the second tax cell. The same test appears in the footer literals, which
        ' keeps header and total columns aligned.
        target.SetDataBoundString(9, Convert.ToString(IIf(hiddecimalcount.Value = 3, String.Format("{0:f3}", Container.DataItem("Instax")), String.Format("{0:f2}", Container.DataItem("Instax"))), System.Globalization.CultureInfo.CurrentCulture))

        target.SetDataBoundString(10, Convert.ToString(IIf(hiddecimalcount.Value = 3, String.Format("{0:f3}", Container.DataItem("finalpay")), String.Format("{0:f2}", Container.DataItem("finalpay"))), System.Globalization.CultureInfo.CurrentCulture))

        target.SetDataBoundString(11, Convert.ToString(IIf(hiddecimalcount.Value = 3, String.Format("{0:f3}", Container.DataItem("totalcredit")), String.Format("{0:f2}", Container.DataItem("totalcredit"))), System.Globalization.CultureInfo.CurrentCulture))

        ' BMN_MRETAMTIP fills the cell that was opened with wrapping enabled.
        target.SetDataBoundString(12, Convert.ToString(IIf(hiddecimalcount.Value = 3, String.Format("{0:f3}", Container.DataItem("BMN_MRETAMTIP")), String.Format("{0:f2}", Container.DataItem("BMN_MRETAMTIP"))), System.Globalization.CultureInfo.CurrentCulture))

        ' PHC_NAME also fills two slots: slot 13 is the tooltip and slot 14 is the span text,
        ' which is capped by max-width.
        target.SetDataBoundString(13, Convert.ToString(Container.DataItem("PHC_NAME"), System.Globalization.CultureInfo.CurrentCulture))

        target.SetDataBoundString(14, Convert.ToString(Container.DataItem("PHC_NAME"), System.Globalization.CultureInfo.CurrentCulture))

    End Sub

    ''' <summary>
    ''' Fills one repeater row container. The order of AddParsedSubObject calls is the rendered
    ''' order, so reordering them would break the HTML that the static strings open and close.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control159(ByVal __ctrl As System.Web.UI.Control)

        Dim __parser As System.Web.UI.IParserAccessor = __ctrl

        Dim __ctrl1 As System.Web.UI.DataBoundLiteralControl

        ' The leading literal comes first. The hidden inputs that follow sit inside the cell it
        ' leaves open.
        __ctrl1 = Me.__BuildControl__control160()
        __parser.AddParsedSubObject(__ctrl1)

        Dim __ctrl2 As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl2 = Me.__BuildControl__control161()
        __parser.AddParsedSubObject(__ctrl2)

        ' Whitespace literals between the inputs only keep the rendered markup readable. They
        ' carry no data.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & vbCrLf & "                                    "))

        Dim __ctrl3 As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl3 = Me.__BuildControl__control162()
        __parser.AddParsedSubObject(__ctrl3)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & vbCrLf & "                                    "))

        Dim __ctrl4 As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl4 = Me.__BuildControl__control163()
        __parser.AddParsedSubObject(__ctrl4)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & vbCrLf & "                                    "))

        Dim __ctrl5 As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl5 = Me.__BuildControl__control164()
        __parser.AddParsedSubObject(__ctrl5)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & vbCrLf & "                                    "))

        Dim __ctrl6 As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl6 = Me.__BuildControl__control165()
        __parser.AddParsedSubObject(__ctrl6)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & vbCrLf & "                                    "))

        Dim __ctrl7 As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl7 = Me.__BuildControl__control166()
        __parser.AddParsedSubObject(__ctrl7)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & vbCrLf & "                                    "))

        Dim __ctrl8 As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl8 = Me.__BuildControl__control167()
        __parser.AddParsedSubObject(__ctrl8)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & vbCrLf & "                                    "))

        Dim __ctrl9 As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl9 = Me.__BuildControl__control168()
        __parser.AddParsedSubObject(__ctrl9)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & vbCrLf & "                                    "))

        Dim __ctrl10 As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl10 = Me.__BuildControl__control169()
        __parser.AddParsedSubObject(__ctrl10)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & vbCrLf & "                                    "))

        Dim __ctrl11 As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl11 = Me.__BuildControl__control170()
        __parser.AddParsedSubObject(__ctrl11)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & vbCrLf & "                                    "))

        Dim __ctrl12 As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl12 = Me.__BuildControl__control171()
        __parser.AddParsedSubObject(__ctrl12)

        ' The closing literal must come last, because its first static string closes the cell that
        ' holds the hidden inputs.
        Dim __ctrl13 As System.Web.UI.DataBoundLiteralControl

        __ctrl13 = Me.__BuildControl__control172()
        __parser.AddParsedSubObject(__ctrl13)

    End Sub

    ''' <summary>
    ''' Each total label below starts with no text except the first, which shows "Total". The others
    ''' stay blank unless something sets Text later.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control174() As System.Web.UI.WebControls.Label
        Dim __ctrl As System.Web.UI.WebControls.Label

        __ctrl = New System.Web.UI.WebControls.Label

        __ctrl.TemplateControl = Me

        ' Applies the page theme's skin for Label before the ID and style are set.
        __ctrl.ApplyStyleSheetSkin(Me)

        __ctrl.ID = "lbltotalPhBill"

        ' The style goes through IAttributeAccessor as one raw attribute string, so it renders
        ' exactly as given and is not parsed into the Style collection.
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Style", "width: 93%; font-weight: bold; font-size: 14px; text-align: right;")

        ' The fixed caption "Total" marks the row. The amount labels after it hold the sums.
        __ctrl.Text = "Total"

        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control175() As System.Web.UI.WebControls.Label
        Dim __ctrl As System.Web.UI.WebControls.Label

        __ctrl = New System.Web.UI.WebControls.Label

        __ctrl.TemplateControl = Me

        __ctrl.ApplyStyleSheetSkin(Me)

        ' The same right-aligned bold style is repeated on each total label, so changing one
        ' column's look means editing each builder.
        __ctrl.ID = "lblGross"

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Style", "width: 93%; font-size: 14px; font-weight: bold; text-align: right;")

        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control176() As System.Web.UI.WebControls.Label
        Dim __ctrl As System.Web.UI.WebControls.Label

        __ctrl = New System.Web.UI.WebControls.Label

        __ctrl.TemplateControl = Me

        __ctrl.ApplyStyleSheetSkin(Me)

        __ctrl.ID = "lblDiscount"

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Style", "width: 93%; font-size: 14px; font-weight: bold; text-align: right;")

        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control177() As System.Web.UI.WebControls.Label
        Dim __ctrl As System.Web.UI.WebControls.Label

        __ctrl = New System.Web.UI.WebControls.Label

        __ctrl.TemplateControl = Me

        __ctrl.ApplyStyleSheetSkin(Me)

        __ctrl.ID = "lblAmount"

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Style", "width: 93%; font-size: 14px; font-weight: bold; text-align: right;")

        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control178() As System.Web.UI.WebControls.Label
        Dim __ctrl As System.Web.UI.WebControls.Label

        __ctrl = New System.Web.UI.WebControls.Label

        __ctrl.TemplateControl = Me

        __ctrl.ApplyStyleSheetSkin(Me)

        __ctrl.ID = "lblCopay"

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Style", "width: 93%; font-size: 14px; font-weight: bold; text-align: right;")

        Return __ctrl

    End Function

    ''' <summary>
    ''' Footer literal that opens the first tax total cell. Its style depends on hidTaxenabled, like
    ''' the row cells do.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control179() As System.Web.UI.DataBoundLiteralControl
        Dim __ctrl As System.Web.UI.DataBoundLiteralControl

        ' Two static strings and one bound slot render as static 0, the style text, then static 1.
        __ctrl = New System.Web.UI.DataBoundLiteralControl(2, 1)

        __ctrl.TemplateControl = Me

        ' Ends inside the single-quoted style attribute of the cell that holds lblTaxcash.
        __ctrl.SetStaticString(0, "" & vbCrLf & "                                </td>" & vbCrLf & "                                " & vbCrLf & "                                <td style='")

        __ctrl.SetStaticString(1, "'>" & vbCrLf & "                                    ")

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control179

        Return __ctrl

    End Function

    ''' <summary>
    ''' Bound only to set visibility. Container is cast but never read, so only the RepeaterItem
    ''' cast can fail here.
    ''' </summary>
    Public Sub __DataBind__control179(ByVal sender As Object, ByVal e As EventArgs)

        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl

        target = CType(sender, System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        ' Uses the same "N" test as the row cells, so the tax total column hides along with the
        ' tax columns in each row.
        target.SetDataBoundString(0, Convert.ToString(IIf(hidTaxenabled.Value = "N", "Display:none", "text-align: right;"), System.Globalization.CultureInfo.CurrentCulture))

    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control180() As System.Web.UI.WebControls.Label
        Dim __ctrl As System.Web.UI.WebControls.Label

        __ctrl = New System.Web.UI.WebControls.Label

        __ctrl.TemplateControl = Me

        __ctrl.ApplyStyleSheetSkin(Me)

        ' lblTaxcash sits in the first tax total cell and starts empty.
        __ctrl.ID = "lblTaxcash"

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Style", "width: 93%; font-size: 14px; font-weight: bold; text-align: right;")

        Return __ctrl

    End Function

    ''' <summary>
    ''' Matching literal for the second tax total cell, which holds lblTaxcredit.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control181() As System.Web.UI.DataBoundLiteralControl
        Dim __ctrl As System.Web.UI.DataBoundLiteralControl

        __ctrl = New System.Web.UI.DataBoundLiteralControl(2, 1)

        __ctrl.TemplateControl = Me

        __ctrl.SetStaticString(0, "" & vbCrLf & "                                </td>" & vbCrLf & "                                <td style='")

        __ctrl.SetStaticString(1, "'>" & vbCrLf & "                                    ")

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control181

        Return __ctrl

    End Function

    Public Sub __DataBind__control181(ByVal sender As Object, ByVal e As EventArgs)

        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl

        target = CType(sender, System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        ' Repeats the visibility test for the second tax total cell, so the two tax totals always
        ' hide together.
        target.SetDataBoundString(0, Convert.ToString(IIf(hidTaxenabled.Value = "N", "Display:none", "text-align: right;"), System.Globalization.CultureInfo.CurrentCulture))

    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control182() As System.Web.UI.WebControls.Label
        Dim __ctrl As System.Web.UI.WebControls.Label

        __ctrl = New System.Web.UI.WebControls.Label

        __ctrl.TemplateControl = Me

        __ctrl.ApplyStyleSheetSkin(Me)

        ' lblTaxcredit sits in the second tax total cell and starts empty.
        __ctrl.ID = "lblTaxcredit"

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Style", "width: 93%; font-size: 14px; font-weight: bold; text-align: right;")

        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control183() As System.Web.UI.WebControls.Label
        Dim __ctrl As System.Web.UI.WebControls.Label

        __ctrl = New System.Web.UI.WebControls.Label

        __ctrl.TemplateControl = Me

        __ctrl.ApplyStyleSheetSkin(Me)

        ' lblPtpay is styled the same as the other totals and has no text of its own.
        __ctrl.ID = "lblPtpay"

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Style", "width: 93%; font-size: 14px; font-weight: bold; text-align: right;")

        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control184() As System.Web.UI.WebControls.Label
        Dim __ctrl As System.Web.UI.WebControls.Label

        __ctrl = New System.Web.UI.WebControls.Label

        __ctrl.TemplateControl = Me

        __ctrl.ApplyStyleSheetSkin(Me)

        ' lblCredit starts empty, like the other amount totals.
        __ctrl.ID = "lblCredit"

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Style", "width: 93%; font-size: 14px; font-weight: bold; text-align: right;")

        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control185() As System.Web.UI.WebControls.Label
        Dim __ctrl As System.Web.UI.WebControls.Label

        __ctrl = New System.Web.UI.WebControls.Label

        __ctrl.TemplateControl = Me

        __ctrl.ApplyStyleSheetSkin(Me)

        ' lblRefund is the last total label and follows the same style and skin steps as the rest.
        __ctrl.ID = "lblRefund"

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Style", "width: 93%; font-size: 14px; font-weight: bold; text-align: right;")

        Return __ctrl

    End Function

End Class
End Namespace
