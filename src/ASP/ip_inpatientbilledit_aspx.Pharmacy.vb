Namespace ASP
Partial Public Class ip_inpatientbilledit_aspx
    Inherits Global.IP_InpatientBillEdit

    '''<summary>
    '''__BuildControl__control173 builder method.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control173(ByVal __ctrl As System.Web.UI.Control)
        ' Fills the repeater's footer row. The repeater below assigns this method as its
        ' FooterTemplate, and the framework calls it once with the footer item as the container.
        ' Each AddParsedSubObject call appends a child, and children render in the order they are
        ' added. The sequence of literals and labels here is therefore the left-to-right order of
        ' the footer cells, and it has to stay in step with the header's column order for the
        ' totals to line up under their columns.
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl,System.Web.UI.IParserAccessor)
        ' The opening footer markup is not inline text. It is a slice of the page's compiled
        ' string resource, given by offset and length, and the last argument marks the slice as
        ' ASCII-only. The numbers are tied to the stored resource, so changing either one by hand
        ' would emit the wrong markup.
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(151074, 444, True))
        Dim __ctrl2 As System.Web.UI.WebControls.Label
        ' Each footer label comes from its own builder, which creates the Label and sets its ID.
        ' The literal added next closes the current cell and opens the next right-aligned one, so
        ' each label sits alone in its own table cell.
        __ctrl2 = Me.__BuildControl__control174
        __parser.AddParsedSubObject(__ctrl2)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13)+Global.Microsoft.VisualBasic.ChrW(10)+"                                </td>"+Global.Microsoft.VisualBasic.ChrW(13)+Global.Microsoft.VisualBasic.ChrW(10)+"                                <td style=""text-align: right;"">"+Global.Microsoft.VisualBasic.ChrW(13)+Global.Microsoft.VisualBasic.ChrW(10)+"                                    "))
        Dim __ctrl3 As System.Web.UI.WebControls.Label
        ' This follows the same pattern as the label above: build the label, add it, then add a
        ' literal that closes its cell and opens the next. This literal and the next differ only
        ' in the trailing semicolon inside the style, which CSS ignores.
        __ctrl3 = Me.__BuildControl__control175
        __parser.AddParsedSubObject(__ctrl3)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13)+Global.Microsoft.VisualBasic.ChrW(10)+"                                </td>"+Global.Microsoft.VisualBasic.ChrW(13)+Global.Microsoft.VisualBasic.ChrW(10)+"                                <td style=""text-align: right"">"+Global.Microsoft.VisualBasic.ChrW(13)+Global.Microsoft.VisualBasic.ChrW(10)+"                                    "))
        Dim __ctrl4 As System.Web.UI.WebControls.Label
        ' This is the third totals label. The literal after it splits its text across two source
        ' lines with &, which concatenates at compile time, so the output is one continuous
        ' string.
        __ctrl4 = Me.__BuildControl__control176
        __parser.AddParsedSubObject(__ctrl4)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13)+Global.Microsoft.VisualBasic.ChrW(10)+"                                </td>"+Global.Microsoft.VisualBasic.ChrW(13)+Global.Microsoft.VisualBasic.ChrW(10)+"                                <td style=""" & _
                "text-align: right;"">"+Global.Microsoft.VisualBasic.ChrW(13)+Global.Microsoft.VisualBasic.ChrW(10)+"                                    "))
        Dim __ctrl5 As System.Web.UI.WebControls.Label
        __ctrl5 = Me.__BuildControl__control177
        __parser.AddParsedSubObject(__ctrl5)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13)+Global.Microsoft.VisualBasic.ChrW(10)+"                                </td>"+Global.Microsoft.VisualBasic.ChrW(13)+Global.Microsoft.VisualBasic.ChrW(10)+"                                <td style=""" & _
                "text-align: right;"">"+Global.Microsoft.VisualBasic.ChrW(13)+Global.Microsoft.VisualBasic.ChrW(10)+"                                    "))
        ' From this label on, the separators between labels are data-bound literals instead of
        ' fixed text. Their markup is produced when the footer is data-bound, not when it is
        ' built. Whatever separates these footer cells depends entirely on what those literals
        ' compute.
        Dim __ctrl6 As System.Web.UI.WebControls.Label
        __ctrl6 = Me.__BuildControl__control178
        __parser.AddParsedSubObject(__ctrl6)
        ' A DataBoundLiteralControl holds fixed pieces with computed pieces between them, and the
        ' computed pieces are filled during DataBinding. Before the repeater is bound, only its
        ' fixed pieces exist.
        Dim __ctrl7 As System.Web.UI.DataBoundLiteralControl
        __ctrl7 = Me.__BuildControl__control179
        __parser.AddParsedSubObject(__ctrl7)
        Dim __ctrl8 As System.Web.UI.WebControls.Label
        __ctrl8 = Me.__BuildControl__control180
        __parser.AddParsedSubObject(__ctrl8)
        Dim __ctrl9 As System.Web.UI.DataBoundLiteralControl
        __ctrl9 = Me.__BuildControl__control181
        __parser.AddParsedSubObject(__ctrl9)
        Dim __ctrl10 As System.Web.UI.WebControls.Label
        __ctrl10 = Me.__BuildControl__control182
        __parser.AddParsedSubObject(__ctrl10)
        ' After the second computed separator, the footer goes back to fixed closing/opening
        ' literals for the remaining labels.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13)+Global.Microsoft.VisualBasic.ChrW(10)+"                                </td>"+Global.Microsoft.VisualBasic.ChrW(13)+Global.Microsoft.VisualBasic.ChrW(10)+"                                <td style=""" & _
                "text-align: right;"">"+Global.Microsoft.VisualBasic.ChrW(13)+Global.Microsoft.VisualBasic.ChrW(10)+"                                    "))
        Dim __ctrl11 As System.Web.UI.WebControls.Label
        __ctrl11 = Me.__BuildControl__control183
        __parser.AddParsedSubObject(__ctrl11)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13)+Global.Microsoft.VisualBasic.ChrW(10)+"                                </td>"+Global.Microsoft.VisualBasic.ChrW(13)+Global.Microsoft.VisualBasic.ChrW(10)+"                                <td style=""" & _
                "text-align: right;"">"+Global.Microsoft.VisualBasic.ChrW(13)+Global.Microsoft.VisualBasic.ChrW(10)+"                                    "))
        Dim __ctrl12 As System.Web.UI.WebControls.Label
        __ctrl12 = Me.__BuildControl__control184
        __parser.AddParsedSubObject(__ctrl12)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13)+Global.Microsoft.VisualBasic.ChrW(10)+"                                </td>"+Global.Microsoft.VisualBasic.ChrW(13)+Global.Microsoft.VisualBasic.ChrW(10)+"                                <td style=""" & _
                "text-align: right;"">"+Global.Microsoft.VisualBasic.ChrW(13)+Global.Microsoft.VisualBasic.ChrW(10)+"                                    "))
        Dim __ctrl13 As System.Web.UI.WebControls.Label
        __ctrl13 = Me.__BuildControl__control185
        __parser.AddParsedSubObject(__ctrl13)
        ' The closing footer markup is another slice of the same resource. Its offset 151518
        ' equals the opening slice's 151074 + 444, so the two slices are adjacent in the stored
        ' text. The UpdatePanel content further down starts at 151518 + 344 = 151862, directly
        ' after this one.
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(151518, 344, True))
    End Sub

    '''<summary>
    '''__BuildControlrptpharm builder method.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlrptpharm() As System.Web.UI.WebControls.Repeater
        ' Creates the repeater and stores it in the page field rptpharm, where page code can set
        ' its data source and bind it. The three templates are only delegates here. The repeater
        ' invokes them when it builds its header, each data row and its footer during DataBind.
        Dim __ctrl As New System.Web.UI.WebControls.Repeater
        Me.rptpharm = __ctrl
        ' CompiledTemplateBuilder wraps a builder method so that InstantiateIn calls it with a
        ' fresh container. The item template therefore runs once per data row and produces a
        ' separate set of controls for each row.
        __ctrl.HeaderTemplate = New System.Web.UI.CompiledTemplateBuilder(AddressOf Me.__BuildControl__control157)
        __ctrl.ItemTemplate = New System.Web.UI.CompiledTemplateBuilder(AddressOf Me.__BuildControl__control159)
        ' The footer delegate points to the totals-row builder at the top of this file.
        __ctrl.FooterTemplate = New System.Web.UI.CompiledTemplateBuilder(AddressOf Me.__BuildControl__control173)
        ' The repeater and each of its items are naming containers. Fixed IDs such as lbBmNo
        ' inside the templates can repeat on every row without colliding, and each copy is found
        ' through its own RepeaterItem.
        __ctrl.ID = "rptpharm"
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControldivrptpharm builder method.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControldivrptpharm() As System.Web.UI.HtmlControls.HtmlGenericControl
        ' Builds the div that wraps the repeater. As an HtmlGenericControl it is reachable from
        ' the server through the divrptpharm field and still renders as an ordinary div element.
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlGenericControl("div")
        Me.divrptpharm = __ctrl
        ' TemplateControl is set to the page because this div is created inside a template's
        ' control tree rather than directly in the page's.
        __ctrl.TemplateControl = Me
        __ctrl.ID = "divrptpharm"
        ' The inline style gives the div a height of half its container and overflow: auto. A long
        ' list then scrolls inside the div instead of stretching the page.
        CType(__ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("style", "overflow: auto; height: 50%; padding-bottom: 10px; padding: 0px; margin-top: 8px")
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl,System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13)+Global.Microsoft.VisualBasic.ChrW(10)+"                    "))
        Dim __ctrl22 As System.Web.UI.WebControls.Repeater
        ' The repeater is created here, inside the div's builder. Building the div is therefore
        ' what creates rptpharm and assigns the field, and the repeater sits between two
        ' whitespace literals inside the div.
        __ctrl22 = Me.__BuildControlrptpharm
        __parser.AddParsedSubObject(__ctrl22)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(" "+Global.Microsoft.VisualBasic.ChrW(13)+Global.Microsoft.VisualBasic.ChrW(10)+"                   "+Global.Microsoft.VisualBasic.ChrW(13)+Global.Microsoft.VisualBasic.ChrW(10)+"                "))
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control156 builder method.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control156(ByVal __ctrl As System.Web.UI.Control)
        ' The body of UpdatePanel3's content template. It adds a whitespace literal, then the div
        ' (which brings the repeater along), then trailing static markup from the resource block,
        ' in that order.
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl,System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13)+Global.Microsoft.VisualBasic.ChrW(10)+"                "))
        Dim __ctrl2 As System.Web.UI.HtmlControls.HtmlGenericControl
        __ctrl2 = Me.__BuildControldivrptpharm
        __parser.AddParsedSubObject(__ctrl2)
        ' This is the third consecutive resource slice: 151862 is where the footer's closing slice
        ' ended. Its 256 characters follow the div inside the panel.
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(151862, 256, True))
    End Sub

    '''<summary>
    '''__BuildControlUpdatePanel3 builder method.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlUpdatePanel3() As System.Web.UI.UpdatePanel
        ' Creates the UpdatePanel whose content is the bill list area, so an asynchronous postback
        ' can re-render the list without reloading the page. The panel instantiates
        ' ContentTemplate itself. That is why the div and repeater are created through a template
        ' delegate instead of being added to the panel directly.
        Dim __ctrl As New System.Web.UI.UpdatePanel
        ' The panel is kept in the UpdatePanel3 field. Page code can reach it there, for example
        ' to call Update when the panel is set to conditional updating.
        Me.UpdatePanel3 = __ctrl
        __ctrl.ContentTemplate = New System.Web.UI.CompiledTemplateBuilder(AddressOf Me.__BuildControl__control156)
        __ctrl.ID = "UpdatePanel3"
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control188 builder method.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control188() As System.Web.UI.DataBoundLiteralControl
        ' Builds the header markup as one literal with three fixed pieces and two computed holes,
        ' in the order static 0, bound 0, static 1, bound 1, static 2. The holes are the style
        ' attributes of the Tax-Cash and Tax-Credit header cells. That is why static 0 and static
        ' 1 both end just after an opening single quote and the next piece begins with the closing
        ' one.
        Dim __ctrl As New System.Web.UI.DataBoundLiteralControl(3, 2)
        __ctrl.TemplateControl = Me
        ' The first fixed piece opens the table and its thead, then writes the header cells up to
        ' the Tax-Cash cell, including the Sl#, Bill#, Bill Date and amount columns. The table is
        ' left open here, so its closing tags must come from markup rendered after the rows.
        __ctrl.SetStaticString(0, Global.Microsoft.VisualBasic.ChrW(13)+Global.Microsoft.VisualBasic.ChrW(10)+"                            <table id=""tblLabTop"" width=""100%"" class=""CommonTable"" cellspacing=""0"" cellpadding=""0"">"+Global.Microsoft.VisualBasic.ChrW(13)+Global.Microsoft.VisualBasic.ChrW(10)+"                                <thead>"+Global.Microsoft.VisualBasic.ChrW(13)+Global.Microsoft.VisualBasic.ChrW(10)+"                                    <tr>"+Global.Microsoft.VisualBasic.ChrW(13)+Global.Microsoft.VisualBasic.ChrW(10)+"                                        <th style=""width: 5%; text-" & _
                "align: left;"">"+Global.Microsoft.VisualBasic.ChrW(13)+Global.Microsoft.VisualBasic.ChrW(10)+"                                            Sl#"+Global.Microsoft.VisualBasic.ChrW(13)+Global.Microsoft.VisualBasic.ChrW(10)+"                                        </th>"+Global.Microsoft.VisualBasic.ChrW(13)+Global.Microsoft.VisualBasic.ChrW(10)+"                                        <th style=""width: 5%; text-" & _
                "align: left;"">"+Global.Microsoft.VisualBasic.ChrW(13)+Global.Microsoft.VisualBasic.ChrW(10)+"                                            Bill#"+Global.Microsoft.VisualBasic.ChrW(13)+Global.Microsoft.VisualBasic.ChrW(10)+"                                        </th>"+Global.Microsoft.VisualBasic.ChrW(13)+Global.Microsoft.VisualBasic.ChrW(10)+"                                        <th style=""width: 15%; text-" & _
                "align: left"">"+Global.Microsoft.VisualBasic.ChrW(13)+Global.Microsoft.VisualBasic.ChrW(10)+"                                            Bill Date"+Global.Microsoft.VisualBasic.ChrW(13)+Global.Microsoft.VisualBasic.ChrW(10)+"                                        </th>"+Global.Microsoft.VisualBasic.ChrW(13)+Global.Microsoft.VisualBasic.ChrW(10)+"                                        <th style=""width: 10%; text-" & _
                "align: right;"">"+Global.Microsoft.VisualBasic.ChrW(13)+Global.Microsoft.VisualBasic.ChrW(10)+"                                            Gross Amt"+Global.Microsoft.VisualBasic.ChrW(13)+Global.Microsoft.VisualBasic.ChrW(10)+"                                        </th>"+Global.Microsoft.VisualBasic.ChrW(13)+Global.Microsoft.VisualBasic.ChrW(10)+"                                        <th style=""width: 10%; text-" & _
                "align: right;"">"+Global.Microsoft.VisualBasic.ChrW(13)+Global.Microsoft.VisualBasic.ChrW(10)+"                                            Discount"+Global.Microsoft.VisualBasic.ChrW(13)+Global.Microsoft.VisualBasic.ChrW(10)+"                                        </th>"+Global.Microsoft.VisualBasic.ChrW(13)+Global.Microsoft.VisualBasic.ChrW(10)+"                                        <th style=""width: 10%; text-" & _
                "align: right;"">"+Global.Microsoft.VisualBasic.ChrW(13)+Global.Microsoft.VisualBasic.ChrW(10)+"                                            Net Amt"+Global.Microsoft.VisualBasic.ChrW(13)+Global.Microsoft.VisualBasic.ChrW(10)+"                                        </th>"+Global.Microsoft.VisualBasic.ChrW(13)+Global.Microsoft.VisualBasic.ChrW(10)+"                                        <th style=""width: 10%; text-" & _
                "align: right;"">"+Global.Microsoft.VisualBasic.ChrW(13)+Global.Microsoft.VisualBasic.ChrW(10)+"                                            Co-Payment"+Global.Microsoft.VisualBasic.ChrW(13)+Global.Microsoft.VisualBasic.ChrW(10)+"                                        </th>"+Global.Microsoft.VisualBasic.ChrW(13)+Global.Microsoft.VisualBasic.ChrW(10)+"                                        <th style='")
        __ctrl.SetStaticString(1, "'>"+Global.Microsoft.VisualBasic.ChrW(13)+Global.Microsoft.VisualBasic.ChrW(10)+"                                            Tax-Cash"+Global.Microsoft.VisualBasic.ChrW(13)+Global.Microsoft.VisualBasic.ChrW(10)+"                                        </th>"+Global.Microsoft.VisualBasic.ChrW(13)+Global.Microsoft.VisualBasic.ChrW(10)+"                                        <th style='")
        ' The last fixed piece writes the remaining headers and closes thead. It ends with two
        ' header cells that have no caption: the first is 10% wide, and the second has no style at
        ' all.
        __ctrl.SetStaticString(2, "'>"+Global.Microsoft.VisualBasic.ChrW(13)+Global.Microsoft.VisualBasic.ChrW(10)+"                                            Tax-Credit"+Global.Microsoft.VisualBasic.ChrW(13)+Global.Microsoft.VisualBasic.ChrW(10)+"                                        </th>"+Global.Microsoft.VisualBasic.ChrW(13)+Global.Microsoft.VisualBasic.ChrW(10)+"                                        <th style=""width: 10%; text-" & _
                "align: right;"">"+Global.Microsoft.VisualBasic.ChrW(13)+Global.Microsoft.VisualBasic.ChrW(10)+"                                            Patient Pay"+Global.Microsoft.VisualBasic.ChrW(13)+Global.Microsoft.VisualBasic.ChrW(10)+"                                        </th>"+Global.Microsoft.VisualBasic.ChrW(13)+Global.Microsoft.VisualBasic.ChrW(10)+"                                        <th style=""width: 10%; text-" & _
                "align: right;"">"+Global.Microsoft.VisualBasic.ChrW(13)+Global.Microsoft.VisualBasic.ChrW(10)+"                                            Credit Amt"+Global.Microsoft.VisualBasic.ChrW(13)+Global.Microsoft.VisualBasic.ChrW(10)+"                                        </th>"+Global.Microsoft.VisualBasic.ChrW(13)+Global.Microsoft.VisualBasic.ChrW(10)+"                                        <th style=""width: 10%; text-" & _
                "align: right;"">"+Global.Microsoft.VisualBasic.ChrW(13)+Global.Microsoft.VisualBasic.ChrW(10)+"                                            Refund"+Global.Microsoft.VisualBasic.ChrW(13)+Global.Microsoft.VisualBasic.ChrW(10)+"                                        </th>"+Global.Microsoft.VisualBasic.ChrW(13)+Global.Microsoft.VisualBasic.ChrW(10)+"                                        <th style=""width: 15%; text-" & _
                "align: left; padding-left: 5px;"">"+Global.Microsoft.VisualBasic.ChrW(13)+Global.Microsoft.VisualBasic.ChrW(10)+"                                            Billing Outlet"+Global.Microsoft.VisualBasic.ChrW(13)+Global.Microsoft.VisualBasic.ChrW(10)+"                                        </th>"+Global.Microsoft.VisualBasic.ChrW(13)+Global.Microsoft.VisualBasic.ChrW(10)+"                                        <th style=""width: 10%; text-" & _
                "align: left;"">"+Global.Microsoft.VisualBasic.ChrW(13)+Global.Microsoft.VisualBasic.ChrW(10)+"                                        </th>"+Global.Microsoft.VisualBasic.ChrW(13)+Global.Microsoft.VisualBasic.ChrW(10)+"                                        <th></th>"+Global.Microsoft.VisualBasic.ChrW(13)+Global.Microsoft.VisualBasic.ChrW(10)+"                                    </tr>"+Global.Microsoft.VisualBasic.ChrW(13)+Global.Microsoft.VisualBasic.ChrW(10)+"                                </thead>"+Global.Microsoft.VisualBasic.ChrW(13)+Global.Microsoft.VisualBasic.ChrW(10)+"                        ")
        ' The holes are filled on DataBinding. The repeater raises this event for the header when
        ' rptpharm is bound, so until then the tax header cells render with empty style
        ' attributes.
        AddHandler __ctrl.DataBinding, New System.EventHandler(AddressOf Me.__DataBind__control188)
        Return __ctrl
    End Function

    '''<summary>
    '''__DataBind__control188 method.
    '''</summary>
    Public Sub __DataBind__control188(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Sets both tax header styles from the page's hidTaxenabled hidden field. When its value
        ' equals "N", each of the two cells gets Display:none and both tax columns disappear from
        ' the header. Any other value gives a 10% wide, right-aligned cell. For example, with "Y"
        ' the output is <th style='width: 10%; text-align: right;'> followed by Tax-Cash.
        Dim __ctrl As System.Web.UI.DataBoundLiteralControl
        __ctrl = CType(sender,System.Web.UI.DataBoundLiteralControl)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        ' The cast works because the header is instantiated inside a RepeaterItem of header type.
        ' The computed styles do not use the container.
        Container = CType(__ctrl.BindingContainer,System.Web.UI.WebControls.RepeaterItem)
        ' IIf evaluates both branches and returns Object, and Convert.ToString turns the chosen
        ' literal back into text. The field is read at bind time, so changing hidTaxenabled after
        ' DataBind has no visible effect until the repeater is bound again.
        __ctrl.SetDataBoundString(0, Global.System.Convert.ToString(IIf((hidTaxenabled.Value = "N"),"Display:none","width: 10%; text-align: right;"), Global.System.Globalization.CultureInfo.CurrentCulture))
        __ctrl.SetDataBoundString(1, Global.System.Convert.ToString(IIf((hidTaxenabled.Value = "N"),"Display:none","width: 10%; text-align: right;"), Global.System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    '''<summary>
    '''__BuildControl__control187 builder method.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control187(ByVal __ctrl As System.Web.UI.Control)
        ' This template body consists only of the header literal, so the whole header row,
        ' including the table and thead opening tags, is a single control.
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl,System.Web.UI.IParserAccessor)
        Dim __ctrl2 As System.Web.UI.DataBoundLiteralControl
        __ctrl2 = Me.__BuildControl__control188
        __parser.AddParsedSubObject(__ctrl2)
    End Sub

    '''<summary>
    '''__BuildControl__control190 builder method.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control190() As System.Web.UI.DataBoundLiteralControl
        ' Builds the start of each bill row with two computed holes. Bound 0 completes the id of a
        ' focus input, and bound 1 is the visible Sl# text. The pieces interleave as static 0,
        ' bound 0, static 1, bound 1, static 2.
        Dim __ctrl As New System.Web.UI.DataBoundLiteralControl(3, 2)
        __ctrl.TemplateControl = Me
        ' The input is 1px wide, borderless and pushes its text out of view with a large negative
        ' text-indent. It exists in the row and can take focus, but shows nothing. Its id is left
        ' open at txtForFocusLab_ so that a per-row number can complete it.
        __ctrl.SetStaticString(0, Global.Microsoft.VisualBasic.ChrW(13)+Global.Microsoft.VisualBasic.ChrW(10)+"                            <body>"+Global.Microsoft.VisualBasic.ChrW(13)+Global.Microsoft.VisualBasic.ChrW(10)+"                                <tr class='ClsLabPageRow'>"+Global.Microsoft.VisualBasic.ChrW(13)+Global.Microsoft.VisualBasic.ChrW(10)+"                                    <td style=""" & _
                "text-align: left;"">"+Global.Microsoft.VisualBasic.ChrW(13)+Global.Microsoft.VisualBasic.ChrW(10)+"                                    <input type=""text"" class=""OrangeviewLab"" style=""cursor: pointer; width: 1px; border: 0px none; text-indent: -9999em;"" id='txtForFocusLab_")
        __ctrl.SetStaticString(1, "' />"+Global.Microsoft.VisualBasic.ChrW(13)+Global.Microsoft.VisualBasic.ChrW(10)+"                                        ")
        __ctrl.SetStaticString(2, Global.Microsoft.VisualBasic.ChrW(13)+Global.Microsoft.VisualBasic.ChrW(10)+"                                    </td>"+Global.Microsoft.VisualBasic.ChrW(13)+Global.Microsoft.VisualBasic.ChrW(10)+"                                    <td style=""" & _
                "text-align: left;"">"+Global.Microsoft.VisualBasic.ChrW(13)+Global.Microsoft.VisualBasic.ChrW(10)+"                                        ")
        ' The row number is only written when the item is data-bound. Rows created without binding
        ' would render an id ending in txtForFocusLab_ and an empty serial cell.
        AddHandler __ctrl.DataBinding, New System.EventHandler(AddressOf Me.__DataBind__control190)
        Return __ctrl
    End Function

    '''<summary>
    '''__DataBind__control190 method.
    '''</summary>
    Public Sub __DataBind__control190(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Both holes get the same 1-based row number. Container.ItemIndex is zero-based, so the
        ' first row gets id txtForFocusLab_1 and shows 1, and the fourth row gets txtForFocusLab_4
        ' and shows 4. The id is written as raw markup, so the repeater's naming container does
        ' not prefix it.
        Dim __ctrl As System.Web.UI.DataBoundLiteralControl
        __ctrl = CType(sender,System.Web.UI.DataBoundLiteralControl)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Container = CType(__ctrl.BindingContainer,System.Web.UI.WebControls.RepeaterItem)
        ' The same expression fills both holes and is evaluated separately for each, so the id and
        ' the visible number always agree for a row.
        __ctrl.SetDataBoundString(0, Global.System.Convert.ToString((Container.ItemIndex + 1), Global.System.Globalization.CultureInfo.CurrentCulture))
        __ctrl.SetDataBoundString(1, Global.System.Convert.ToString((Container.ItemIndex + 1), Global.System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    '''<summary>
    '''__BuildControl__control191 builder method.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control191() As System.Web.UI.WebControls.Label
        ' The bill number label. The same BM_NO value is also placed in the hdLabBillNo hidden
        ' input further down.
        Dim __ctrl As New System.Web.UI.WebControls.Label
        __ctrl.TemplateControl = Me
        ' ApplyStyleSheetSkin applies any matching skin from the page's stylesheet theme. It runs
        ' before the properties below are set, so values assigned afterward take precedence over
        ' the skin.
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "lbBmNo"
        ' The handler fills the text when the row is bound. A label created but never bound
        ' renders empty.
        AddHandler __ctrl.DataBinding, New System.EventHandler(AddressOf Me.__DataBinding__control191)
        Return __ctrl
    End Function

    '''<summary>
    '''__DataBinding__control191 method.
    '''</summary>
    Public Sub __DataBinding__control191(ByVal sender As Object, ByVal e As System.EventArgs)
        ' DataItem is the row object the data source supplied for this item. Indexing it by column
        ' name is late-bound, so a missing BM_NO column fails only when the row is bound, not at
        ' compile time.
        Dim __ctrl As System.Web.UI.WebControls.Label
        __ctrl = CType(sender,System.Web.UI.WebControls.Label)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Container = CType(__ctrl.BindingContainer,System.Web.UI.WebControls.RepeaterItem)
        ' Convert.ToString returns an empty string for DBNull or Nothing. A null bill number
        ' therefore renders an empty label instead of raising an error.
        __ctrl.Text = Global.System.Convert.ToString(Container.DataItem("BM_NO"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control192 builder method.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control192() As System.Web.UI.HtmlControls.HtmlInputHidden
        ' A hidden form field for the row's BMC_SLNO. A Label renders as a span, whose text is not
        ' posted with the form. This input's value is posted back on each submit and can also be
        ' read by client script.
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl.TemplateControl = Me
        ' The type attribute is written explicitly through the attribute accessor, alongside
        ' HtmlInputHidden's own input type.
        CType(__ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hdLabBmcSlno"
        AddHandler __ctrl.DataBinding, New System.EventHandler(AddressOf Me.__DataBinding__control192)
        Return __ctrl
    End Function

    '''<summary>
    '''__DataBinding__control192 method.
    '''</summary>
    Public Sub __DataBinding__control192(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl = CType(sender,System.Web.UI.HtmlControls.HtmlInputHidden)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Container = CType(__ctrl.BindingContainer,System.Web.UI.WebControls.RepeaterItem)
        ' With a DBNull or missing value, the hidden field holds an empty string. Code reading it
        ' after postback has to allow for that.
        __ctrl.Value = Global.System.Convert.ToString(Container.DataItem("BMC_SLNO"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control193 builder method.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control193() As System.Web.UI.HtmlControls.HtmlInputHidden
        ' A second hidden field that holds BM_NO, the same value lbBmNo displays. This lets the
        ' bill number travel with the posted form for every row.
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl.TemplateControl = Me
        CType(__ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hdLabBillNo"
        AddHandler __ctrl.DataBinding, New System.EventHandler(AddressOf Me.__DataBinding__control193)
        Return __ctrl
    End Function

    '''<summary>
    '''__DataBinding__control193 method.
    '''</summary>
    Public Sub __DataBinding__control193(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl = CType(sender,System.Web.UI.HtmlControls.HtmlInputHidden)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Container = CType(__ctrl.BindingContainer,System.Web.UI.WebControls.RepeaterItem)
        ' This is the same conversion as the lbBmNo label. The visible text and the posted value
        ' come from one column, so they match for each row.
        __ctrl.Value = Global.System.Convert.ToString(Container.DataItem("BM_NO"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control194 builder method.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control194() As System.Web.UI.WebControls.Label
        ' The bill date label. Its text is formatted in the DataBinding handler below, not stored
        ' as a raw value.
        Dim __ctrl As New System.Web.UI.WebControls.Label
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "lbBmdDate"
        AddHandler __ctrl.DataBinding, New System.EventHandler(AddressOf Me.__DataBinding__control194)
        Return __ctrl
    End Function

    '''<summary>
    '''__DataBinding__control194 method.
    '''</summary>
    Public Sub __DataBinding__control194(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim __ctrl As System.Web.UI.WebControls.Label
        __ctrl = CType(sender,System.Web.UI.WebControls.Label)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Container = CType(__ctrl.BindingContainer,System.Web.UI.WebControls.RepeaterItem)
        ' String.Format with no provider uses the current culture. The / and : in the pattern
        ' become that culture's separators. hh is the 12-hour clock and tt is the AM/PM
        ' designator, so a time of 14:05:09 shows as 02:05:09 PM under en-US. If BMD_DATE is
        ' DBNull, the placeholder formats as an empty string.
        __ctrl.Text = Global.System.Convert.ToString(String.Format("{0:dd/MM/yyyy hh:mm:ss tt}", Container.DataItem("BMD_DATE")), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control195 builder method.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control195() As System.Web.UI.WebControls.Label
        ' The gross amount label. Like the other amount labels, it writes class Amnt as a raw
        ' attribute and also sets CssClass to lblDecimal, and both of these go into the rendered
        ' class attribute.
        Dim __ctrl As New System.Web.UI.WebControls.Label
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "lbGroAmnt"
        CType(__ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("class", "Amnt")
        __ctrl.CssClass = "lblDecimal"
        AddHandler __ctrl.DataBinding, New System.EventHandler(AddressOf Me.__DataBinding__control195)
        Return __ctrl
    End Function

    '''<summary>
    '''__DataBinding__control195 method.
    '''</summary>
    Public Sub __DataBinding__control195(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim __ctrl As System.Web.UI.WebControls.Label
        __ctrl = CType(sender,System.Web.UI.WebControls.Label)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Container = CType(__ctrl.BindingContainer,System.Web.UI.WebControls.RepeaterItem)
        ' The amount is rendered as-is in the current culture's number format, without a fixed
        ' number of decimals. A decimal holding 1250.50 keeps its stored scale and shows 1250.50
        ' under en-US, or 1250,50 in a culture that uses a comma as the decimal separator.
        __ctrl.Text = Global.System.Convert.ToString(Container.DataItem("BMN_GROAMT"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control196 builder method.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control196() As System.Web.UI.WebControls.Label
        ' The discount label. It has the same layout and classes as the gross amount label, and
        ' its value comes from BMN_DISAMT.
        Dim __ctrl As New System.Web.UI.WebControls.Label
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "lbDisAmnt"
        CType(__ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("class", "Amnt")
        __ctrl.CssClass = "lblDecimal"
        AddHandler __ctrl.DataBinding, New System.EventHandler(AddressOf Me.__DataBinding__control196)
        Return __ctrl
    End Function

    '''<summary>
    '''__DataBinding__control196 method.
    '''</summary>
    Public Sub __DataBinding__control196(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim __ctrl As System.Web.UI.WebControls.Label
        __ctrl = CType(sender,System.Web.UI.WebControls.Label)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Container = CType(__ctrl.BindingContainer,System.Web.UI.WebControls.RepeaterItem)
        ' An empty or DBNull discount renders as an empty cell, not 0, because Convert.ToString
        ' returns an empty string for DBNull.
        __ctrl.Text = Global.System.Convert.ToString(Container.DataItem("BMN_DISAMT"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control197 builder method.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control197() As System.Web.UI.WebControls.Label
        ' The net amount label, filled from BMN_NETAMT with the same culture-based formatting as
        ' the other amounts.
        Dim __ctrl As New System.Web.UI.WebControls.Label
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "lbNetAmnt"
        CType(__ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("class", "Amnt")
        __ctrl.CssClass = "lblDecimal"
        AddHandler __ctrl.DataBinding, New System.EventHandler(AddressOf Me.__DataBinding__control197)
        Return __ctrl
    End Function

    '''<summary>
    '''__DataBinding__control197 method.
    '''</summary>
    Public Sub __DataBinding__control197(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim __ctrl As System.Web.UI.WebControls.Label
        __ctrl = CType(sender,System.Web.UI.WebControls.Label)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Container = CType(__ctrl.BindingContainer,System.Web.UI.WebControls.RepeaterItem)
        __ctrl.Text = Global.System.Convert.ToString(Container.DataItem("BMN_NETAMT"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control198 builder method.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control198() As System.Web.UI.WebControls.Label
        ' The co-payment label. Unlike the BMN_ amounts above, it reads an RPN_ column, so the row
        ' source has to supply both sets of columns.
        Dim __ctrl As New System.Web.UI.WebControls.Label
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "lbTotCopayment"
        CType(__ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("class", "Amnt")
        __ctrl.CssClass = "lblDecimal"
        AddHandler __ctrl.DataBinding, New System.EventHandler(AddressOf Me.__DataBinding__control198)
        Return __ctrl
    End Function

    '''<summary>
    '''__DataBinding__control198 method.
    '''</summary>
    Public Sub __DataBinding__control198(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim __ctrl As System.Web.UI.WebControls.Label
        __ctrl = CType(sender,System.Web.UI.WebControls.Label)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Container = CType(__ctrl.BindingContainer,System.Web.UI.WebControls.RepeaterItem)
        ' A missing RPN_TOTCOPAYMENT column fails only at bind time, because the indexer on
        ' DataItem is resolved late.
        __ctrl.Text = Global.System.Convert.ToString(Container.DataItem("RPN_TOTCOPAYMENT"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control199 builder method.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control199() As System.Web.UI.DataBoundLiteralControl
        ' Opens the Tax-Cash cell of a row. The literal has two fixed pieces and one computed
        ' piece, which is the style between the single quotes. It also closes the preceding cell.
        Dim __ctrl As New System.Web.UI.DataBoundLiteralControl(2, 1)
        __ctrl.TemplateControl = Me
        __ctrl.SetStaticString(0, Global.Microsoft.VisualBasic.ChrW(13)+Global.Microsoft.VisualBasic.ChrW(10)+"                                    </td>"+Global.Microsoft.VisualBasic.ChrW(13)+Global.Microsoft.VisualBasic.ChrW(10)+"                                    <td style='")
        __ctrl.SetStaticString(1, "'>"+Global.Microsoft.VisualBasic.ChrW(13)+Global.Microsoft.VisualBasic.ChrW(10)+"                                        ")
        AddHandler __ctrl.DataBinding, New System.EventHandler(AddressOf Me.__DataBind__control199)
        Return __ctrl
    End Function

    '''<summary>
    '''__DataBind__control199 method.
    '''</summary>
    Public Sub __DataBind__control199(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim __ctrl As System.Web.UI.DataBoundLiteralControl
        __ctrl = CType(sender,System.Web.UI.DataBoundLiteralControl)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Container = CType(__ctrl.BindingContainer,System.Web.UI.WebControls.RepeaterItem)
        ' Applies the same hidTaxenabled test as the header, but without a width. The row cell is
        ' hidden exactly when the header cell is hidden, so the columns stay aligned. With "N" the
        ' output is <td style='Display:none'>.
        __ctrl.SetDataBoundString(0, Global.System.Convert.ToString(IIf((hidTaxenabled.Value = "N"),"Display:none","text-align: right;"), Global.System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    '''<summary>
    '''__BuildControl__control200 builder method.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control200() As System.Web.UI.WebControls.Label
        ' The cash tax label. It is still bound and emitted into the HTML when the tax column is
        ' hidden, because hiding is done only through the cell's CSS.
        Dim __ctrl As New System.Web.UI.WebControls.Label
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "lblTotptpaytax"
        CType(__ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("class", "Amnt")
        __ctrl.CssClass = "lblDecimal"
        AddHandler __ctrl.DataBinding, New System.EventHandler(AddressOf Me.__DataBinding__control200)
        Return __ctrl
    End Function

    '''<summary>
    '''__DataBinding__control200 method.
    '''</summary>
    Public Sub __DataBinding__control200(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim __ctrl As System.Web.UI.WebControls.Label
        __ctrl = CType(sender,System.Web.UI.WebControls.Label)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Container = CType(__ctrl.BindingContainer,System.Web.UI.WebControls.RepeaterItem)
        ' TAXCH must be present in the row data even when tax display is off, because binding
        ' reads it regardless of hidTaxenabled.
        __ctrl.Text = Global.System.Convert.ToString(Container.DataItem("TAXCH"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control201 builder method.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control201() As System.Web.UI.DataBoundLiteralControl
        ' Opens the Tax-Credit cell and closes the Tax-Cash cell before it, with the same single
        ' computed style hole.
        Dim __ctrl As New System.Web.UI.DataBoundLiteralControl(2, 1)
        __ctrl.TemplateControl = Me
        __ctrl.SetStaticString(0, Global.Microsoft.VisualBasic.ChrW(13)+Global.Microsoft.VisualBasic.ChrW(10)+"                                    </td>"+Global.Microsoft.VisualBasic.ChrW(13)+Global.Microsoft.VisualBasic.ChrW(10)+"                                    <td style='")
        __ctrl.SetStaticString(1, "'>"+Global.Microsoft.VisualBasic.ChrW(13)+Global.Microsoft.VisualBasic.ChrW(10)+"                                        ")
        AddHandler __ctrl.DataBinding, New System.EventHandler(AddressOf Me.__DataBind__control201)
        Return __ctrl
    End Function

    '''<summary>
    '''__DataBind__control201 method.
    '''</summary>
    Public Sub __DataBind__control201(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim __ctrl As System.Web.UI.DataBoundLiteralControl
        __ctrl = CType(sender,System.Web.UI.DataBoundLiteralControl)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Container = CType(__ctrl.BindingContainer,System.Web.UI.WebControls.RepeaterItem)
        ' This repeats the visibility rule of the Tax-Cash cell. The two tax cells in a row are
        ' always shown or hidden together, matching the two header cells.
        __ctrl.SetDataBoundString(0, Global.System.Convert.ToString(IIf((hidTaxenabled.Value = "N"),"Display:none","text-align: right;"), Global.System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    '''<summary>
    '''__BuildControl__control202 builder method.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control202() As System.Web.UI.WebControls.Label
        ' The credit tax label, filled from TAXCR. Like the cash tax value, it is rendered even
        ' when its cell is hidden by CSS.
        Dim __ctrl As New System.Web.UI.WebControls.Label
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "lblTotcredittax"
        CType(__ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("class", "Amnt")
        __ctrl.CssClass = "lblDecimal"
        AddHandler __ctrl.DataBinding, New System.EventHandler(AddressOf Me.__DataBinding__control202)
        Return __ctrl
    End Function

    '''<summary>
    '''__DataBinding__control202 method.
    '''</summary>
    Public Sub __DataBinding__control202(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim __ctrl As System.Web.UI.WebControls.Label
        __ctrl = CType(sender,System.Web.UI.WebControls.Label)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Container = CType(__ctrl.BindingContainer,System.Web.UI.WebControls.RepeaterItem)
        __ctrl.Text = Global.System.Convert.ToString(Container.DataItem("TAXCR"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control203 builder method.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control203() As System.Web.UI.WebControls.Label
        ' The patient payable label. Like the co-payment label, it reads an RPN_ column.
        Dim __ctrl As New System.Web.UI.WebControls.Label
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "lbPtPayable"
        CType(__ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("class", "Amnt")
        __ctrl.CssClass = "lblDecimal"
        AddHandler __ctrl.DataBinding, New System.EventHandler(AddressOf Me.__DataBinding__control203)
        Return __ctrl
    End Function

    '''<summary>
    '''__DataBinding__control203 method.
    '''</summary>
    Public Sub __DataBinding__control203(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim __ctrl As System.Web.UI.WebControls.Label
        __ctrl = CType(sender,System.Web.UI.WebControls.Label)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Container = CType(__ctrl.BindingContainer,System.Web.UI.WebControls.RepeaterItem)
        ' A DBNull payable amount renders as an empty string, so the cell looks blank rather than
        ' showing zero.
        __ctrl.Text = Global.System.Convert.ToString(Container.DataItem("RPN_PTPAYABLE"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control204 builder method.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control204() As System.Web.UI.WebControls.Label
        ' The credit amount label, built with the same theme skin, classes and binding hookup as
        ' the other amount labels. Its text is supplied by __DataBinding__control204 when the row
        ' is bound.
        Dim __ctrl As New System.Web.UI.WebControls.Label
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "lbCredit"
        CType(__ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("class", "Amnt")
        __ctrl.CssClass = "lblDecimal"
        AddHandler __ctrl.DataBinding, New System.EventHandler(AddressOf Me.__DataBinding__control204)
        Return __ctrl
    End Function

End Class
End Namespace
