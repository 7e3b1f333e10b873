Option Explicit On

Imports System.Web
Imports System.Web.Caching

Namespace ASP
'''<summary>
'''ip_inpatientbilledit_aspx control.
'''</summary>
Partial Public Class ip_inpatientbilledit_aspx
    Inherits Global.IP_InpatientBillEdit

    '''<summary>
    '''__BuildControl__control15 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control15() As System.Web.UI.DataBoundLiteralControl

        Dim __ctrl As System.Web.UI.DataBoundLiteralControl

        Dim __parser As System.Web.UI.IParserAccessor

        ' The arguments reserve two static slots and one data-bound slot. At render time the
        ' control writes static 0, then bound 0, then static 1, so the bound value lands inside
        ' the title attribute that static 0 leaves open.
        __ctrl = New System.Web.UI.DataBoundLiteralControl(2, 1)

        __parser = CType(__ctrl, System.Web.UI.IParserAccessor)

        ' Makes this page the template owner, so data-binding and path resolution for the literal
        ' run against the page.
        __ctrl.TemplateControl = Me
        ' Closes the previous cell and opens a 15% wide, left-aligned cell whose title attribute
        ' is left open for the bound value. The doubled quotes are Visual Basic escapes for one
        ' double-quote character in the HTML.
        __ctrl.SetStaticString(0, "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                <td style=""width: 15%; text-" & _
                "align: left"" title=""")
        ' Closes the title attribute and the td start tag. Example: with Category "Pharmacy" the
        ' row renders title="Pharmacy">, then the newline and indentation.
        __ctrl.SetStaticString(1, """>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                    ")
        ' The bound slot stays empty until the repeater item raises DataBinding. Building and
        ' binding are separate steps, and this handler is the only place the value is filled.
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control15
        Return __ctrl
    End Function

    ''' <summary>
    ''' Runs once per row during the repeater's data-binding. Casting BindingContainer to
    ''' RepeaterItem requires this control to live inside the repeater's item template; placed
    ''' anywhere else, the CType throws InvalidCastException.
    ''' </summary>
    Public Sub __DataBind__control15(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl
        target = CType(sender, System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' DataItem is late-bound, so "Category" is resolved at run time against whatever row
        ' object the repeater was bound to. A null or DBNull value converts to an empty string,
        ' which gives an empty tooltip rather than an error.
        target.SetDataBoundString(0, System.Convert.ToString(Container.DataItem("Category"), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    '''<summary>
    '''__BuildControl__control16 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control16() As System.Web.UI.HtmlControls.HtmlInputText

        ' Readonly text box that shows the category name inside the same 15% cell the literal
        ' above opened.
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        __ctrl.TemplateControl = Me
        CType(__ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        ' The readonly attribute only stops editing in the browser. A readonly input is still
        ' submitted with the form, so server code reading it receives whatever the browser posts.
        CType(__ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        ' Every row gets a control with this same ID. RepeaterItem is a naming container, so
        ' UniqueID and ClientID gain a per-item prefix and stay distinct. Page code must find the
        ' control through the item, for example with FindControl, not by this bare ID on the page.
        __ctrl.ID = "tblPRCD"
        CType(__ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("class", "rptlabel spnPatientName")
        CType(__ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align: left")
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control16
        Return __ctrl
    End Function

    ''' <summary>
    ''' Follows the same per-row binding pattern as the category literal, but writes into Value, so
    ''' the name is rendered as the input's value attribute.
    ''' </summary>
    Public Sub __DataBinding__control16(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputText
        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputText)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' Reads the same "Category" field as the tooltip set in __DataBind__control15, so for each
        ' row the visible text and the hover title show the same value.
        target.Value = System.Convert.ToString(Container.DataItem("Category"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control17 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control17() As System.Web.UI.HtmlControls.HtmlInputHidden

        ' Hidden input that carries the category code next to the displayed name, in the same
        ' cell.
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me
        CType(__ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ' The value is not displayed but is posted back with the form, so the code travels with
        ' its row on submit.
        __ctrl.ID = "tblCATGcode"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control17
        Return __ctrl
    End Function

    Public Sub __DataBinding__control17(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden
        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' The key "Categorycode" differs from "Category" only by its suffix. The bound row must
        ' expose both, one for the display boxes and one for this hidden field.
        target.Value = System.Convert.ToString(Container.DataItem("Categorycode"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control18 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control18() As System.Web.UI.HtmlControls.HtmlInputHidden

        ' Hidden per-row value from the "Noninsured" field. It renders nothing visible and sits in
        ' the category cell after the code field.
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me
        CType(__ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hfNonInsured"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control18
        Return __ctrl
    End Function

    Public Sub __DataBinding__control18(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden
        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' The value is stored as text exactly as Convert.ToString produces it. For example, a
        ' Boolean True becomes "True", so anything that later compares this hidden value must
        ' expect that form.
        target.Value = System.Convert.ToString(Container.DataItem("Noninsured"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control19 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control19() As System.Web.UI.HtmlControls.HtmlInputHidden

        ' Hidden per-row copay amount from "CopayAmt". It is the last child placed in the category
        ' cell before that cell is closed.
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me
        CType(__ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hfCopay"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control19
        Return __ctrl
    End Function

    Public Sub __DataBinding__control19(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden
        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' Numbers pass through the current culture. The value 1234.5 renders as "1234.5" under
        ' en-US but as "1234,5" under a culture that uses a decimal comma, which matters to
        ' anything that parses this hidden value later.
        target.Value = System.Convert.ToString(Container.DataItem("CopayAmt"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control20 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control20() As System.Web.UI.HtmlControls.HtmlInputText

        ' Readonly gross amount box, placed by the item template in its own 10% right-aligned
        ' cell.
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        __ctrl.TemplateControl = Me
        CType(__ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        CType(__ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        __ctrl.ID = "tblGRAMNT"
        ' Shares the "deciml" class with the other amount columns and with the page totals. Any
        ' styling or script keyed on that class covers all of them together.
        CType(__ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("class", "rptlabel deciml")
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control20
        Return __ctrl
    End Function

    Public Sub __DataBinding__control20(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputText
        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputText)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' The key is passed to DataItem exactly as written. Renaming the source column without
        ' updating "Grossamnt" here leaves the row source without a matching field.
        target.Value = System.Convert.ToString(Container.DataItem("Grossamnt"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control21 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control21() As System.Web.UI.HtmlControls.HtmlInputText

        ' Readonly discount box, placed in the next 10% right-aligned cell.
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        __ctrl.TemplateControl = Me
        CType(__ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        CType(__ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        __ctrl.ID = "tblDISc"
        CType(__ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("class", "rptlabel deciml")
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control21
        Return __ctrl
    End Function

    Public Sub __DataBinding__control21(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputText
        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputText)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' The key "discount" is all lower case while most other keys are mixed case. Whether case
        ' matters depends on the type of the bound row, so keep every key exactly as the source
        ' names it.
        target.Value = System.Convert.ToString(Container.DataItem("discount"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control22 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control22() As System.Web.UI.HtmlControls.HtmlInputText

        ' Readonly net amount box. It sits in the last fixed-style cell before the two tax cells,
        ' whose styles are chosen at bind time.
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        __ctrl.TemplateControl = Me
        CType(__ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        CType(__ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        __ctrl.ID = "tblNETAMT"
        CType(__ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("class", "rptlabel deciml")
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control22
        Return __ctrl
    End Function

    Public Sub __DataBinding__control22(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputText
        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputText)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' No arithmetic happens here. The row shows whatever "netamnt" the data source supplies,
        ' not a value computed from the gross and discount boxes.
        target.Value = System.Convert.ToString(Container.DataItem("netamnt"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control23 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control23() As System.Web.UI.DataBoundLiteralControl

        ' Builds the markup that closes the net amount cell and opens the first tax cell, whose
        ' style attribute is decided when the row binds.
        Dim __ctrl As System.Web.UI.DataBoundLiteralControl

        Dim __parser As System.Web.UI.IParserAccessor

        ' Uses the same two-static, one-bound layout as __BuildControl__control15, but here the
        ' bound slot fills a style attribute in single quotes: static 0 opens it and static 1
        ' closes it.
        __ctrl = New System.Web.UI.DataBoundLiteralControl(2, 1)

        __parser = CType(__ctrl, System.Web.UI.IParserAccessor)

        __ctrl.TemplateControl = Me
        __ctrl.SetStaticString(0, "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                <td style='")
        __ctrl.SetStaticString(1, "'>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                    ")
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control23
        Return __ctrl
    End Function

    ''' <summary>
    ''' The chosen style depends on the page-level hidTaxenabled field, not on the row, so every row
    ''' gets the same result. That field's Value must already be set when the repeater binds,
    ''' because each row reads it at that moment.
    ''' </summary>
    Public Sub __DataBind__control23(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl
        target = CType(sender, System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' Worked case: a Value of "N" renders style='Display:none' and hides the cell, while "Y"
        ' or an empty string renders style='text-align: right;'. IIf evaluates both branches,
        ' which is harmless here since both are constants. It returns Object, which
        ' Convert.ToString turns back into text.
        target.SetDataBoundString(0, System.Convert.ToString(IIf(hidTaxenabled.Value = "N", "Display:none", "text-align: right;"), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    '''<summary>
    '''__BuildControl__control24 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control24() As System.Web.UI.HtmlControls.HtmlInputText

        ' Readonly box for the tax portion bound from "ptpayTax". It lives inside the
        ' conditionally hidden cell, so it disappears with that cell when tax is switched off.
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        __ctrl.TemplateControl = Me
        CType(__ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        CType(__ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        ' Hiding the enclosing cell with display:none does not remove the input from the form, so
        ' its value is still posted back.
        __ctrl.ID = "tblPtpayTax"
        CType(__ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("class", "rptlabel deciml")
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control24
        Return __ctrl
    End Function

    Public Sub __DataBinding__control24(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputText
        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputText)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' Binds "ptpayTax" as text, under the same culture rules as the other amount boxes.
        target.Value = System.Convert.ToString(Container.DataItem("ptpayTax"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control25 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control25() As System.Web.UI.DataBoundLiteralControl

        ' Builds the second tax cell exactly as __BuildControl__control23 builds the first. The
        ' two must stay in step, or one tax column would hide while the other still shows.
        Dim __ctrl As System.Web.UI.DataBoundLiteralControl

        Dim __parser As System.Web.UI.IParserAccessor

        __ctrl = New System.Web.UI.DataBoundLiteralControl(2, 1)

        __parser = CType(__ctrl, System.Web.UI.IParserAccessor)

        __ctrl.TemplateControl = Me
        __ctrl.SetStaticString(0, "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                <td style='")
        __ctrl.SetStaticString(1, "'>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                    ")
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control25
        Return __ctrl
    End Function

    Public Sub __DataBind__control25(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl
        target = CType(sender, System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' Uses the same condition as __DataBind__control23. When hidTaxenabled is "N", both tax
        ' cells are hidden together and each row loses two columns at once.
        target.SetDataBoundString(0, System.Convert.ToString(IIf(hidTaxenabled.Value = "N", "Display:none", "text-align: right;"), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    '''<summary>
    '''__BuildControl__control26 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control26() As System.Web.UI.HtmlControls.HtmlInputText

        ' Readonly box for "creditamtTax", placed inside the second conditional cell.
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        __ctrl.TemplateControl = Me
        CType(__ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        CType(__ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        __ctrl.ID = "tblCreditTax"
        CType(__ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("class", "rptlabel deciml")
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control26
        Return __ctrl
    End Function

    Public Sub __DataBinding__control26(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputText
        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputText)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' Like every box here, the bound value is only displayed. Editing it in the browser is
        ' blocked by the readonly attribute, not by any check on the server.
        target.Value = System.Convert.ToString(Container.DataItem("creditamtTax"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control27 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control27() As System.Web.UI.HtmlControls.HtmlInputText

        ' Readonly box for "ptpay", placed in an always-visible 10% cell after the two tax cells.
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        __ctrl.TemplateControl = Me
        CType(__ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        CType(__ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        __ctrl.ID = "tblPTPAY"
        CType(__ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("class", "rptlabel deciml")
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control27
        Return __ctrl
    End Function

    Public Sub __DataBinding__control27(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputText
        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputText)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' Binds "ptpay", which is the same stem as the "ptpayTax" key bound into the
        ' hidden-capable cell, so both keys must exist in the row.
        target.Value = System.Convert.ToString(Container.DataItem("ptpay"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control28 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control28() As System.Web.UI.HtmlControls.HtmlInputText

        ' Readonly box for "creamnt", placed in the next fixed-style cell.
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        __ctrl.TemplateControl = Me
        CType(__ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        CType(__ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        __ctrl.ID = "tblCREAMNT"
        CType(__ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("class", "rptlabel deciml")
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control28
        Return __ctrl
    End Function

    Public Sub __DataBinding__control28(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputText
        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputText)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = System.Convert.ToString(Container.DataItem("creamnt"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control29 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control29() As System.Web.UI.HtmlControls.HtmlInputText

        ' Readonly box for "pkgamnt". It is the last cell of each row.
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        __ctrl.TemplateControl = Me
        CType(__ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        CType(__ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        __ctrl.ID = "tblPKGAMNT"
        CType(__ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("class", "rptlabel deciml")
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control29
        Return __ctrl
    End Function

    Public Sub __DataBinding__control29(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputText
        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputText)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' The last per-row binding; after this handler runs, every bound value in the row has been
        ' filled.
        target.Value = System.Convert.ToString(Container.DataItem("pkgamnt"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Item template body. The repeater calls it through CompiledTemplateBuilder once per row,
    ''' passing the new RepeaterItem as __ctrl. AddParsedSubObject appends children in call order,
    ''' and that order is the rendered HTML order, so moving a call moves a column. Each call builds
    ''' fresh instances, so no control is shared between rows.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control12(ByVal __ctrl As System.Web.UI.Control)

        Dim __parser As System.Web.UI.IParserAccessor

        __parser = CType(__ctrl, System.Web.UI.IParserAccessor)

        Dim __ctrl1 As System.Web.UI.DataBoundLiteralControl
        __ctrl1 = Me.__BuildControl__control13()
        __parser.AddParsedSubObject(__ctrl1)

        Dim __ctrl2 As System.Web.UI.HtmlControls.HtmlInputText
        __ctrl2 = Me.__BuildControl__control14()
        __parser.AddParsedSubObject(__ctrl2)

        Dim __ctrl20 As System.Web.UI.DataBoundLiteralControl
        ' From here, one cell holds the category title, the name box and three hidden fields, with
        ' whitespace literals between them.
        __ctrl20 = Me.__BuildControl__control15()
        __parser.AddParsedSubObject(__ctrl20)

        Dim __ctrl21 As System.Web.UI.HtmlControls.HtmlInputText
        __ctrl21 = Me.__BuildControl__control16()
        __parser.AddParsedSubObject(__ctrl21)

        ' A plain LiteralControl carrying only whitespace. It has no binding and is written
        ' verbatim between the inputs.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                    "))

        Dim __ctrl22 As System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl22 = Me.__BuildControl__control17()
        __parser.AddParsedSubObject(__ctrl22)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                    "))

        Dim __ctrl23 As System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl23 = Me.__BuildControl__control18()
        __parser.AddParsedSubObject(__ctrl23)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                    "))

        Dim __ctrl24 As System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl24 = Me.__BuildControl__control19()
        __parser.AddParsedSubObject(__ctrl24)

        ' Closes the category cell and opens a 10% right-aligned cell for the gross amount. The
        ' same literal text is repeated before each fixed-width amount cell.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                <td style=""width: 10%" & _
                "; text-align: right;"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                    "))

        Dim __ctrl25 As System.Web.UI.HtmlControls.HtmlInputText
        __ctrl25 = Me.__BuildControl__control20()
        __parser.AddParsedSubObject(__ctrl25)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                <td style=""width: 10%" & _
                "; text-align: right;"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                    "))

        Dim __ctrl26 As System.Web.UI.HtmlControls.HtmlInputText
        __ctrl26 = Me.__BuildControl__control21()
        __parser.AddParsedSubObject(__ctrl26)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                <td style=""width: 10%" & _
                "; text-align: right;"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                    "))

        Dim __ctrl27 As System.Web.UI.HtmlControls.HtmlInputText
        __ctrl27 = Me.__BuildControl__control22()
        __parser.AddParsedSubObject(__ctrl27)

        ' No separate literal is needed before this point: the static text of
        ' __BuildControl__control23 itself closes the net amount cell and opens the first tax
        ' cell, and __BuildControl__control25 opens the second the same way.
        Dim __ctrl28 As System.Web.UI.DataBoundLiteralControl
        __ctrl28 = Me.__BuildControl__control23()
        __parser.AddParsedSubObject(__ctrl28)

        Dim __ctrl29 As System.Web.UI.HtmlControls.HtmlInputText
        __ctrl29 = Me.__BuildControl__control24()
        __parser.AddParsedSubObject(__ctrl29)

        Dim __ctrl30 As System.Web.UI.DataBoundLiteralControl
        __ctrl30 = Me.__BuildControl__control25()
        __parser.AddParsedSubObject(__ctrl30)

        Dim __ctrl31 As System.Web.UI.HtmlControls.HtmlInputText
        __ctrl31 = Me.__BuildControl__control26()
        __parser.AddParsedSubObject(__ctrl31)

        ' Returns to a fixed style after the tax cells. This cell is shown whatever value
        ' hidTaxenabled holds.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                <td style=""width: 10%" & _
                "; text-align: right;"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                    "))

        Dim __ctrl32 As System.Web.UI.HtmlControls.HtmlInputText
        __ctrl32 = Me.__BuildControl__control27()
        __parser.AddParsedSubObject(__ctrl32)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                <td style=""width: 10%" & _
                "; text-align: right;"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                    "))

        Dim __ctrl33 As System.Web.UI.HtmlControls.HtmlInputText
        __ctrl33 = Me.__BuildControl__control28()
        __parser.AddParsedSubObject(__ctrl33)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                <td style=""width: 10%" & _
                "; text-align: right;"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                    "))

        Dim __ctrl34 As System.Web.UI.HtmlControls.HtmlInputText
        __ctrl34 = Me.__BuildControl__control29()
        __parser.AddParsedSubObject(__ctrl34)

        ' Closes the last cell and the row. This text belongs to the item template, so it is
        ' written once for every row.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            </tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            </body>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        "))
    End Sub

    ''' <summary>
    ''' Footer template, instantiated once after all items. Its only content is the closing table
    ''' tag and whitespace.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control30(ByVal __ctrl As System.Web.UI.Control)

        Dim __parser As System.Web.UI.IParserAccessor

        __parser = CType(__ctrl, System.Web.UI.IParserAccessor)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            </table>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        "))
    End Sub

    ''' <summary>
    ''' Creates the repeater and stores it in rptcrdetails before the templates are attached, so
    ''' page code that uses that field works with this same instance.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlrptcrdetails() As System.Web.UI.WebControls.Repeater

        Dim __ctrl As System.Web.UI.WebControls.Repeater

        __ctrl = New System.Web.UI.WebControls.Repeater()
        Me.rptcrdetails = __ctrl

        __ctrl.TemplateControl = Me
        ' Templates are stored as delegates and are not built here. The repeater calls the header
        ' builder once, the item builder once per data row, and the footer builder once when it
        ' creates its children. With no rows, only header and footer content appears. When items
        ' are rebuilt from view state on postback without a new DataBind, the DataBinding handlers
        ' above do not run.
        __ctrl.HeaderTemplate = New System.Web.UI.CompiledTemplateBuilder(AddressOf Me.__BuildControl__control10)
        __ctrl.ItemTemplate = New System.Web.UI.CompiledTemplateBuilder(AddressOf Me.__BuildControl__control12)
        __ctrl.FooterTemplate = New System.Web.UI.CompiledTemplateBuilder(AddressOf Me.__BuildControl__control30)
        __ctrl.ID = "rptcrdetails"
        Return __ctrl
    End Function

    ''' <summary>
    ''' Page-level gross total box kept in MainTOTGROSS. It sits outside the repeater, so it is
    ''' rendered once rather than per row.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlMainTOTGROSS() As System.Web.UI.HtmlControls.HtmlInputText

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText()
        Me.MainTOTGROSS = __ctrl

        __ctrl.TemplateControl = Me
        CType(__ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        __ctrl.ID = "MainTOTGROSS"
        CType(__ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "")
        ' "0" is only the starting text. Nothing in this builder sums the row amounts into it.
        __ctrl.Value = "0"
        CType(__ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("class", "txtreadonly Dtxt deciml")
        CType(__ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 90%; text-align: right; margin-right: 1%")
        CType(__ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("autocomplete", "off")
        ' The readonly attribute and the keypress handler that returns false both block typing in
        ' the browser. The value is still submitted with the form.
        CType(__ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(__ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        Return __ctrl
    End Function

    ''' <summary>
    ''' Discount total box kept in MainTOTDSC, built like MainTOTGROSS with the same class, width
    ''' and input locks. Only the order in which attributes are set differs, which does not change
    ''' behavior.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlMainTOTDSC() As System.Web.UI.HtmlControls.HtmlInputText

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText()
        Me.MainTOTDSC = __ctrl

        __ctrl.TemplateControl = Me
        CType(__ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        __ctrl.ID = "MainTOTDSC"
        CType(__ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "")
        ' Starts at "0" like the gross total, so a page that never updates it shows zero discount.
        __ctrl.Value = "0"
        CType(__ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("class", "txtreadonly Dtxt deciml")
        CType(__ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(__ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 90%; text-align: right; margin-right: 1%")
        CType(__ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(__ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        Return __ctrl
    End Function
End Class
End Namespace
