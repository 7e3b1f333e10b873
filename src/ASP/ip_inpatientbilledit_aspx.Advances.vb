' Builds the server control tree for one update panel holding a repeater that lists surgery
' charges on an inpatient bill edit page, with a header row, one row per data item and a totals
' row. Each build method creates a control, sets its ID and properties, and attaches child markup
' in render order through AddParsedSubObject. Per-row values are filled only when DataBind runs:
' each data-binding handler reads its RepeaterItem container and copies a column of the current
' DataItem into literal text or a hidden input. Several handlers also read the page's
' hidTaxenabled and hiddecimalcount fields, so those must hold their values before the repeater is
' bound.
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls


Namespace ASP
Partial Public Class ip_inpatientbilledit_aspx
    Inherits Global.IP_InpatientBillEdit

    ''' <summary>
    ''' Creates the panel and registers a content template; its child controls are not built here
    ''' but when the panel instantiates the template.
    ''' </summary>
    Private Function __BuildControlUpdatePanel2() As UpdatePanel
            Dim __ctrl As UpdatePanel
            Dim __parser As System.Web.UI.ITemplate
            __ctrl = New UpdatePanel
            ' Stores the panel in the page field before it is configured, so page code can refer
            ' to UpdatePanel2 by that field.
            UpdatePanel2 = __ctrl
            ' The builder only wraps the callback; __BuildControl__control125 runs later, once for
            ' the panel's content container.
            __parser = New System.Web.UI.CompiledTemplateBuilder(AddressOf __BuildControl__control125)
            __ctrl.ContentTemplate = __parser
            __ctrl.ID = "UpdatePanel2"
        Return __ctrl
    End Function

    ''' <summary>
    ''' Fills the panel's content container with the repeater, padded by whitespace literals so the
    ''' rendered markup keeps its indentation.
    ''' </summary>
    Private Sub __BuildControl__control125(ByVal __ctrl As System.Web.UI.Control)
            Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
        Dim rptAdvance As System.Web.UI.WebControls.Repeater = __BuildControlrptAdvance()
        __parser.AddParsedSubObject(rptAdvance)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            "))
    End Sub

    ''' <summary>
    ''' Creates the repeater and assigns its header, item and footer templates; each template
    ''' callback runs again for every item the repeater creates during binding.
    ''' </summary>
    Private Function __BuildControlrptAdvance() As System.Web.UI.WebControls.Repeater
            Dim __ctrl As System.Web.UI.WebControls.Repeater
            Dim __parser As System.Web.UI.ITemplate
            __ctrl = New System.Web.UI.WebControls.Repeater
            ' Keeps the page field pointing at this instance so code-behind can set its data
            ' source and call DataBind.
            rptAdvance = __ctrl
            ' Binding expressions in the templates resolve page members such as hidTaxenabled
            ' through this template control.
            __ctrl.TemplateControl = Me
            __parser = New System.Web.UI.CompiledTemplateBuilder(AddressOf __BuildControl__control126)
            __ctrl.HeaderTemplate = __parser
            __parser = New System.Web.UI.CompiledTemplateBuilder(AddressOf __BuildControl__control127)
            __ctrl.ItemTemplate = __parser
            __parser = New System.Web.UI.CompiledTemplateBuilder(AddressOf __BuildControl__control133)
            __ctrl.FooterTemplate = __parser
            __ctrl.ID = "rptAdvance"
            Return __ctrl
    End Function

    ''' <summary>
    ''' Footer template content: only closes the table that the header template opened.
    ''' </summary>
    Private Sub __BuildControl__control133(ByVal __ctrl As System.Web.UI.Control)
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        </table>" & vbCrLf & "                    "))
    End Sub

    ''' <summary>
    ''' Template callback that adds a single data-bound literal carrying the column header markup.
    ''' </summary>
    Private Sub __BuildControl__control135(ByVal __ctrl As System.Web.UI.Control)

        Dim __ctrl1 As System.Web.UI.DataBoundLiteralControl = __BuildControl__control136()
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(__ctrl1)
    End Sub

    ''' <summary>
    ''' Column header row whose Tax Amount header cell gets its inline style at bind time, so the
    ''' tax column can be hidden as a whole.
    ''' </summary>
    Private Function __BuildControl__control136() As System.Web.UI.DataBoundLiteralControl

        ' With two static strings and one bound string the control renders static 0, bound 0,
        ' static 1; here the bound part lands inside the style attribute of the tax header cell.
        Dim __ctrl As System.Web.UI.DataBoundLiteralControl = New System.Web.UI.DataBoundLiteralControl(2, 1)
        __ctrl.TemplateControl = Me
        __ctrl.SetStaticString(0, vbCrLf & "                            <table id=""SearchSurgeryDetails"" width=""100%"" border=""0"" class=""CommonTable"" cellspacing=""0"" cellpadding=""5"" style=""padding: 0px; margin-top: 0px;"">" _
                    & vbCrLf & "                                <thead>" & vbCrLf & "                                    <tr>" _
                    & vbCrLf & "                                        <th width=""1%"">" & vbCrLf & "                                            Sl#" _
                    & vbCrLf & "                                        </th>" & vbCrLf & "                                        <th width=""50%"">" _
                    & vbCrLf & "                                            Surgery" & vbCrLf & "                                        </th>" _
                    & vbCrLf & "                                        <th style=""width: 20%; text-align: right;"">" & vbCrLf & "                                            Amount" _
                    & vbCrLf & "                                        </th>" & vbCrLf & "                                        <th style='")
        __ctrl.SetStaticString(1, "'>" & vbCrLf & "                                            Tax Amount" & vbCrLf & "                                        </th>" _
                    & vbCrLf & "                                        <th width=""3%"">" & vbCrLf & "                                        </th>" _
                    & vbCrLf & "                                    </tr>" & vbCrLf & "                                </thead>" & vbCrLf & "                        ")
        ' Without this handler the style slot stays empty and the tax header renders with no
        ' style.
        AddHandler __ctrl.DataBinding, AddressOf __DataBind__control136
        Return __ctrl
    End Function

    ''' <summary>
    ''' Runs when the item holding the header literal is data-bound; it depends only on page state,
    ''' not on any row data.
    ''' </summary>
    Public Sub __DataBind__control136(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim __ctrl As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)

        ' Container is cast but not read here; the cast still requires the binding container to be
        ' a RepeaterItem.
        Dim Container As System.Web.UI.WebControls.RepeaterItem = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        ' A hidTaxenabled value of "N" yields style='Display:none' and hides the header cell; any
        ' other value, including empty, yields a right-aligned 20% wide cell.
        __ctrl.SetDataBoundString(0, System.Convert.ToString(IIf(hidTaxenabled.Value = "N", "Display:none", "text-align: right;width: 20%;"), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Item template: emits one table row per data item by appending pieces in exact render order,
    ''' so the literals and hidden inputs must stay in this sequence or the cells will nest wrongly.
    ''' </summary>
    Private Sub __BuildControl__control137(ByVal __ctrl As System.Web.UI.Control)

        Dim __ctrl1 As System.Web.UI.DataBoundLiteralControl = __BuildControl__control138()
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)

        __parser.AddParsedSubObject(__ctrl1)
        ' Hidden inputs sit between the description cell and the amount cell, keeping the row's
        ' keys and amounts posted with the form.
        Dim hidSrSlNo As System.Web.UI.HtmlControls.HtmlInputHidden = __BuildControl__control139()
        __parser.AddParsedSubObject(hidSrSlNo)
        ' Closes the description cell and opens the amount cell.
        Dim __ctrl2 As System.Web.UI.DataBoundLiteralControl = __BuildControl__control140()
        __parser.AddParsedSubObject(__ctrl2)
        ' The next five hidden inputs sit inside the amount cell, carrying per-row amount,
        ' discount and copayment values.
        Dim hdfsurgerybillamt As System.Web.UI.HtmlControls.HtmlInputHidden = __BuildControl__control141()
        __parser.AddParsedSubObject(hdfsurgerybillamt)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                        "))
        Dim hdfDiscamt1 As System.Web.UI.HtmlControls.HtmlInputHidden = __BuildControl__control142()
        __parser.AddParsedSubObject(hdfDiscamt1)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                        "))
        Dim hdfDiscamt2 As System.Web.UI.HtmlControls.HtmlInputHidden = __BuildControl__control143()
        __parser.AddParsedSubObject(hdfDiscamt2)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                        "))
        Dim hdfCoapymentamt1 As System.Web.UI.HtmlControls.HtmlInputHidden = __BuildControl__control144()
        __parser.AddParsedSubObject(hdfCoapymentamt1)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                        "))
        Dim hdfCoapymentamt2 As System.Web.UI.HtmlControls.HtmlInputHidden = __BuildControl__control145()
        __parser.AddParsedSubObject(hdfCoapymentamt2)
        ' Closes the amount cell and opens the tax cell, whose visibility follows the same
        ' hidTaxenabled rule as the header.
        Dim __ctrl3 As System.Web.UI.DataBoundLiteralControl = __BuildControl__control146()
        __parser.AddParsedSubObject(__ctrl3)
        ' Tax value kept in a hidden input, inside the tax cell, alongside the formatted text
        ' shown to the user.
        Dim hidSurTax As System.Web.UI.HtmlControls.HtmlInputHidden = __BuildControl__control147()
        __parser.AddParsedSubObject(hidSurTax)
        ' Closes the tax cell, adds the per-row summary image and closes the row.
        Dim __ctrl4 As System.Web.UI.DataBoundLiteralControl = __BuildControl__control148()
        __parser.AddParsedSubObject(__ctrl4)
    End Sub

    ''' <summary>
    ''' Opening markup of a row: the serial number cell and the description cell.
    ''' </summary>
    Private Function __BuildControl__control138() As System.Web.UI.DataBoundLiteralControl

        ' Three static and two bound strings render as s0, b0, s1, b1, s2: the serial number lands
        ' in the first cell and the description in the second.
        Dim __ctrl As System.Web.UI.DataBoundLiteralControl = New System.Web.UI.DataBoundLiteralControl(3, 2)
        __ctrl.TemplateControl = Me
        __ctrl.SetStaticString(0, vbCrLf & "                            <body>" & vbCrLf & "                                <tr>" _
                    & vbCrLf & "                                    <td style=""width: 1%;"">" & vbCrLf & "                                        ")
        __ctrl.SetStaticString(1, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""width: 1%;"">" _
                    & vbCrLf & "                                        ")
        __ctrl.SetStaticString(2, vbCrLf & "                                        ")
        AddHandler __ctrl.DataBinding, AddressOf __DataBind__control138
        Return __ctrl
    End Function

    Public Sub __DataBind__control138(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim __ctrl As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)

        Dim Container As System.Web.UI.WebControls.RepeaterItem = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        ' ItemIndex is zero-based, so the first row shows 1 and the fifth shows 5; header and
        ' footer items are not numbered because this literal is only in the item template.
        __ctrl.SetDataBoundString(0, System.Convert.ToString(Container.ItemIndex + 1, System.Globalization.CultureInfo.CurrentCulture))

        ' Convert.ToString turns a null or DBNull SRC_DESC into an empty string, leaving the cell
        ' blank rather than failing.
        __ctrl.SetDataBoundString(1, System.Convert.ToString(Container.DataItem("SRC_DESC"), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Hidden input carrying the row's SR_SLNO key; its value is set only during data binding.
    ''' </summary>
    Private Function __BuildControl__control139() As System.Web.UI.HtmlControls.HtmlInputHidden

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden = New System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me
        ' Sets the type attribute explicitly so the rendered input is a hidden field.
        __ctrl.Attributes("type") = "hidden"
        ' The repeater item is a naming container, so each row's hidSrSlNo gets a distinct client
        ' name and can be found per row with FindControl.
        __ctrl.ID = "hidSrSlNo"
        AddHandler __ctrl.DataBinding, AddressOf __DataBinding__control139
        Return __ctrl
    End Function

    Public Sub __DataBinding__control139(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)

        Dim Container As System.Web.UI.WebControls.RepeaterItem = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        ' The key is written as plain text using current culture; a null value becomes an empty
        ' string.
        __ctrl.Value = System.Convert.ToString(Container.DataItem("SR_SLNO"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Closes the description cell and opens the right-aligned amount cell with the bound amount
    ''' between two static parts.
    ''' </summary>
    Private Function __BuildControl__control140() As System.Web.UI.DataBoundLiteralControl

        Dim __ctrl As System.Web.UI.DataBoundLiteralControl = New System.Web.UI.DataBoundLiteralControl(2, 1)
        __ctrl.TemplateControl = Me
        __ctrl.SetStaticString(0, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""width: 1%; text-align: right;"">" _
                    & vbCrLf & "                                        ")
        __ctrl.SetStaticString(1, vbCrLf & "                                        ")
        AddHandler __ctrl.DataBinding, AddressOf __DataBind__control140
        Return __ctrl
    End Function

    Public Sub __DataBind__control140(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim __ctrl As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)

        Dim Container As System.Web.UI.WebControls.RepeaterItem = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        ' Amount is shown as raw text with no fixed decimal format, unlike the tax cell which is
        ' formatted by hiddecimalcount.
        __ctrl.SetDataBoundString(0, System.Convert.ToString(Container.DataItem("Amount"), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Hidden input holding the row amount for form post-back.
    ''' </summary>
    Private Function __BuildControl__control141() As System.Web.UI.HtmlControls.HtmlInputHidden

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden = New System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me
        __ctrl.Attributes("type") = "hidden"
        __ctrl.ID = "hdfsurgerybillamt"
        AddHandler __ctrl.DataBinding, AddressOf __DataBinding__control141
        Return __ctrl
    End Function

    Public Sub __DataBinding__control141(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)

        Dim Container As System.Web.UI.WebControls.RepeaterItem = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        ' Reads the column as "AMOUNT", the same name as the displayed value in a different case;
        ' both are looked up on the current DataItem.
        __ctrl.Value = System.Convert.ToString(Container.DataItem("AMOUNT"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Hidden input whose value comes from SRN_THEARDIS.
    ''' </summary>
    Private Function __BuildControl__control142() As System.Web.UI.HtmlControls.HtmlInputHidden

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden = New System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me
        __ctrl.Attributes("type") = "hidden"
        __ctrl.ID = "hdfDiscamt1"
        AddHandler __ctrl.DataBinding, AddressOf __DataBinding__control142
        Return __ctrl
    End Function

    Public Sub __DataBinding__control142(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)

        Dim Container As System.Web.UI.WebControls.RepeaterItem = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        ' hdfDiscamt1 receives SRN_THEARDIS, while hdfDiscamt2 below receives SRN_OPERDIS.
        __ctrl.Value = System.Convert.ToString(Container.DataItem("SRN_THEARDIS"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Hidden input whose value comes from SRN_OPERDIS.
    ''' </summary>
    Private Function __BuildControl__control143() As System.Web.UI.HtmlControls.HtmlInputHidden

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden = New System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me
        __ctrl.Attributes("type") = "hidden"
        __ctrl.ID = "hdfDiscamt2"
        AddHandler __ctrl.DataBinding, AddressOf __DataBinding__control143
        Return __ctrl
    End Function

    Public Sub __DataBinding__control143(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)

        Dim Container As System.Web.UI.WebControls.RepeaterItem = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        ' A null SRN_OPERDIS becomes an empty string in the hidden input.
        __ctrl.Value = System.Convert.ToString(Container.DataItem("SRN_OPERDIS"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Hidden input whose value comes from SRN_OPERCOPAYAMT.
    ''' </summary>
    Private Function __BuildControl__control144() As System.Web.UI.HtmlControls.HtmlInputHidden

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden = New System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me
        __ctrl.Attributes("type") = "hidden"
        __ctrl.ID = "hdfCoapymentamt1"
        AddHandler __ctrl.DataBinding, AddressOf __DataBinding__control144
        Return __ctrl
    End Function

    Public Sub __DataBinding__control144(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)

        Dim Container As System.Web.UI.WebControls.RepeaterItem = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        ' hdfCoapymentamt1 takes SRN_OPERCOPAYAMT, while hdfCoapymentamt2 takes SRN_THERCOPAYAMT,
        ' the reverse pairing of the two discount fields.
        __ctrl.Value = System.Convert.ToString(Container.DataItem("SRN_OPERCOPAYAMT"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Hidden input whose value comes from SRN_THERCOPAYAMT.
    ''' </summary>
    Private Function __BuildControl__control145() As System.Web.UI.HtmlControls.HtmlInputHidden

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden = New System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me
        __ctrl.Attributes("type") = "hidden"
        __ctrl.ID = "hdfCoapymentamt2"
        AddHandler __ctrl.DataBinding, AddressOf __DataBinding__control145
        Return __ctrl
    End Function

    Public Sub __DataBinding__control145(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)

        Dim Container As System.Web.UI.WebControls.RepeaterItem = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        __ctrl.Value = System.Convert.ToString(Container.DataItem("SRN_THERCOPAYAMT"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Tax cell: s0 opens the cell's style attribute, b0 fills it, s1 closes the tag, b1 is the
    ''' formatted tax and s2 is trailing whitespace.
    ''' </summary>
    Private Function __BuildControl__control146() As System.Web.UI.DataBoundLiteralControl

        Dim __ctrl As System.Web.UI.DataBoundLiteralControl = New System.Web.UI.DataBoundLiteralControl(3, 2)
        __ctrl.TemplateControl = Me
        __ctrl.SetStaticString(0, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style='")
        __ctrl.SetStaticString(1, "'>" & vbCrLf & "                                        ")
        __ctrl.SetStaticString(2, vbCrLf & "                                        ")
        AddHandler __ctrl.DataBinding, AddressOf __DataBind__control146
        Return __ctrl
    End Function

    Public Sub __DataBind__control146(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim __ctrl As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)

        Dim Container As System.Web.UI.WebControls.RepeaterItem = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        ' Unlike the header, the row cell gets no width, only right alignment when tax is enabled;
        ' "N" hides it.
        __ctrl.SetDataBoundString(0, System.Convert.ToString(IIf(hidTaxenabled.Value = "N", "Display:none", "text-align: right;"), System.Globalization.CultureInfo.CurrentCulture))

        ' The hidden field text is compared with the number 3, so "3" formats a TaxAmount of 12.5
        ' as "12.500" and any other number gives "12.50"; IIf evaluates both String.Format calls
        ' before choosing, and the comparison expects hiddecimalcount to hold a number.
        __ctrl.SetDataBoundString(1, System.Convert.ToString(IIf(hiddecimalcount.Value = 3, String.Format("{0:f3}", Container.DataItem("TaxAmount")), String.Format("{0:f2}", Container.DataItem("TaxAmount"))), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Hidden input holding the row's tax amount alongside the displayed value.
    ''' </summary>
    Private Function __BuildControl__control147() As System.Web.UI.HtmlControls.HtmlInputHidden

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden = New System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me
        __ctrl.Attributes("type") = "hidden"
        __ctrl.ID = "hidSurTax"
        AddHandler __ctrl.DataBinding, AddressOf __DataBinding__control147
        Return __ctrl
    End Function

    Public Sub __DataBinding__control147(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)

        Dim Container As System.Web.UI.WebControls.RepeaterItem = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        ' Stores TaxAmount unformatted, so this hidden value keeps the source precision regardless
        ' of hiddecimalcount.
        __ctrl.Value = System.Convert.ToString(Container.DataItem("TaxAmount"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Closes the tax cell, renders the summary image and ends the row.
    ''' </summary>
    Private Function __BuildControl__control148() As System.Web.UI.DataBoundLiteralControl

        Dim __ctrl As System.Web.UI.DataBoundLiteralControl = New System.Web.UI.DataBoundLiteralControl(2, 1)
        __ctrl.TemplateControl = Me
        ' The bound SR_SLNO is written into the image's data-srslno attribute, tying the clickable
        ' image to this row's key on the client side.
        __ctrl.SetStaticString(0, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""width: 3%;"">" _
                    & vbCrLf & "                                        <img src='../img/TreatmentSum.png' id=""btnTrSummary"" alt=""Treatment Summary"" class='NewButton PToolClick' title='Surgery Details' data-srslno='")
        __ctrl.SetStaticString(1, "' style=""margin-top: 2px; margin-left: 5px; padding: 1px; margin-right: 5px; display: inline;"" />" & vbCrLf & "                                    </td>" & vbCrLf & "                                " _
                    & "</tr>" & vbCrLf & "                            </body>" & vbCrLf & "                        ")
        AddHandler __ctrl.DataBinding, AddressOf __DataBind__control148
        Return __ctrl
    End Function

    Public Sub __DataBind__control148(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim __ctrl As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)

        Dim Container As System.Web.UI.WebControls.RepeaterItem = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        ' Writes the row key into the data-srslno attribute of the summary image; a null key
        ' yields an empty attribute.
        __ctrl.SetDataBoundString(0, System.Convert.ToString(Container.DataItem("SR_SLNO"), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Template callback that builds a shaded totals row: an empty cell, two server-side cells with
    ''' labels, a tax cell with bind-time style, a trailing empty cell, then closes the table.
    ''' </summary>
    Private Sub __BuildControl__control149(ByVal __ctrl As System.Web.UI.Control)

        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                            <tr bgcolor=""#f0efef"">" & vbCrLf & "                                <td style=""width: 1%;"">" _
                    & vbCrLf & "                                </td>" & vbCrLf & "                                "))
        ' Server-side cell so page code can reach tdAmount and its label by ID.
        Dim tdAmount As System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control150()
        __parser.AddParsedSubObject(tdAmount)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                "))
        ' The cell's ID is tdBalance even though the local name is generic; lookups must use that
        ' ID.
        Dim __ctrl1 As System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control152()
        __parser.AddParsedSubObject(__ctrl1)
        ' Tax total cell is opened by a literal rather than a server cell so its style can be
        ' bound to hidTaxenabled.
        Dim __ctrl2 As System.Web.UI.DataBoundLiteralControl = __BuildControl__control154()
        __parser.AddParsedSubObject(__ctrl2)
        ' Tax total label placed inside the bound-style cell, so it disappears when tax is
        ' disabled.
        Dim lblTotTax As System.Web.UI.WebControls.Label = __BuildControl__control155()
        __parser.AddParsedSubObject(lblTotTax)
        ' Closes the tax cell, adds an empty last cell to line up with the image column, and
        ' closes the row and table.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                " _
                    & "<td style=""width: 1%;"">" & vbCrLf & "                                </td>" & vbCrLf & "                      " _
                    & "      </tr>" & vbCrLf & "                            </table>" & vbCrLf & "                        "))
    End Sub

    ''' <summary>
    ''' Cell 7% wide with center alignment holding the total caption label.
    ''' </summary>
    Private Function __BuildControl__control150() As System.Web.UI.HtmlControls.HtmlTableCell

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        __ctrl.TemplateControl = Me
        __ctrl.ID = "tdAmount"
        __ctrl.Attributes("style") = "width: 7%;"
        __ctrl.Align = "center"
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                    "))
        Dim lblTotal As System.Web.UI.WebControls.Label = __BuildControl__control151()
        __parser.AddParsedSubObject(lblTotal)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                "))
        Return __ctrl
    End Function

    ''' <summary>
    ''' Label with initial text "Total"; skin settings from the page theme are applied before its
    ''' own style and text are set.
    ''' </summary>
    Private Function __BuildControl__control151() As System.Web.UI.WebControls.Label

        Dim __ctrl As System.Web.UI.WebControls.Label = New System.Web.UI.WebControls.Label
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "lblTotal"
        __ctrl.Attributes("Style") = "width: 93%; text-align: left; font-size: 14px; font-weight: bold;"
        __ctrl.Text = "Total"
        Return __ctrl
    End Function

    ''' <summary>
    ''' Right-aligned cell 8% wide holding the net total label.
    ''' </summary>
    Private Function __BuildControl__control152() As System.Web.UI.HtmlControls.HtmlTableCell

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        __ctrl.TemplateControl = Me
        __ctrl.ID = "tdBalance"
        __ctrl.Attributes("style") = "width: 8%;"
        __ctrl.Align = "right"
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                    "))
        Dim lblnetItem As System.Web.UI.WebControls.Label = __BuildControl__control153()
        __parser.AddParsedSubObject(lblnetItem)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                "))
        Return __ctrl
    End Function

    ''' <summary>
    ''' Label lblnetItem starting with the text "Total", styled right-aligned and bold.
    ''' </summary>
    Private Function __BuildControl__control153() As System.Web.UI.WebControls.Label

        Dim __ctrl As System.Web.UI.WebControls.Label = New System.Web.UI.WebControls.Label
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "lblnetItem"
        __ctrl.Attributes("Style") = "width: 93%; font-size: 14px; font-weight: bold; text-align: right;"
        __ctrl.Text = "Total"
        Return __ctrl
    End Function

    ''' <summary>
    ''' Opens the footer's tax cell; s0, the bound style, then s1 closing the tag.
    ''' </summary>
    Private Function __BuildControl__control154() As System.Web.UI.DataBoundLiteralControl

        Dim __ctrl As System.Web.UI.DataBoundLiteralControl = New System.Web.UI.DataBoundLiteralControl(2, 1)
        __ctrl.TemplateControl = Me
        __ctrl.SetStaticString(0, vbCrLf & "                                <td align=""right"" style='")
        __ctrl.SetStaticString(1, "'>" & vbCrLf & "                                    ")
        AddHandler __ctrl.DataBinding, AddressOf __DataBind__control154
        Return __ctrl
    End Function

    Public Sub __DataBind__control154(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim __ctrl As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)

        Dim Container As System.Web.UI.WebControls.RepeaterItem = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        ' Same rule as each row's tax cell: "N" hides the cell, anything else right-aligns it,
        ' keeping the totals column in step with the data rows.
        __ctrl.SetDataBoundString(0, System.Convert.ToString(IIf(hidTaxenabled.Value = "N", "Display:none", "text-align: right;"), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Tax total label; it starts as "Total" and is styled like the net total label.
    ''' </summary>
    Private Function __BuildControl__control155() As System.Web.UI.WebControls.Label

        Dim __ctrl As System.Web.UI.WebControls.Label = New System.Web.UI.WebControls.Label
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "lblTotTax"
        __ctrl.Attributes("Style") = "width: 93%; font-size: 14px; font-weight: bold; text-align: right;"
        __ctrl.Text = "Total"
        Return __ctrl
    End Function

End Class

End Namespace
