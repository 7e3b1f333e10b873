Option Explicit On

Imports System.Globalization
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
Partial Public Class ip_inpatientbilledit_aspx
    Inherits Global.IP_InpatientBillEdit

    ''' <summary>
    ''' Binding handler for the hidden field that holds the row's DiscountPerc value. It runs when
    ''' the repeater item is data-bound, gets the row through BindingContainer and writes the value
    ''' as culture-formatted text. Because hidden inputs are submitted with the form, the bound
    ''' percentage comes back on every postback.
    ''' </summary>
    Public Sub __DataBinding__control92(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As RepeaterItem
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Container = CType(target.BindingContainer, RepeaterItem)
        ' Convert.ToString with CurrentCulture uses the server culture's decimal separator. For
        ' example, 12.5 becomes "12,5" under a comma-decimal culture, so any code that parses this
        ' value back must use the same culture. A DBNull column becomes an empty string rather
        ' than throwing.
        target.Value = System.Convert.ToString(Container.DataItem("DiscountPerc"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control93() As TextBox
        Dim ctrl As TextBox = New TextBox()
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ' Every row reuses the same ID. RepeaterItem is a naming container, so each rendered
        ' client id is still unique, and a single row's box can be found with FindControl on that
        ' item.
        ctrl.ID = "txtDiscount"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "width: 91%; text-align: right;")
        ' The handler only fires when DataBind reaches this repeater item. A postback that
        ' rebuilds the item without rebinding leaves Text to whatever the control restores itself.
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control93
        Return ctrl
    End Function

    ''' <summary>
    ''' Fills txtDiscount from the row's "discount" column using the same culture-sensitive
    ''' conversion as the other row fields.
    ''' </summary>
    Public Sub __DataBinding__control93(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As RepeaterItem
        Dim target As TextBox = CType(sender, TextBox)
        Container = CType(target.BindingContainer, RepeaterItem)
        target.Text = System.Convert.ToString(Container.DataItem("discount"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control94() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hfDiscount"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control94
        Return ctrl
    End Function

    Public Sub __DataBinding__control94(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As RepeaterItem
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Container = CType(target.BindingContainer, RepeaterItem)
        target.Value = System.Convert.ToString(Container.DataItem("discount"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control95() As TextBox
        Dim ctrl As TextBox = New TextBox()
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblNet"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "width: 91%; text-align: right;")
        ctrl.Enabled = False
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control95
        Return ctrl
    End Function

    Public Sub __DataBinding__control95(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As RepeaterItem
        Dim target As TextBox = CType(sender, TextBox)
        Container = CType(target.BindingContainer, RepeaterItem)
        ' Binds the "netamnt" column. The key must match the data source's column name exactly, or
        ' the DataItem lookup fails at bind time.
        target.Text = System.Convert.ToString(Container.DataItem("netamnt"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control96() As TextBox
        Dim ctrl As TextBox = New TextBox()
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtCoperc"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "width: 91%; text-align: right;")
        ctrl.Enabled = False
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control96
        Return ctrl
    End Function

    Public Sub __DataBinding__control96(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As RepeaterItem
        Dim target As TextBox = CType(sender, TextBox)
        Container = CType(target.BindingContainer, RepeaterItem)
        target.Text = System.Convert.ToString(Container.DataItem("CoPerc"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control97() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidCoperc"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control97
        Return ctrl
    End Function

    Public Sub __DataBinding__control97(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As RepeaterItem
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Container = CType(target.BindingContainer, RepeaterItem)
        target.Value = System.Convert.ToString(Container.DataItem("CoPerc"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control98() As TextBox
        Dim ctrl As TextBox = New TextBox()
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblCopercAmt"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "width: 91%; text-align: right;")
        ctrl.Enabled = False
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control98
        Return ctrl
    End Function

    Public Sub __DataBinding__control98(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As RepeaterItem
        Dim target As TextBox = CType(sender, TextBox)
        Container = CType(target.BindingContainer, RepeaterItem)
        target.Text = System.Convert.ToString(Container.DataItem("CopercAmt"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control99() As DataBoundLiteralControl
        Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
        ctrl.TemplateControl = Me
        ctrl.SetStaticString(0, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style='")
        ctrl.SetStaticString(1, "'>" & vbCrLf & "                                        ")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control99
        Return ctrl
    End Function

    ''' <summary>
    ''' Chooses the style of the tax-percent cell. When the page-level hidTaxenabled.Value equals
    ''' "N", the cell gets Display:none. Any other value gives it a 10% width with right alignment.
    ''' The Container variable is not needed for this decision.
    ''' </summary>
    Public Sub __DataBind__control99(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As RepeaterItem
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Container = CType(target.BindingContainer, RepeaterItem)
        ' hidTaxenabled is read at bind time, so it must already hold its final value before the
        ' repeater is data-bound; changing it afterwards does not restyle existing rows. IIf
        ' evaluates both arguments, which is harmless here because both are constant strings.
        target.SetDataBoundString(0, System.Convert.ToString(IIf(hidTaxenabled.Value = "N", "Display:none", "width: 10%; text-align: right;"), CultureInfo.CurrentCulture))
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control100() As TextBox
        Dim ctrl As TextBox = New TextBox()
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtTaxper"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "width: 91%; text-align: right;")
        ctrl.Enabled = False
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control100
        Return ctrl
    End Function

    Public Sub __DataBinding__control100(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As RepeaterItem
        Dim target As TextBox = CType(sender, TextBox)
        Container = CType(target.BindingContainer, RepeaterItem)
        target.Text = System.Convert.ToString(Container.DataItem("Taxper"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control101() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidTaxcode"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control101
        Return ctrl
    End Function

    Public Sub __DataBinding__control101(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As RepeaterItem
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Container = CType(target.BindingContainer, RepeaterItem)
        target.Value = System.Convert.ToString(Container.DataItem("Taxcode"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control102() As DataBoundLiteralControl
        Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
        ctrl.TemplateControl = Me
        ctrl.SetStaticString(0, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style='")
        ctrl.SetStaticString(1, "'>" & vbCrLf & "                                        ")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control102
        Return ctrl
    End Function

    ''' <summary>
    ''' Applies the same hidTaxenabled test as the tax-percent cell, so the two tax cells in a row
    ''' always hide or show together and the row keeps a consistent number of visible cells.
    ''' </summary>
    Public Sub __DataBind__control102(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As RepeaterItem
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Container = CType(target.BindingContainer, RepeaterItem)
        target.SetDataBoundString(0, System.Convert.ToString(IIf(hidTaxenabled.Value = "N", "Display:none", "width: 10%; text-align: right;"), CultureInfo.CurrentCulture))
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control103() As TextBox
        Dim ctrl As TextBox = New TextBox()
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtTaxAmt"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "width: 91%; text-align: right;")
        ctrl.Enabled = False
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control103
        Return ctrl
    End Function

    ''' <summary>
    ''' Binds the "Taxamt" column into the disabled tax-amount box.
    ''' </summary>
    Public Sub __DataBinding__control103(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As RepeaterItem
        Dim target As TextBox = CType(sender, TextBox)
        Container = CType(target.BindingContainer, RepeaterItem)
        target.Text = System.Convert.ToString(Container.DataItem("Taxamt"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control104() As HtmlInputCheckBox
        Dim ctrl As HtmlInputCheckBox = New HtmlInputCheckBox()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.ID = "chkInsured"
        ctrl.Disabled = True
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control104
        Return ctrl
    End Function

    Public Sub __DataBinding__control104(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As RepeaterItem
        Dim target As HtmlInputCheckBox = CType(sender, HtmlInputCheckBox)
        Container = CType(target.BindingContainer, RepeaterItem)
        ' DataItem is read late-bound and compared with "Y". Only that exact value checks the box;
        ' for example, "N" or any other text leaves it unchecked. CBool around IIf turns the
        ' Object result back into a Boolean.
        target.Checked = CBool(IIf(Container.DataItem("Insured") = "Y", True, False))
    End Sub

    <DebuggerNonUserCode()> _
    Private Sub __BuildControl__control78(ByVal __ctrl As System.Web.UI.Control)
        Dim control79 As DataBoundLiteralControl = Me.__BuildControl__control79()
        Dim control88 As TextBox
        Dim control89 As HtmlInputHidden
        Dim control90, control91 As TextBox
        Dim control92 As HtmlInputHidden
        Dim control93 As TextBox
        Dim control94 As HtmlInputHidden
        Dim control95, control96 As TextBox
        Dim control97 As HtmlInputHidden
        Dim control80, control98 As TextBox
        Dim control99 As DataBoundLiteralControl
        Dim control100 As TextBox
        Dim control101 As HtmlInputHidden
        Dim control102 As DataBoundLiteralControl
        Dim control103 As TextBox
        Dim control104 As HtmlInputCheckBox
        Dim control81, control82, control83, control84, control85 As HtmlInputHidden
        Dim control86 As HtmlInputText
        Dim control87 As HtmlInputHidden
        ' AddParsedSubObject on a Control adds the child to that container's Controls collection.
        ' This is how every row gets its own fresh set of controls and IDs.
        Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        parser.AddParsedSubObject(control79)
        control80 = Me.__BuildControl__control80()
        parser.AddParsedSubObject(control80)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        control81 = Me.__BuildControl__control81()
        parser.AddParsedSubObject(control81)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        control82 = Me.__BuildControl__control82()
        parser.AddParsedSubObject(control82)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        control83 = Me.__BuildControl__control83()
        parser.AddParsedSubObject(control83)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        control84 = Me.__BuildControl__control84()
        parser.AddParsedSubObject(control84)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        control85 = Me.__BuildControl__control85()
        parser.AddParsedSubObject(control85)
        ' This literal closes the current cell and opens a right-aligned one. Each literal of this
        ' form marks a column boundary, so removing one merges two columns and misaligns the row
        ' with the rest of the table.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""text-align: right;"">" & vbCrLf & "                                        "))
        control86 = Me.__BuildControl__control86()
        parser.AddParsedSubObject(control86)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        control87 = Me.__BuildControl__control87()
        parser.AddParsedSubObject(control87)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""text-align: right;"">" & vbCrLf & "                                        "))
        control88 = Me.__BuildControl__control88()
        parser.AddParsedSubObject(control88)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        control89 = Me.__BuildControl__control89()
        parser.AddParsedSubObject(control89)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""text-align: right;"">" & vbCrLf & "                                        "))
        control90 = Me.__BuildControl__control90()
        parser.AddParsedSubObject(control90)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""text-align: right;"">" & vbCrLf & "                                        "))
        control91 = Me.__BuildControl__control91()
        parser.AddParsedSubObject(control91)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        ' DiscountPerc's hidden field shares the cell opened before control91 rather than getting
        ' a cell of its own.
        control92 = Me.__BuildControl__control92()
        parser.AddParsedSubObject(control92)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""text-align: right;"">" & vbCrLf & "                                        "))
        ' The discount cell holds the editable txtDiscount and the hidden hfDiscount, both bound
        ' to "discount".
        control93 = Me.__BuildControl__control93()
        parser.AddParsedSubObject(control93)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        control94 = Me.__BuildControl__control94()
        parser.AddParsedSubObject(control94)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""text-align: right;"">" & vbCrLf & "                                        "))
        control95 = Me.__BuildControl__control95()
        parser.AddParsedSubObject(control95)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""text-align: right;"">" & vbCrLf & "                                        "))
        ' The CoPerc cell pairs the disabled display box with the hidden hidCoperc holding the
        ' same value.
        control96 = Me.__BuildControl__control96()
        parser.AddParsedSubObject(control96)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        control97 = Me.__BuildControl__control97()
        parser.AddParsedSubObject(control97)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""text-align: right;"">" & vbCrLf & "                                        "))
        ' No literal follows control98 because control99 itself emits the closing td and the next
        ' opening td with its computed style. The next boundary after control101 works the same
        ' way through control102.
        control98 = Me.__BuildControl__control98()
        parser.AddParsedSubObject(control98)
        control99 = Me.__BuildControl__control99()
        parser.AddParsedSubObject(control99)
        control100 = Me.__BuildControl__control100()
        parser.AddParsedSubObject(control100)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        control101 = Me.__BuildControl__control101()
        parser.AddParsedSubObject(control101)
        control102 = Me.__BuildControl__control102()
        parser.AddParsedSubObject(control102)
        control103 = Me.__BuildControl__control103()
        parser.AddParsedSubObject(control103)
        ' The last cell is center-aligned for the insured checkbox. The literal after it closes
        ' that cell and ends the row markup for the item.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""text-align: center;"">" & vbCrLf & "                                        "))
        control104 = Me.__BuildControl__control104()
        parser.AddParsedSubObject(control104)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                </tr>" & vbCrLf & "                            </body>" & vbCrLf & "                        "))
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control107() As Label
        Dim ctrl As Label = New Label()
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblTotal"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "width: 93%; font-size: 14px; font-weight: bold; text-align: left;")
        ctrl.Text = "Total"
        Return ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control106() As HtmlTableCell
        Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
        ctrl.TemplateControl = Me
        ctrl.ID = "tdAmount"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "")
        ctrl.Align = "left"
        Dim totalLabel As Label
        Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
        ' The whitespace literals before and after the label keep the cell's inner markup laid out
        ' as written. They only affect spacing in the HTML source.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        totalLabel = Me.__BuildControl__control107()
        parser.AddParsedSubObject(totalLabel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        Return ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control109() As TextBox
        Dim ctrl As TextBox = New TextBox()
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblGrossAmount"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "width: 93%; text-align: right;")
        ctrl.Enabled = False
        Return ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control108() As HtmlTableCell
        Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
        ctrl.TemplateControl = Me
        ctrl.ID = "td3"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "")
        ctrl.Align = "right"
        Dim grossBox As TextBox
        Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        grossBox = Me.__BuildControl__control109()
        parser.AddParsedSubObject(grossBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        Return ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control111() As TextBox
        Dim ctrl As TextBox = New TextBox()
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblCocession"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "width: 93%; text-align: right;")
        ctrl.Enabled = False
        Return ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control110() As HtmlTableCell
        Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
        ctrl.TemplateControl = Me
        ctrl.ID = "td1"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "")
        ctrl.Align = "right"
        Dim concessionBox As TextBox
        Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        concessionBox = Me.__BuildControl__control111()
        parser.AddParsedSubObject(concessionBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        Return ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control113() As TextBox
        Dim ctrl As TextBox = New TextBox()
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblnetItem"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "width: 93%; text-align: right;")
        ctrl.Enabled = False
        Return ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control112() As HtmlTableCell
        Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
        ctrl.TemplateControl = Me
        ctrl.ID = "tdBalance"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "")
        ctrl.Align = "right"
        Dim netBox As TextBox
        Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        netBox = Me.__BuildControl__control113()
        parser.AddParsedSubObject(netBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        Return ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control115() As TextBox
        Dim ctrl As TextBox = New TextBox()
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblCoapymentamt"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "width: 93%; text-align: right;")
        ctrl.Enabled = False
        Return ctrl
    End Function
End Class
End Namespace
