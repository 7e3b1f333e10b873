Namespace ASP
Partial Public Class ip_inpatientbilledit_aspx
    Inherits Global.IP_InpatientBillEdit

    '''<summary>
    '''__BuildControl__control52 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control52() As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        ' Each call creates a new hidden input, so every row built by the row-building method
        ' further down gets its own instance. The ID hFoccupBy repeats in every row, so row code
        ' must look it up within its own row rather than page-wide.
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden

        __BuildControl__control52 = __ctrl
        ' TemplateControl is pointed at this page before the ID and handler are attached. Every
        ' row-level build method that sets TemplateControl does so in this same position.
        __ctrl.TemplateControl = Me
        __ctrl.Attributes("type") = "hidden"

        '__BuildControl__control52
        __ctrl.ID = "hFoccupBy"

        ' No value is written at build time. The OccupBy text arrives only when DataBinding fires
        ' for this control, so before the row is bound the hidden input stays empty.
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control52

        Return __ctrl

    End Function

    '''<summary>
    '''__DataBinding__control52 method.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBinding__control52(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        ' The same pattern serves every row-level binding handler below. The sender is the control
        ' that raised DataBinding, and the CType casts throw InvalidCastException if the sender is
        ' another type or its BindingContainer is not a RepeaterItem.
        target = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)

        ' Dataitem is reached by late binding, so the row object's type and the column name are
        ' checked only at run time. Convert.ToString turns Nothing or DBNull into an empty string,
        ' so a null OccupBy renders as an empty value instead of failing.
        target.Value = Global.System.Convert.ToString(Container.Dataitem("OccupBy"), Global.System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    '''<summary>
    '''__BuildControl__control53 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control53() As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        ' hfOccupDate binds the same RMD_OCCUPDATE column that lblOccup displays. A Label renders
        ' as a span, and a span is not part of a form post. This hidden input is therefore the
        ' row's copy of the occupancy date that comes back on postback.
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden

        __BuildControl__control53 = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.Attributes("type") = "hidden"

        '__BuildControl__control53
        __ctrl.ID = "hfOccupDate"

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control53

        Return __ctrl

    End Function

    '''<summary>
    '''__DataBinding__control53 method.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBinding__control53(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)

        ' The value is formatted with the current culture. A DateTime value therefore comes out in
        ' that culture's general date format, and any code that parses the posted string back must
        ' use the same culture.
        target.Value = Global.System.Convert.ToString(Container.Dataitem("RMD_OCCUPDATE"), Global.System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    '''<summary>
    '''__BuildControl__control54 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control54() As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        ' hfReleaseDate pairs with lblRelease further down. Both read RMD_RELESEDATE, so the
        ' hidden input posts back the text the label shows.
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden

        __BuildControl__control54 = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.Attributes("type") = "hidden"

        '__BuildControl__control54
        __ctrl.ID = "hfReleaseDate"

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control54

        Return __ctrl

    End Function

    '''<summary>
    '''__DataBinding__control54 method.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBinding__control54(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)

        ' The key is looked up by name at run time and must match the data item's column exactly
        ' as spelled here. If the source column is renamed, this line fails only when a row binds,
        ' with no compile-time error.
        target.Value = Global.System.Convert.ToString(Container.Dataitem("RMD_RELESEDATE"), Global.System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    '''<summary>
    '''__BuildControl__control55 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control55() As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        ' hidDrnSlno holds Drn_Slno for the row. No other control in the row binds that column.
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden

        __BuildControl__control55 = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.Attributes("type") = "hidden"

        '__BuildControl__control55
        __ctrl.ID = "hidDrnSlno"

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control55

        Return __ctrl

    End Function

    '''<summary>
    '''__DataBinding__control55 method.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBinding__control55(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)

        ' This hidden input is the only place in the row where Drn_Slno is kept. An empty or null
        ' value posts back as an empty string.
        target.Value = Global.System.Convert.ToString(Container.Dataitem("Drn_Slno"), Global.System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    '''<summary>
    '''__BuildControl__control56 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control56() As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        ' hfEditDay and the text box lblDays both bind the Days column. They start each row with
        ' the same text, but only lblDays takes keyboard input.
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden

        __BuildControl__control56 = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.Attributes("type") = "hidden"

        '__BuildControl__control56
        __ctrl.ID = "hfEditDay"

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control56

        Return __ctrl

    End Function

    '''<summary>
    '''__DataBinding__control56 method.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBinding__control56(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)

        ' Because both read Days during the same binding pass, a row bound with Days of 3 renders
        ' "3" in this hidden input and "3" in lblDays. Any difference after a postback comes from
        ' the page's users or scripts, not from this code.
        target.Value = Global.System.Convert.ToString(Container.Dataitem("Days"), Global.System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    '''<summary>
    '''__BuildControl__control57 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control57() As Global.System.Web.UI.WebControls.Label

        Dim __ctrl As Global.System.Web.UI.WebControls.Label

        ' lblOccup is the visible counterpart of hfOccupDate and binds the same column.
        __ctrl = New Global.System.Web.UI.WebControls.Label

        __BuildControl__control57 = __ctrl
        __ctrl.TemplateControl = Me
        ' ApplyStyleSheetSkin applies the page's style-sheet theme skin for Label first.
        ' Properties assigned after it, such as the ID and bound Text, then override the skin.
        __ctrl.ApplyStyleSheetSkin(Me.Page)

        '__BuildControl__control57
        __ctrl.ID = "lblOccup"

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control57

        Return __ctrl

    End Function

    '''<summary>
    '''__DataBinding__control57 method.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBinding__control57(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.WebControls.Label

        target = CType(sender, Global.System.Web.UI.WebControls.Label)
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)

        ' This handler uses the same column and culture-based formatting as the handler for
        ' hfOccupDate, so a row's visible occupancy date and its hidden copy render the same
        ' string.
        target.Text = Global.System.Convert.ToString(Container.Dataitem("RMD_OCCUPDATE"), Global.System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    '''<summary>
    '''__BuildControl__control58 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control58() As Global.System.Web.UI.WebControls.Label

        Dim __ctrl As Global.System.Web.UI.WebControls.Label

        __ctrl = New Global.System.Web.UI.WebControls.Label

        __BuildControl__control58 = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me.Page)

        '__BuildControl__control58
        __ctrl.ID = "lblRelease"

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control58

        Return __ctrl

    End Function

    '''<summary>
    '''__DataBinding__control58 method.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBinding__control58(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.WebControls.Label

        target = CType(sender, Global.System.Web.UI.WebControls.Label)
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)

        ' The text mirrors hfReleaseDate, since both convert RMD_RELESEDATE with the current
        ' culture.
        target.Text = Global.System.Convert.ToString(Container.Dataitem("RMD_RELESEDATE"), Global.System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    '''<summary>
    '''__BuildControl__control59 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control59() As Global.System.Web.UI.DataBoundLiteralControl

        Dim __ctrl As Global.System.Web.UI.DataBoundLiteralControl

        ' DataBoundLiteralControl(2, 1) holds two static strings and one data-bound string. It
        ' renders static 0, then bound 0, then static 1. Here that yields: close the release-date
        ' cell, open a 7% left-aligned cell, write PATIENTTYPE, close that cell, and open the 11%
        ' right-aligned cell that the rent text box goes into.
        __ctrl = New Global.System.Web.UI.DataBoundLiteralControl(2, 1)

        __BuildControl__control59 = __ctrl
        __ctrl.TemplateControl = Me

        '__BuildControl__control59
        __ctrl.SetStaticString(0, Global.System.Environment.NewLine & "                                    </td>" & Global.System.Environment.NewLine & "                                    <td style=""width: 7%; text-align: left;"">" & Global.System.Environment.NewLine & "                                        ")
        __ctrl.SetStaticString(1, Global.System.Environment.NewLine & "                                    </td>" & Global.System.Environment.NewLine & "                                    <td style=""width: 11%; text-align: right;"">" & Global.System.Environment.NewLine & "                                        ")
        ' This control uses a __DataBind__ handler, not a __DataBinding__ one. It fills a bound
        ' string slot instead of a control property.
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control59

        Return __ctrl

    End Function

    '''<summary>
    '''__DataBind__control59 method.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBind__control59(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.DataBoundLiteralControl

        target = CType(sender, Global.System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)

        ' Only slot 0 exists for bound text. An empty or null PATIENTTYPE leaves an empty cell
        ' between the two static strings, so the table's cell structure stays the same either way.
        target.SetDataBoundString(0, Global.System.Convert.ToString(Container.Dataitem("PATIENTTYPE"), Global.System.Globalization.CultureInfo.CurrentCulture))

    End Sub

    '''<summary>
    '''__BuildControl__control60 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control60() As Global.System.Web.UI.WebControls.TextBox

        Dim __ctrl As Global.System.Web.UI.WebControls.TextBox

        ' lblRent is a TextBox despite its name, shown read-only through Enabled = False.
        __ctrl = New Global.System.Web.UI.WebControls.TextBox

        __BuildControl__control60 = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me.Page)

        '__BuildControl__control60
        __ctrl.ID = "lblRent"
        ' The width and alignment go into the raw attribute collection and are rendered exactly as
        ' written.
        __ctrl.Attributes("Style") = "width: 93%; text-align: right;"
        ' A disabled text box renders with the disabled attribute, and browsers leave disabled
        ' inputs out of a form post. The Rent shown here therefore does not return on postback;
        ' the hidden hdfrentamt that follows in the same cell binds the same column and does.
        __ctrl.Enabled = False

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control60

        Return __ctrl

    End Function

    '''<summary>
    '''__DataBinding__control60 method.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBinding__control60(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.WebControls.TextBox

        target = CType(sender, Global.System.Web.UI.WebControls.TextBox)
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)

        ' Rent is formatted with the current culture. For example, a decimal of 1250.5 shows as
        ' "1250.5" where the decimal separator is a dot and "1250,5" where it is a comma. Reading
        ' it back needs the same culture.
        target.Text = Global.System.Convert.ToString(Container.Dataitem("Rent"), Global.System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    '''<summary>
    '''__BuildControl__control61 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control61() As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        ' hdfrentamt carries the same Rent string as lblRent, as an input that is included in the
        ' form post.
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden

        __BuildControl__control61 = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.Attributes("type") = "hidden"

        '__BuildControl__control61
        __ctrl.ID = "hdfrentamt"

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control61

        Return __ctrl

    End Function

    '''<summary>
    '''__DataBinding__control61 method.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBinding__control61(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)

        ' Because both use the same conversion, the hidden value and the visible rent text match
        ' for every row at bind time.
        target.Value = Global.System.Convert.ToString(Container.Dataitem("Rent"), Global.System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    '''<summary>
    '''__BuildControl__control62 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control62() As Global.System.Web.UI.WebControls.TextBox

        Dim __ctrl As Global.System.Web.UI.WebControls.TextBox

        ' lblDays is a TextBox, and unlike the other text boxes in the row it is not disabled. It
        ' is therefore the one row input that takes typing and is posted back.
        __ctrl = New Global.System.Web.UI.WebControls.TextBox

        __BuildControl__control62 = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me.Page)

        '__BuildControl__control62
        __ctrl.ID = "lblDays"
        __ctrl.Attributes("Style") = "width: 93%; text-align: right;"
        ' Returning the handler's result from onkeypress lets the page's NumbersOnly script cancel
        ' a keystroke by returning false. The check runs in the browser only.
        __ctrl.Attributes("onkeypress") = "return NumbersOnly(event);"

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control62

        Return __ctrl

    End Function

    '''<summary>
    '''__DataBinding__control62 method.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBinding__control62(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.WebControls.TextBox

        target = CType(sender, Global.System.Web.UI.WebControls.TextBox)
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)

        ' The text starts as the bound Days value, the same string placed in hfEditDay.
        target.Text = Global.System.Convert.ToString(Container.Dataitem("Days"), Global.System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    '''<summary>
    '''__BuildControl__control63 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control63() As Global.System.Web.UI.WebControls.TextBox

        Dim __ctrl As Global.System.Web.UI.WebControls.TextBox

        ' txtTotalNet is shown read-only. Its value is not part of a form post because the box is
        ' disabled.
        __ctrl = New Global.System.Web.UI.WebControls.TextBox

        __BuildControl__control63 = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me.Page)

        '__BuildControl__control63
        __ctrl.ID = "txtTotalNet"
        __ctrl.Attributes("Style") = "width: 93%; text-align: right;"
        __ctrl.Enabled = False

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control63

        Return __ctrl

    End Function

    '''<summary>
    '''__DataBinding__control63 method.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBinding__control63(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.WebControls.TextBox

        target = CType(sender, Global.System.Web.UI.WebControls.TextBox)
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)

        ' TotalNet is converted with the current culture, like Rent, so numeric formatting follows
        ' the request's culture.
        target.Text = Global.System.Convert.ToString(Container.Dataitem("TotalNet"), Global.System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    '''<summary>
    '''__BuildControl__control64 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control64() As Global.System.Web.UI.WebControls.TextBox

        Dim __ctrl As Global.System.Web.UI.WebControls.TextBox

        ' txtDiscount is disabled like txtTotalNet, so the Discount it shows is display-only and
        ' is not posted back.
        __ctrl = New Global.System.Web.UI.WebControls.TextBox

        __BuildControl__control64 = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me.Page)

        '__BuildControl__control64
        __ctrl.ID = "txtDiscount"
        __ctrl.Attributes("Style") = "width: 93%; text-align: right;"
        __ctrl.Enabled = False

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control64

        Return __ctrl

    End Function

    '''<summary>
    '''__DataBinding__control64 method.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBinding__control64(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.WebControls.TextBox

        target = CType(sender, Global.System.Web.UI.WebControls.TextBox)
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)

        ' A null or DBNull Discount displays as an empty box rather than "0".
        target.Text = Global.System.Convert.ToString(Container.Dataitem("Discount"), Global.System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    '''<summary>
    '''__BuildControl__control65 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control65() As Global.System.Web.UI.DataBoundLiteralControl

        Dim __ctrl As Global.System.Web.UI.DataBoundLiteralControl

        ' This uses the same two-static, one-bound layout as the PATIENTTYPE literal, but the
        ' bound slot sits inside an attribute. Static 0 closes the discount cell and opens <td
        ' style=', the bound string supplies the style value, and static 1 closes the tag with '>.
        __ctrl = New Global.System.Web.UI.DataBoundLiteralControl(2, 1)

        __BuildControl__control65 = __ctrl
        __ctrl.TemplateControl = Me

        '__BuildControl__control65
        __ctrl.SetStaticString(0, Global.System.Environment.NewLine & "                                    </td>" & Global.System.Environment.NewLine & "                                    <td style='")
        __ctrl.SetStaticString(1, "'>" & Global.System.Environment.NewLine & "                                        ")
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control65

        Return __ctrl

    End Function

    '''<summary>
    '''__DataBind__control65 method.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBind__control65(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.DataBoundLiteralControl

        target = CType(sender, Global.System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)

        ' hidTaxenabled is a page-level control read each time a row binds, so it must already
        ' hold its value when the repeater is data-bound. Rows already bound keep the style they
        ' got. When its value equals "N", the tax cell gets Display:none and hides txtTotalTax;
        ' any other value, including empty, gives width: 10%. IIf evaluates both arguments, but
        ' both are constants here.
        target.SetDataBoundString(0, Global.System.Convert.ToString(Global.Microsoft.VisualBasic.Interaction.IIf((hidTaxenabled.Value = "N"), "Display:none", "width: 10%; "), Global.System.Globalization.CultureInfo.CurrentCulture))

    End Sub

    '''<summary>
    '''__BuildControl__control66 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control66() As Global.System.Web.UI.WebControls.TextBox

        Dim __ctrl As Global.System.Web.UI.WebControls.TextBox

        ' txtTotalTax sits in the cell whose style is chosen per row by the literal built just
        ' before it.
        __ctrl = New Global.System.Web.UI.WebControls.TextBox

        __BuildControl__control66 = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me.Page)

        '__BuildControl__control66
        __ctrl.ID = "txtTotalTax"
        __ctrl.Attributes("Style") = "width: 93%; text-align: right;"
        ' Like the other totals boxes, it is disabled, so TotalTax is shown but not posted back.
        __ctrl.Enabled = False

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control66

        Return __ctrl

    End Function

    '''<summary>
    '''__DataBinding__control66 method.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBinding__control66(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.WebControls.TextBox

        target = CType(sender, Global.System.Web.UI.WebControls.TextBox)
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)

        ' The TotalTax text is filled even when the cell is hidden. Hiding affects only the cell's
        ' style, not the binding.
        target.Text = Global.System.Convert.ToString(Container.Dataitem("TotalTax"), Global.System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    '''<summary>
    '''__BuildControl__control47 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control47(ByVal __ctrl As Global.System.Web.UI.Control)

        ' This method fills the supplied container with one row's contents in render order. The
        ' order of the AddParsedSubObject calls is the order the markup is written, so moving a
        ' call moves that control's output within the table row. The literal from
        ' __BuildControl__control48 is created first.
        Dim __ctrl1 As Global.System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control48()

        ' Every child goes through IParserAccessor, so __ctrl can be any Control. Each object
        ' passed to AddParsedSubObject becomes a child of it in call order.
        Dim __parser As Global.System.Web.UI.IParserAccessor = __ctrl

        ' The locals __ctrl2 to __ctrl19 only hold each control until it is added. The controls
        ' stay reachable through the container's child list, not through any field of the page.
        Dim __ctrl2 As Global.System.Web.UI.WebControls.Label

        Dim __ctrl3 As Global.System.Web.UI.WebControls.Label

        Dim __ctrl4 As Global.System.Web.UI.DataBoundLiteralControl

        Dim __ctrl5 As Global.System.Web.UI.WebControls.TextBox

        Dim __ctrl6 As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        Dim __ctrl7 As Global.System.Web.UI.WebControls.TextBox

        Dim __ctrl8 As Global.System.Web.UI.WebControls.TextBox

        Dim __ctrl9 As Global.System.Web.UI.WebControls.TextBox

        Dim __ctrl10 As Global.System.Web.UI.DataBoundLiteralControl

        Dim __ctrl11 As Global.System.Web.UI.WebControls.TextBox

        Dim __ctrl12 As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        Dim __ctrl13 As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        Dim __ctrl14 As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        Dim __ctrl15 As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        Dim __ctrl16 As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        Dim __ctrl17 As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        Dim __ctrl18 As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        Dim __ctrl19 As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        ' The control48 literal is the first child, ahead of the hidden inputs.
        __parser.AddParsedSubObject(__ctrl1)

        ' Eight hidden inputs, from __BuildControl__control49 through __BuildControl__control56,
        ' follow one after another with whitespace literals between them. All of them come before
        ' the first closing </td> written below.
        __ctrl12 = Me.__BuildControl__control49()
        __parser.AddParsedSubObject(__ctrl12)

        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(Global.System.Environment.NewLine & "                                        "))

        __ctrl13 = Me.__BuildControl__control50()
        __parser.AddParsedSubObject(__ctrl13)

        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(Global.System.Environment.NewLine & "                                        "))

        __ctrl14 = Me.__BuildControl__control51()
        __parser.AddParsedSubObject(__ctrl14)

        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(Global.System.Environment.NewLine & "                                        "))

        ' From here on the hidden inputs are hFoccupBy, hfOccupDate, hfReleaseDate, hidDrnSlno and
        ' hfEditDay, each bound to its own column when the row binds.
        __ctrl15 = Me.__BuildControl__control52()
        __parser.AddParsedSubObject(__ctrl15)

        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(Global.System.Environment.NewLine & "                                        "))

        __ctrl16 = Me.__BuildControl__control53()
        __parser.AddParsedSubObject(__ctrl16)

        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(Global.System.Environment.NewLine & "                                        "))

        __ctrl17 = Me.__BuildControl__control54()
        __parser.AddParsedSubObject(__ctrl17)

        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(Global.System.Environment.NewLine & "                                        " & Global.System.Environment.NewLine & "                                        "))

        __ctrl18 = Me.__BuildControl__control55()
        __parser.AddParsedSubObject(__ctrl18)

        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(Global.System.Environment.NewLine & "                                        "))

        __ctrl19 = Me.__BuildControl__control56()
        __parser.AddParsedSubObject(__ctrl19)

        ' This literal closes the cell that holds the hidden inputs and opens a 10% left-aligned
        ' cell for lblOccup.
        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(Global.System.Environment.NewLine & "                                    </td>" & Global.System.Environment.NewLine & "                                    <td style=""width: 10%; text-align: left;"">" & Global.System.Environment.NewLine & "                                        "))

        __ctrl2 = Me.__BuildControl__control57()
        __parser.AddParsedSubObject(__ctrl2)

        ' The next literal closes the occupancy cell and opens another 10% left-aligned cell for
        ' lblRelease.
        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(Global.System.Environment.NewLine & "                                    </td>" & Global.System.Environment.NewLine & "                                    <td style=""width: 10%; text-align: left;"">" & Global.System.Environment.NewLine & "                                        "))

        ' No whitespace literal follows lblRelease, because the control59 literal supplies the
        ' closing </td> itself.
        __ctrl3 = Me.__BuildControl__control58()
        __parser.AddParsedSubObject(__ctrl3)

        ' This literal closes the release cell, writes the patient-type cell and opens the rent
        ' cell, so its position between lblRelease and lblRent is fixed.
        __ctrl4 = Me.__BuildControl__control59()
        __parser.AddParsedSubObject(__ctrl4)

        ' lblRent and the hidden hdfrentamt share the 11% right-aligned cell, separated only by
        ' whitespace.
        __ctrl5 = Me.__BuildControl__control60()
        __parser.AddParsedSubObject(__ctrl5)

        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(Global.System.Environment.NewLine & "                                        "))

        __ctrl6 = Me.__BuildControl__control61()
        __parser.AddParsedSubObject(__ctrl6)

        ' The days cell carries class pgr and holds the editable lblDays.
        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(Global.System.Environment.NewLine & "                                    </td>" & Global.System.Environment.NewLine & "                                    <td style=""width: 10%; text-align: right;"" class=""pgr"">" & Global.System.Environment.NewLine & "                                        "))

        __ctrl7 = Me.__BuildControl__control62()
        __parser.AddParsedSubObject(__ctrl7)

        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(Global.System.Environment.NewLine & "                                    </td>" & Global.System.Environment.NewLine & "                                    <td style=""width: 10%; text-align: right;"">" & Global.System.Environment.NewLine & "                                        "))

        ' txtTotalNet and txtDiscount each get their own 10% right-aligned cell, opened by the
        ' literal just before each one.
        __ctrl8 = Me.__BuildControl__control63()
        __parser.AddParsedSubObject(__ctrl8)

        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(Global.System.Environment.NewLine & "                                    </td>" & Global.System.Environment.NewLine & "                                    <td style=""width: 10%; text-align: right;"">" & Global.System.Environment.NewLine & "                                        "))

        __ctrl9 = Me.__BuildControl__control64()
        __parser.AddParsedSubObject(__ctrl9)

        ' The tax cell's opening tag comes from the control65 literal so its style can change per
        ' row. txtTotalTax follows it directly, with no whitespace literal between them.
        __ctrl10 = Me.__BuildControl__control65()
        __parser.AddParsedSubObject(__ctrl10)

        __ctrl11 = Me.__BuildControl__control66()
        __parser.AddParsedSubObject(__ctrl11)

        ' This final literal closes the tax cell and the table row, ending the markup this method
        ' writes for one row.
        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(Global.System.Environment.NewLine & "                                    </td>" & Global.System.Environment.NewLine & "                                </tr>" & Global.System.Environment.NewLine & "                            </body>" & Global.System.Environment.NewLine & "                        "))

    End Sub

    '''<summary>
    '''__BuildControl__control69 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control69() As Global.System.Web.UI.WebControls.Label

        ' This label has the fixed text Total and no DataBinding handler, so binding the page
        ' leaves its text unchanged. Unlike the row controls, it does not set TemplateControl.
        Dim __ctrl As Global.System.Web.UI.WebControls.Label

        __ctrl = New Global.System.Web.UI.WebControls.Label

        __BuildControl__control69 = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me.Page)

        '__BuildControl__control69
        __ctrl.ID = "lblTotal"
        ' The style is written into the raw attribute collection after the skin is applied, so it
        ' renders exactly as given.
        __ctrl.Attributes("Style") = "width: 93%; font-weight: bold; font-size: 14px; text-align: right;"
        __ctrl.Text = "Total"

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control68 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control68() As Global.System.Web.UI.HtmlControls.HtmlTableCell

        ' Passing "td" to HtmlTableCell makes it render as a data cell rather than a header cell.
        ' tdAmount holds only whitespace and the Total label.
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")

        __BuildControl__control68 = __ctrl
        __ctrl.TemplateControl = Me

        '__BuildControl__control68
        __ctrl.ID = "tdAmount"
        __ctrl.Attributes("style") = "width: 7%;"
        ' Align renders as the cell's align attribute, separately from the width in the style
        ' attribute.
        __ctrl.Align = "left"
        __ctrl.Attributes("class") = "pgr"

        ' Sub-objects added through the parser become the cell's inner content, in the order
        ' added.
        Dim __parser As Global.System.Web.UI.IParserAccessor = __ctrl

        Dim __ctrl2 As Global.System.Web.UI.WebControls.Label

        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(Global.System.Environment.NewLine & "                                    "))

        __ctrl2 = Me.__BuildControl__control69()
        __parser.AddParsedSubObject(__ctrl2)

        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(Global.System.Environment.NewLine & "                                "))

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control71 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control71() As Global.System.Web.UI.WebControls.Label

        ' lblnetItem starts as the text 0.00. Nothing in this method binds or computes it.
        Dim __ctrl As Global.System.Web.UI.WebControls.Label

        __ctrl = New Global.System.Web.UI.WebControls.Label

        __BuildControl__control71 = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me.Page)

        '__BuildControl__control71
        __ctrl.ID = "lblnetItem"
        __ctrl.Attributes("Style") = "width: 93%; font-weight: bold; font-size: 14px; text-align: right;"
        ' The initial "0.00" is a literal string, not a number formatted with any culture.
        __ctrl.Text = "0.00"

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control72 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control72() As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        ' hfdiscount is created with no TemplateControl and no DataBinding handler, so it starts
        ' with no value.
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden

        __BuildControl__control72 = __ctrl
        __ctrl.Attributes("type") = "hidden"

        '__BuildControl__control72
        __ctrl.ID = "hfdiscount"

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control70 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control70() As Global.System.Web.UI.HtmlControls.HtmlTableCell

        ' tdBalance is an 8% right-aligned cell with class pgr. It holds lblnetItem followed by
        ' the hidden hfdiscount.
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")

        __BuildControl__control70 = __ctrl
        __ctrl.TemplateControl = Me

        '__BuildControl__control70
        __ctrl.ID = "tdBalance"
        __ctrl.Attributes("style") = "width: 8%;"
        __ctrl.Align = "right"
        __ctrl.Attributes("class") = "pgr"

        Dim __parser As Global.System.Web.UI.IParserAccessor = __ctrl

        Dim __ctrl2 As Global.System.Web.UI.WebControls.Label

        Dim __ctrl3 As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(Global.System.Environment.NewLine & "                                    "))

        __ctrl2 = Me.__BuildControl__control71()
        __parser.AddParsedSubObject(__ctrl2)

        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(Global.System.Environment.NewLine & "                                    "))

        ' hfdiscount is added after lblnetItem, so it renders after the label inside the same
        ' cell.
        __ctrl3 = Me.__BuildControl__control72()
        __parser.AddParsedSubObject(__ctrl3)

        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(Global.System.Environment.NewLine & "                                "))

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control73 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control73() As Global.System.Web.UI.WebControls.Label

        ' lblTotDiscount also starts as the fixed text "0.00". Unlike the other totals labels, it
        ' sets TemplateControl before applying the skin.
        Dim __ctrl As Global.System.Web.UI.WebControls.Label

        __ctrl = New Global.System.Web.UI.WebControls.Label

        __BuildControl__control73 = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me.Page)

        '__BuildControl__control73
        __ctrl.ID = "lblTotDiscount"
        __ctrl.Attributes("Style") = "width: 93%; font-weight: bold; font-size: 14px; text-align: right;"
        __ctrl.Text = "0.00"

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control75 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control75() As Global.System.Web.UI.WebControls.Label

        ' lblTottax starts as "0.00" in the same bold right-aligned style as the other totals
        ' labels. It has no binding handler.
        Dim __ctrl As Global.System.Web.UI.WebControls.Label

        __ctrl = New Global.System.Web.UI.WebControls.Label

        __BuildControl__control75 = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me.Page)

        '__BuildControl__control75
        __ctrl.ID = "lblTottax"
        __ctrl.Attributes("Style") = "width: 93%; font-weight: bold; font-size: 14px; text-align: right;"
        __ctrl.Text = "0.00"

        Return __ctrl

    End Function

End Class
End Namespace
