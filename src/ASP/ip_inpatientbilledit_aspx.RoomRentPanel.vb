Namespace ASP
Partial Public Class ip_inpatientbilledit_aspx
    Inherits Global.IP_InpatientBillEdit

    '''<summary>
    '''__BuildControl__control74 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control74() As Global.System.Web.UI.HtmlControls.HtmlTableCell

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell

        Dim __ctrl2 As Global.System.Web.UI.HtmlControls.HtmlTableCell

        ' Creates the footer cell that shows the tax figure as an HTML "td" so it sits inside the
        ' footer row that __BuildControl__control67 assembles; each call returns a new cell, so
        ' every footer built from the template gets its own instance.
        __ctrl2 = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")

        ' Setting TemplateControl to this page before the ID lets the cell resolve
        ' template-relative paths against the page, while its rendered client ID still gets the
        ' repeater item's naming-container prefix.
        __ctrl2.TemplateControl = Me
        __ctrl2.ID = "tdTax"

        ' Right alignment matches the numeric column layout used for the other amount cells in the
        ' footer.
        __ctrl2.Align = "right"

        ' The "pgr" class is shared with the 1% spacer cell that __BuildControl__control67 writes
        ' as a static literal, so both take the same stylesheet rules.
        __ctrl2.Attributes("class") = "pgr"

        ' Adding children through IParserAccessor puts them into the cell's Controls collection in
        ' call order, and that order is the render order: whitespace, label, whitespace.
        Dim __parser2 As Global.System.Web.UI.IParserAccessor = __ctrl2

        ' This literal only carries the line break and indentation of the markup; dropping it
        ' changes whitespace in the output but not the table structure.
        __parser2.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                    "))

        Dim __ctrl3 As Global.System.Web.UI.WebControls.Label
        ' The label comes from __BuildControl__control75, which builds a new Label on each call,
        ' so it nests inside this cell rather than being shared across footers.
        __ctrl3 = Me.__BuildControl__control75

        __parser2.AddParsedSubObject(__ctrl3)

        __parser2.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                "))

        ' The cell's style is not fixed here; it is only computed when DataBind reaches this cell,
        ' so a footer that is never data-bound renders the cell without any style attribute.
        AddHandler __ctrl2.DataBinding, AddressOf Me.__DataBinding__control74

        __ctrl = __ctrl2

        Return __ctrl
    End Function

    '''<summary>
    '''__DataBinding__control74 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBinding__control74(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.HtmlControls.HtmlTableCell
        ' The handler is attached only in __BuildControl__control74, so sender is always the
        ' HtmlTableCell built there and the cast cannot fail for that wiring.
        target = CType(sender, Global.System.Web.UI.HtmlControls.HtmlTableCell)

        ' BindingContainer must be a RepeaterItem; if the cell were placed outside a repeater item
        ' this CType would throw InvalidCastException before the style is set.
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)

        ' Example: with hidTaxenabled.Value equal to "N" the cell gets "Display:none" and
        ' vanishes; with any other value, such as "Y", it gets "width: 8%;". IIf evaluates both
        ' arms, which is harmless here because both are constant strings, and Convert.ToString
        ' turns the Object it returns back into text.
        target.Attributes("style") = Global.System.Convert.ToString(Global.Microsoft.VisualBasic.Interaction.IIf(hidTaxenabled.Value = "N", "Display:none", "width: 8%;"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control67 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub __BuildControl__control67(ByVal __ctrl As Global.System.Web.UI.Control)

        ' The template engine passes in the container to fill; every child below is added to it
        ' through the parser interface, and the sequence of calls fixes the left-to-right cell
        ' order of the footer row.
        Dim __parser As Global.System.Web.UI.IParserAccessor = __ctrl

        ' The first chunk of footer markup is a static block taken from the page's string resource
        ' rather than an inline literal, so its text is not visible in this method.
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(148326, 734, True))

        Dim __ctrl5 As Global.System.Web.UI.HtmlControls.HtmlTableCell
        ' The first server-side cell of the row comes from __BuildControl__control68 and is placed
        ' right after the resource block.
        __ctrl5 = Me.__BuildControl__control68

        __parser.AddParsedSubObject(__ctrl5)

        ' This literal writes a fixed, empty spacer cell of 1% width with class "pgr"; it is plain
        ' markup, so code cannot reach or hide it at run time.
        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                <td style=""width: 1%;"" class=""pgr"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                "))

        Dim __ctrl16 As Global.System.Web.UI.HtmlControls.HtmlTableCell
        ' The second server-side cell, built by __BuildControl__control70, follows the spacer.
        __ctrl16 = Me.__BuildControl__control70

        __parser.AddParsedSubObject(__ctrl16)

        ' Opens a plain right-aligned cell whose contents are the label added next; the matching
        ' closing tag is written by the literal after that label.
        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                <td align=""right"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                    "))

        Dim __ctrl44 As Global.System.Web.UI.WebControls.Label
        ' The label from __BuildControl__control73 lands between the opening td above and the
        ' closing td below, so moving it breaks the cell nesting.
        __ctrl44 = Me.__BuildControl__control73

        __parser.AddParsedSubObject(__ctrl44)

        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                "))

        Dim __ctrl45 As Global.System.Web.UI.HtmlControls.HtmlTableCell
        ' The tax cell is added last, so it is the rightmost cell of the footer row; its
        ' visibility follows the same hidTaxenabled flag that hides the Tax% and Tax Amount header
        ' cells.
        __ctrl45 = Me.__BuildControl__control74

        __parser.AddParsedSubObject(__ctrl45)

        ' Closes the footer row and then the table itself, so the table opened earlier in the
        ' repeater's output is terminated here; removing or reordering this literal leaves the
        ' markup unbalanced.
        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            </tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            </table>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                        "))
    End Sub

    '''<summary>
    '''__BuildControlrptPtRoomSearch control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlrptPtRoomSearch() As Global.System.Web.UI.WebControls.Repeater

        Dim __ctrl As Global.System.Web.UI.WebControls.Repeater

        ' The repeater is a new instance on every call; it is the only container of the room rows
        ' within divRoomRent.
        __ctrl = New Global.System.Web.UI.WebControls.Repeater

        ' The page field is assigned before templates and ID are set so code-behind that refers to
        ' rptPtRoomSearch reaches this exact instance.
        Me.rptPtRoomSearch = __ctrl

        ' Each CompiledTemplateBuilder wraps a build delegate that the Repeater invokes when it
        ' instantiates a template: the header once per DataBind, even with an empty data source.
        __ctrl.HeaderTemplate = New Global.System.Web.UI.CompiledTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control45))
        ' The item template's build method runs once per data row, producing a fresh set of row
        ' controls inside each RepeaterItem, which acts as a naming container and keeps the
        ' repeated IDs distinct.
        __ctrl.ItemTemplate = New Global.System.Web.UI.CompiledTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control47))
        ' The footer, built by __BuildControl__control67, is also created once per DataBind even
        ' with zero rows, so the totals row and the closing table tags are always emitted.
        __ctrl.FooterTemplate = New Global.System.Web.UI.CompiledTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control67))

        __ctrl.ID = "rptPtRoomSearch"
        ' The repeater starts hidden; while Visible is False none of its header, rows or footer
        ' render, though the control still exists on the server.
        __ctrl.Visible = False
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControldivRoomRent control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControldivRoomRent() As Global.System.Web.UI.HtmlControls.HtmlGenericControl

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlGenericControl
        Dim __parser As Global.System.Web.UI.IParserAccessor

        ' The div wraps the repeater so the room grid scrolls inside a fixed area instead of
        ' stretching the page.
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlGenericControl("div")

        ' Assigning the page field gives code-behind direct access to this div, for example to
        ' change its attributes.
        Me.divRoomRent = __ctrl

        __ctrl.TemplateControl = Me
        __ctrl.ID = "divRoomRent"

        ' With overflow auto and height 50%, a scrollbar appears only when the repeater output is
        ' taller than half the containing block; the 10px bottom padding keeps the last row clear
        ' of the edge.
        __ctrl.Attributes("style") = "overflow: auto; height: 50%; padding-bottom: 10px;"

        __parser = __ctrl

        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    "))

        Dim __ctrl2 As Global.System.Web.UI.WebControls.Repeater
        ' The repeater is built here, so building the div also creates and assigns rptPtRoomSearch
        ' as a side effect.
        __ctrl2 = Me.__BuildControlrptPtRoomSearch

        __parser.AddParsedSubObject(__ctrl2)

        ' Whitespace only; the div's children are this literal pair around the repeater.
        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                "))

        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControlButRoomLoad control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlButRoomLoad() As Global.System.Web.UI.HtmlControls.HtmlInputButton

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputButton

        ' A plain HTML input button with no server-side click handler attached in this method.
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputButton

        ' The page field is set so other code can reach this button by name.
        Me.ButRoomLoad = __ctrl

        __ctrl.TemplateControl = Me

        ' Type "button" means a click does not submit the form by itself; any action has to come
        ' from script.
        __ctrl.Attributes("type") = "button"

        __ctrl.ID = "ButRoomLoad"

        ' Hidden with display none, the button stays in the DOM and can still be found and clicked
        ' from script, but the user cannot see it.
        __ctrl.Attributes("style") = "display: none"

        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControlhftotRoomRent control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlhftotRoomRent() As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        ' A hidden input whose Value is not set here, so it renders with no value until something
        ' assigns one.
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden

        ' The field assignment lets code-behind read or write hftotRoomRent after postback.
        Me.hftotRoomRent = __ctrl

        __ctrl.TemplateControl = Me

        ' Because it is a hidden input, its value travels with the form on postback and is
        ' restored into Value on the server.
        __ctrl.Attributes("type") = "hidden"

        __ctrl.ID = "hftotRoomRent"

        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControltxtcaldate control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControltxtcaldate() As Global.System.Web.UI.HtmlControls.HtmlInputText

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputText

        ' A text input rather than a server TextBox, so only HTML attributes control its
        ' behaviour.
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputText

        Me.txtcaldate = __ctrl

        __ctrl.TemplateControl = Me

        __ctrl.Attributes("type") = "text"

        __ctrl.ID = "txtcaldate"

        ' Read-only inputs cannot be typed into but, unlike disabled ones, are still submitted
        ' with the form, so a value set by script reaches the server.
        __ctrl.Attributes("readonly") = "readonly"

        ' The placeholder text shows the expected pattern only while the field is empty.
        __ctrl.Attributes("placeholder") = "DD/MM/YYYY"

        ' MaxLength 10 is exactly the length of the "DD/MM/YYYY" pattern (2+1+2+1+4); it is
        ' enforced by the browser only, not on the server.
        __ctrl.MaxLength = 10

        ' The field is hidden with display none, so it can hold a date for script and postback
        ' without appearing on screen.
        __ctrl.Attributes("style") = "display: none"

        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control77 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control77() As Global.System.Web.UI.DataBoundLiteralControl

        ' The literal holds 3 static strings and 2 data-bound strings, rendered interleaved as
        ' static 0, bound 0, static 1, bound 1, static 2; the counts must match the
        ' SetStaticString and SetDataBoundString indexes used below.
        Dim __ctrl As New Global.System.Web.UI.DataBoundLiteralControl(3, 2)

        __ctrl.TemplateControl = Me

        ' Static string 0 opens the SearchrmDetails table and header row, writes the headers up to
        ' Co-Payment, and stops inside the opening quote of a th style attribute, which bound
        ' string 0 fills.
        __ctrl.SetStaticString(0, "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            <table id=""SearchrmDetails"" width=""100%"" border=""0"" class=""CommonTable"" cellspacing=""0"" cellpadding=""5"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                <thead>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                    <tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        <th width=""1%"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            Sl#" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        </th>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        <th width=""20%"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            Procedure Category" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        </th>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        <th style=""text-align: right;"" width=""10%"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            Rate" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        </th>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        <th style=""text-align: right;"" width=""8%"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            Days/Hour" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        </th>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        <th style=""text-align: right;"" width=""10%"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            Gross" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        </th>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        <th style=""text-align: right;"" width=""8%"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            Disc%" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        </th>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        <th style=""text-align: right;"" width=""8%"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            Discount" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        </th>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        <th style=""text-align: right;"" width=""10%"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            Net Amount" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        </th>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        <th style=""text-align: right;"" width=""10%"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            Co-Pay%" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        </th>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        <th style=""text-align: right;"" width=""10%"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            Co-Payment" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        </th>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        <th style='")
        ' Static string 1 closes that quote, writes the Tax% header, and opens the style attribute
        ' of the next th for bound string 1.
        __ctrl.SetStaticString(1, "'>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            Tax%" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        </th>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        <th style='")
        ' Static string 2 finishes the Tax Amount and Insured headers and closes the thead; the
        ' body rows are written by other controls after this literal.
        __ctrl.SetStaticString(2, "'>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            Tax Amount" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        </th>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        <th style=""text-align: center;"" width=""5%"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            Insured" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        </th>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                    </tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                </thead>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                        ")

        ' Both style values are filled only during DataBinding, so without a DataBind the two tax
        ' headers render with empty style attributes.
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control77

        Return __ctrl
    End Function

    '''<summary>
    '''__DataBind__control77 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBind__control77(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim __ctrl As Global.System.Web.UI.DataBoundLiteralControl
        ' The handler is wired only to the literal from __BuildControl__control77, so the cast
        ' matches.
        __ctrl = CType(sender, Global.System.Web.UI.DataBoundLiteralControl)
        ' As with the other handlers, the binding container has to be a RepeaterItem or this cast
        ' throws.
        Container = CType(__ctrl.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)

        ' Example: with hidTaxenabled.Value "N" the Tax% header renders as th
        ' style='Display:none', leaving 11 of the 13 header columns visible; any other value gives
        ' style='width: 10%; text-align: right;'.
        __ctrl.SetDataBoundString(0, Global.System.Convert.ToString(Global.Microsoft.VisualBasic.Interaction.IIf(hidTaxenabled.Value = "N", "Display:none", "width: 10%; text-align: right;"), Global.System.Globalization.CultureInfo.CurrentCulture))
        ' Same expression as bound string 0, applied to the Tax Amount header, so both tax headers
        ' always show or hide together.
        __ctrl.SetDataBoundString(1, Global.System.Convert.ToString(Global.Microsoft.VisualBasic.Interaction.IIf(hidTaxenabled.Value = "N", "Display:none", "width: 10%; text-align: right;"), Global.System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    '''<summary>
    '''__BuildControl__control76 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub __BuildControl__control76(ByVal __ctrl As Global.System.Web.UI.Control)

        ' The header literal is built first and then placed as the only child of the container
        ' passed in.
        Dim __ctrl1 As Global.System.Web.UI.DataBoundLiteralControl
        __ctrl1 = Me.__BuildControl__control77

        ' The container receives its child through the parser interface, the same path used for
        ' every template in this class.
        Dim __parser As Global.System.Web.UI.IParserAccessor = __ctrl
        __parser.AddParsedSubObject(__ctrl1)
    End Sub

    '''<summary>
    '''__BuildControl__control79 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control79() As Global.System.Web.UI.DataBoundLiteralControl

        ' Again 3 static and 2 bound strings: the row number goes both into the row's data-slno
        ' attribute and into the first cell's text.
        Dim __ctrl As New Global.System.Web.UI.DataBoundLiteralControl(3, 2)

        __ctrl.TemplateControl = Me

        ' Static string 0 starts the row markup and ends inside the opening quote of data-slno,
        ' where bound string 0 is inserted.
        __ctrl.SetStaticString(0, "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            <body>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                <tr data-slno='")
        ' Static string 1 closes the attribute and opens the first cell, where bound string 1
        ' places the visible serial number.
        __ctrl.SetStaticString(1, "'>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                    <td style="""">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        ")
        ' Static string 2 closes the serial cell and opens the second cell, leaving the row open
        ' for the controls the item template adds next.
        __ctrl.SetStaticString(2, Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                    </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                    <td style="""">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        ")

        ' The row number is written at bind time, since ItemIndex is only known once the
        ' RepeaterItem exists.
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control79

        Return __ctrl
    End Function

    '''<summary>
    '''__DataBind__control79 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBind__control79(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim __ctrl As Global.System.Web.UI.DataBoundLiteralControl
        __ctrl = CType(sender, Global.System.Web.UI.DataBoundLiteralControl)
        Container = CType(__ctrl.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)

        ' ItemIndex is zero-based, so adding 1 gives a 1-based serial: the third row has ItemIndex
        ' 2 and gets data-slno='3'.
        __ctrl.SetDataBoundString(0, Global.System.Convert.ToString(Container.ItemIndex + 1, Global.System.Globalization.CultureInfo.CurrentCulture))
        ' The visible serial number uses the same calculation, so the attribute and the displayed
        ' number always agree.
        __ctrl.SetDataBoundString(1, Global.System.Convert.ToString(Container.ItemIndex + 1, Global.System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    '''<summary>
    '''__BuildControl__control80 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control80() As Global.System.Web.UI.WebControls.TextBox

        Dim __ctrl As Global.System.Web.UI.WebControls.TextBox

        __ctrl = New Global.System.Web.UI.WebControls.TextBox

        ' Skin application comes before the ID and attribute settings so any value set explicitly
        ' below overrides what the theme skin supplies.
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)

        __ctrl.ID = "txtCategory"

        ' The width is set through the Attributes collection, so it is written as an inline style
        ' attribute rather than through the TextBox Width property.
        __ctrl.Attributes("Style") = "width: 91%;"

        ' A disabled TextBox renders a disabled input, which the browser does not submit; the
        ' category text therefore does not come back on postback, and the hfCategory hidden field
        ' built next carries the matching code.
        __ctrl.Enabled = False

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control80

        Return __ctrl
    End Function

    '''<summary>
    '''__DataBinding__control80 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBinding__control80(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.WebControls.TextBox
        target = CType(sender, Global.System.Web.UI.WebControls.TextBox)

        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)

        ' DataItem is read through a late-bound default-property call with the column name; a data
        ' item lacking a "Category" column throws, while a DBNull value becomes an empty string
        ' through Convert.ToString.
        target.Text = Global.System.Convert.ToString(Container.DataItem("Category"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control81 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control81() As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        ' A hidden input inside each item, so every row posts its own copy of the category code.
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me

        __ctrl.Attributes("type") = "hidden"

        ' The ID repeats in every row, but the RepeaterItem naming container gives each copy a
        ' distinct name and client ID, so posted values can be read row by row.
        __ctrl.ID = "hfCategory"

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control81

        Return __ctrl
    End Function

    '''<summary>
    '''__DataBinding__control81 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBinding__control81(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        target = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)

        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)

        ' The code comes from the "CategoryCode" column of the same data item that feeds
        ' txtCategory, keeping text and code in step for each row.
        target.Value = Global.System.Convert.ToString(Container.DataItem("CategoryCode"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control82 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control82() As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me

        __ctrl.Attributes("type") = "hidden"

        ' Hidden per-row field for the RT_CODE column; it posts with the form like the other
        ' hidden fields in the row.
        __ctrl.ID = "hfrtCode"

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control82

        Return __ctrl
    End Function

    '''<summary>
    '''__DataBinding__control82 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBinding__control82(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        target = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)

        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)

        ' Missing columns throw during binding, so the data source for this repeater must supply
        ' "RT_CODE" for every row.
        target.Value = Global.System.Convert.ToString(Container.DataItem("RT_CODE"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control83 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control83() As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me

        __ctrl.Attributes("type") = "hidden"

        ' Hidden per-row field holding the RC_CODE value.
        __ctrl.ID = "hfRcCode"

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control83

        Return __ctrl
    End Function

    '''<summary>
    '''__DataBinding__control83 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBinding__control83(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        target = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)

        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)

        ' A DBNull in "RC_CODE" renders as an empty value rather than failing.
        target.Value = Global.System.Convert.ToString(Container.DataItem("RC_CODE"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control84 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control84() As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me

        __ctrl.Attributes("type") = "hidden"

        ' Hidden per-row field holding the RM_SLNO value, bound the same way as the other codes.
        __ctrl.ID = "hfdetlRmslno"

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control84

        Return __ctrl
    End Function

    '''<summary>
    '''__DataBinding__control84 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBinding__control84(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        target = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)

        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)

        ' Because the value is formatted with the current culture, a numeric RM_SLNO is written
        ' without grouping separators, for example 12 becomes "12".
        target.Value = Global.System.Convert.ToString(Container.DataItem("RM_SLNO"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control85 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control85() As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me

        __ctrl.Attributes("type") = "hidden"

        ' Hidden per-row field holding the RMC_OCCUPBY value.
        __ctrl.ID = "hfOccup"

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control85

        Return __ctrl
    End Function

    '''<summary>
    '''__DataBinding__control85 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBinding__control85(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        target = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)

        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)

        ' Bound from "RMC_OCCUPBY" of the current data item; like the other fields, the value is
        ' fixed at bind time and changes only if the client alters it before postback.
        target.Value = Global.System.Convert.ToString(Container.DataItem("RMC_OCCUPBY"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control86 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control86() As Global.System.Web.UI.HtmlControls.HtmlInputText

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputText

        ' An editable text input, unlike the disabled TextBoxes in the row, so a changed rate is
        ' submitted with the form.
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputText

        __ctrl.TemplateControl = Me

        __ctrl.Attributes("type") = "text"

        __ctrl.ID = "txtRate"

        ' MaxLength 14 limits typing in the browser only; a longer value can still arrive on the
        ' server.
        __ctrl.MaxLength = 14

        ' Each keystroke calls the client-side NumbersOnly function and returns its result;
        ' returning false from onkeypress cancels the character.
        __ctrl.Attributes("onkeypress") = "return NumbersOnly(event);"

        __ctrl.Attributes("style") = "width: 91%; text-align: right;"

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control86

        Return __ctrl
    End Function

    '''<summary>
    '''__DataBinding__control86 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBinding__control86(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputText
        target = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputText)

        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)

        ' The rate is formatted with the current culture, so a value of 1500.5 renders as "1500.5"
        ' under a culture using a dot and as "1500,5" under one using a comma as decimal
        ' separator.
        target.Value = Global.System.Convert.ToString(Container.DataItem("RentAmt"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control87 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control87() As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        ' Hidden per-row copy of the rate, posted alongside txtRate.
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me

        __ctrl.Attributes("type") = "hidden"

        __ctrl.ID = "hidRate"

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control87

        Return __ctrl
    End Function

    '''<summary>
    '''__DataBinding__control87 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBinding__control87(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        target = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)

        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)

        ' Both hidRate and txtRate read "RentAmt", so right after binding the hidden value equals
        ' the editable one; a difference after postback means the visible rate was edited.
        target.Value = Global.System.Convert.ToString(Container.DataItem("RentAmt"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control88 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control88() As Global.System.Web.UI.WebControls.TextBox

        Dim __ctrl As Global.System.Web.UI.WebControls.TextBox

        ' A server TextBox that is shown but disabled, so its contents are read-only for the user
        ' and are not submitted.
        __ctrl = New Global.System.Web.UI.WebControls.TextBox

        __ctrl.TemplateControl = Me
        ' Skin first, then explicit settings, so the right-aligned inline style and the disabled
        ' state win over the skin.
        __ctrl.ApplyStyleSheetSkin(Me)

        __ctrl.ID = "lblDays"

        __ctrl.Attributes("Style") = "width: 91%; text-align: right;"

        __ctrl.Enabled = False

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control88

        Return __ctrl
    End Function

    '''<summary>
    '''__DataBinding__control88 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBinding__control88(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.WebControls.TextBox
        target = CType(sender, Global.System.Web.UI.WebControls.TextBox)

        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)

        ' "Days" is shown here; because this box is disabled, the value only reaches the server
        ' through hidDays, which binds the same column.
        target.Text = Global.System.Convert.ToString(Container.DataItem("Days"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control89 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control89() As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        ' Hidden per-row field that posts the days value the disabled lblDays cannot.
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me

        __ctrl.Attributes("type") = "hidden"

        __ctrl.ID = "hidDays"

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control89

        Return __ctrl
    End Function

    '''<summary>
    '''__DataBinding__control89 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBinding__control89(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        target = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)

        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)

        ' Same source column as lblDays, so both start equal for each row.
        target.Value = Global.System.Convert.ToString(Container.DataItem("Days"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control90 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control90() As Global.System.Web.UI.WebControls.TextBox

        Dim __ctrl As Global.System.Web.UI.WebControls.TextBox

        ' Another disabled TextBox; the gross value is display-only and is not posted.
        __ctrl = New Global.System.Web.UI.WebControls.TextBox

        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)

        __ctrl.ID = "lblGross"

        __ctrl.Attributes("Style") = "width: 91%; text-align: right;"

        ' Disabling the box keeps the user from editing it and also removes it from the submitted
        ' form data.
        __ctrl.Enabled = False

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control90

        Return __ctrl
    End Function

    '''<summary>
    '''__DataBinding__control90 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBinding__control90(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.WebControls.TextBox
        target = CType(sender, Global.System.Web.UI.WebControls.TextBox)

        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)

        ' Bound from "Grossamnt"; a DBNull shows as an empty box.
        target.Text = Global.System.Convert.ToString(Container.DataItem("Grossamnt"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control91 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control91() As Global.System.Web.UI.WebControls.TextBox

        Dim __ctrl As Global.System.Web.UI.WebControls.TextBox

        ' Unlike the other TextBoxes in the row, this one is left enabled, so the discount
        ' percentage can be edited and is posted back.
        __ctrl = New Global.System.Web.UI.WebControls.TextBox

        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)

        __ctrl.ID = "txtDiscountPerc"

        ' Inline right alignment and 91% width keep it in line with the other numeric cells of the
        ' row.
        __ctrl.Attributes("Style") = "width: 91%; text-align: right;"

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control91

        Return __ctrl
    End Function

    '''<summary>
    '''__DataBinding__control91 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBinding__control91(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.WebControls.TextBox
        target = CType(sender, Global.System.Web.UI.WebControls.TextBox)

        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)

        ' The percentage is formatted with the current culture, the same as the rate and amounts
        ' in this row.
        target.Text = Global.System.Convert.ToString(Container.DataItem("DiscountPerc"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control92 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control92() As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        ' Hidden per-row field for the discount percentage, posted with the form next to the
        ' editable txtDiscountPerc.
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me

        __ctrl.Attributes("type") = "hidden"

        __ctrl.ID = "hfDiscountPerc"

        ' Its value is filled through the DataBinding handler attached here, which runs when the
        ' row is data-bound.
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control92

        Return __ctrl
    End Function

End Class
End Namespace
