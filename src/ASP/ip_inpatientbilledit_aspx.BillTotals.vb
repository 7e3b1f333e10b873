Imports System.Globalization
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
    Partial Public Class ip_inpatientbilledit_aspx
        Inherits Global.IP_InpatientBillEdit

        ''' <summary>
        ''' Creates the read-only numeric box txtptpayadv and returns it for the caller to add to
        ''' the page. It also stores the box in the page field of the same name so other page code
        ''' can read or set it. That field stays Nothing until this builder has run.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControltxtptpayadv() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            ' The field is assigned before any attribute is set, so the field and the returned
            ' object are the same instance from this point on.
            txtptpayadv = ctrl
            ctrl.TemplateControl = Me
            ' Attributes written through IAttributeAccessor are emitted into the rendered tag as
            ' given, which is how the CSS style and class strings reach the browser.
            Dim attrs As IAttributeAccessor = ctrl
            attrs.SetAttribute("type", "text")
            ctrl.ID = "txtptpayadv"
            attrs.SetAttribute("style", "width: 92%; text-align: right")
            attrs.SetAttribute("class", "txtreadonly deciml")
            attrs.SetAttribute("autocomplete", "off")
            ' The readonly attribute stops typing in the browser. Unlike disabled, it still posts
            ' the value back, so a value changed by client script reaches the server on the next
            ' postback.
            attrs.SetAttribute("readonly", "readonly")
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the hidden input hidadv, which carries a value between browser and server across
        ''' postbacks. It gets no style because it never renders visibly.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlhidadv() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            hidadv = ctrl
            ctrl.TemplateControl = Me
            Dim attrs As IAttributeAccessor = ctrl
            attrs.SetAttribute("type", "hidden")
            ctrl.ID = "hidadv"
            Return ctrl
        End Function

        ''' <summary>
        ''' txtcradv repeats the read-only, right-aligned setup of txtptpayadv. A change to that
        ''' shared style or class text has to be made in each such builder separately.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControltxtcradv() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            txtcradv = ctrl
            ctrl.TemplateControl = Me
            Dim attrs As IAttributeAccessor = ctrl
            attrs.SetAttribute("type", "text")
            ctrl.ID = "txtcradv"
            attrs.SetAttribute("style", "width: 92%; text-align: right")
            attrs.SetAttribute("class", "txtreadonly deciml")
            attrs.SetAttribute("autocomplete", "off")
            attrs.SetAttribute("readonly", "readonly")
            Return ctrl
        End Function

        ''' <summary>
        ''' txtvatcess is another read-only right-aligned amount box. Its value can only change
        ''' through script or server code, never through direct typing.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControltxtvatcess() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            txtvatcess = ctrl
            ctrl.TemplateControl = Me
            Dim attrs As IAttributeAccessor = ctrl
            attrs.SetAttribute("type", "text")
            ctrl.ID = "txtvatcess"
            attrs.SetAttribute("style", "width: 92%; text-align: right")
            attrs.SetAttribute("class", "txtreadonly deciml")
            attrs.SetAttribute("autocomplete", "off")
            attrs.SetAttribute("readonly", "readonly")
            Return ctrl
        End Function

        ''' <summary>
        ''' txtcramnt1 is built just before the hidden input hidcramt1. The same pairing of a
        ''' visible read-only box and a hidden input follows for txtptpay with hidptpay and for
        ''' txtcramnt with hidcramt.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControltxtcramnt1() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            txtcramnt1 = ctrl
            ctrl.TemplateControl = Me
            Dim attrs As IAttributeAccessor = ctrl
            attrs.SetAttribute("type", "text")
            ctrl.ID = "txtcramnt1"
            attrs.SetAttribute("style", "width: 92%; text-align: right")
            attrs.SetAttribute("class", "txtreadonly deciml")
            attrs.SetAttribute("autocomplete", "off")
            attrs.SetAttribute("readonly", "readonly")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhidcramt1() As HtmlInputHidden
            ' A hidden input posts its value with the form just like the visible boxes, so server
            ' code can read hidcramt1.Value after a postback.
            Dim ctrl As New HtmlInputHidden()
            hidcramt1 = ctrl
            ctrl.TemplateControl = Me
            Dim attrs As IAttributeAccessor = ctrl
            attrs.SetAttribute("type", "hidden")
            ctrl.ID = "hidcramt1"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtptpay() As HtmlInputText
            ' txtptpay uses the same read-only amount layout. Its field is set here, so it can be
            ' referenced only after this builder has been called.
            Dim ctrl As New HtmlInputText()
            txtptpay = ctrl
            ctrl.TemplateControl = Me
            Dim attrs As IAttributeAccessor = ctrl
            attrs.SetAttribute("type", "text")
            ctrl.ID = "txtptpay"
            attrs.SetAttribute("style", "width: 92%; text-align: right")
            attrs.SetAttribute("class", "txtreadonly deciml")
            attrs.SetAttribute("autocomplete", "off")
            attrs.SetAttribute("readonly", "readonly")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhidptpay() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            hidptpay = ctrl
            ctrl.TemplateControl = Me
            Dim attrs As IAttributeAccessor = ctrl
            attrs.SetAttribute("type", "hidden")
            ctrl.ID = "hidptpay"
            Return ctrl
        End Function

        ''' <summary>
        ''' txtvatcess2 is a second read-only amount box with the same style and class as
        ''' txtvatcess. Only its ID and field differ.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControltxtvatcess2() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            txtvatcess2 = ctrl
            ctrl.TemplateControl = Me
            Dim attrs As IAttributeAccessor = ctrl
            attrs.SetAttribute("type", "text")
            ctrl.ID = "txtvatcess2"
            attrs.SetAttribute("style", "width: 92%; text-align: right")
            attrs.SetAttribute("class", "txtreadonly deciml")
            attrs.SetAttribute("autocomplete", "off")
            attrs.SetAttribute("readonly", "readonly")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlHidden1() As HtmlInputHidden
            ' Hidden1 is built like the other hidden inputs. Its ID is matched exactly by
            ' FindControl lookups and by client script that uses the rendered id.
            Dim ctrl As New HtmlInputHidden()
            Hidden1 = ctrl
            ctrl.TemplateControl = Me
            Dim attrs As IAttributeAccessor = ctrl
            attrs.SetAttribute("type", "hidden")
            ctrl.ID = "Hidden1"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtcramnt() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            txtcramnt = ctrl
            ctrl.TemplateControl = Me
            Dim attrs As IAttributeAccessor = ctrl
            attrs.SetAttribute("type", "text")
            ctrl.ID = "txtcramnt"
            attrs.SetAttribute("style", "width: 92%; text-align: right")
            attrs.SetAttribute("class", "txtreadonly deciml")
            attrs.SetAttribute("autocomplete", "off")
            attrs.SetAttribute("readonly", "readonly")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhidcramt() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            hidcramt = ctrl
            ctrl.TemplateControl = Me
            Dim attrs As IAttributeAccessor = ctrl
            attrs.SetAttribute("type", "hidden")
            ctrl.ID = "hidcramt"
            Return ctrl
        End Function

        ''' <summary>
        ''' chkAllAdvance is a WebControls CheckBox rather than an HTML input, so it takes the page
        ''' theme's skin. ApplyStyleSheetSkin runs before the property sets so that the values
        ''' assigned below win over the skin.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlchkAllAdvance() As CheckBox
            Dim ctrl As New CheckBox()
            chkAllAdvance = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "chkAllAdvance"
            ctrl.Enabled = True
            ' With Visible set to False the checkbox is not rendered at all, so Enabled = True has
            ' no effect in the browser. Its checked state is not posted until server code sets
            ' Visible to True.
            ctrl.Visible = False
            Return ctrl
        End Function

        ''' <summary>
        ''' imgPhoto starts on a placeholder image whose path is relative to the page's folder. Page
        ''' code can replace Src to show a different image.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlimgPhoto() As HtmlImage
            Dim ctrl As New HtmlImage()
            imgPhoto = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "imgPhoto"
            Dim attrs As IAttributeAccessor = ctrl
            attrs.SetAttribute("class", "LGShadow LGBorder")
            ctrl.Src = "../img/nophoto.png"
            attrs.SetAttribute("style", "padding: 4px; border-color: rgb(168, 168, 168); height: 75px; float: right; margin: 5px 5px;")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtdate() As HtmlInputText
            ' txtdate is a read-only banner box. All of its look comes from the inline style, with
            ' no CSS class.
            Dim ctrl As New HtmlInputText()
            txtdate = ctrl
            ctrl.TemplateControl = Me
            Dim attrs As IAttributeAccessor = ctrl
            attrs.SetAttribute("type", "text")
            ctrl.ID = "txtdate"
            attrs.SetAttribute("readonly", "readonly")
            attrs.SetAttribute("style", "float: right; border: none; margin-top: 4px; font-weight: bold; font-size: 14px; text-align: center; background-color: Orange; color: Black; height: 20px; width: 85%;")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtadmdate() As HtmlInputText
            ' txtadmdate shares txtdate's layout and differs only in background and text colour.
            ' It is followed by the hidden input hidAdmit.
            Dim ctrl As New HtmlInputText()
            txtadmdate = ctrl
            ctrl.TemplateControl = Me
            Dim attrs As IAttributeAccessor = ctrl
            attrs.SetAttribute("type", "text")
            ctrl.ID = "txtadmdate"
            attrs.SetAttribute("readonly", "readonly")
            attrs.SetAttribute("style", "float: right; border: none; margin-top: 4px; font-weight: bold; font-size: 14px; text-align: center; background: rgb(169, 16, 16); height: 20px; color: White; width: 85%;")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhidAdmit() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            hidAdmit = ctrl
            ctrl.TemplateControl = Me
            Dim attrs As IAttributeAccessor = ctrl
            attrs.SetAttribute("type", "hidden")
            ctrl.ID = "hidAdmit"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtdisdate() As HtmlInputText
            ' txtdisdate uses the same banner layout with its own colours. It is followed by the
            ' hidden input hidDischarge.
            Dim ctrl As New HtmlInputText()
            txtdisdate = ctrl
            ctrl.TemplateControl = Me
            Dim attrs As IAttributeAccessor = ctrl
            attrs.SetAttribute("type", "text")
            ctrl.ID = "txtdisdate"
            attrs.SetAttribute("readonly", "readonly")
            attrs.SetAttribute("style", "float: right; border: none; margin-top: 4px; font-weight: bold; font-size: 14px; text-align: center; background: rgba(9, 121, 179, 0.97); color: White; height: 20px; width: 85%;")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhidDischarge() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            hidDischarge = ctrl
            ctrl.TemplateControl = Me
            Dim attrs As IAttributeAccessor = ctrl
            attrs.SetAttribute("type", "hidden")
            ctrl.ID = "hidDischarge"
            Return ctrl
        End Function

        ''' <summary>
        ''' rrbtn is a text input styled as a button. Its caption is its Value, readonly stops the
        ''' caption being edited, and the same text is repeated in title as a tooltip. No server
        ''' event handler is attached here.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlrrbtn() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            rrbtn = ctrl
            ctrl.TemplateControl = Me
            Dim attrs As IAttributeAccessor = ctrl
            attrs.SetAttribute("type", "text")
            ctrl.ID = "rrbtn"
            attrs.SetAttribute("readonly", "readonly")
            ctrl.Value = "Room Rent"
            attrs.SetAttribute("class", "NewButton btnStyle")
            attrs.SetAttribute("title", "Room Rent")
            Return ctrl
        End Function

        ''' <summary>
        ''' serbtn follows the same caption-input pattern as rrbtn, with its own Value and title.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlserbtn() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            serbtn = ctrl
            ctrl.TemplateControl = Me
            Dim attrs As IAttributeAccessor = ctrl
            attrs.SetAttribute("type", "text")
            ctrl.ID = "serbtn"
            attrs.SetAttribute("readonly", "readonly")
            ctrl.Value = "Service"
            attrs.SetAttribute("class", "NewButton btnStyle")
            attrs.SetAttribute("title", "Service")
            Return ctrl
        End Function

        ''' <summary>
        ''' visbtn uses the same caption-input setup. Only the ID, Value and title change.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlvisbtn() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            visbtn = ctrl
            ctrl.TemplateControl = Me
            Dim attrs As IAttributeAccessor = ctrl
            attrs.SetAttribute("type", "text")
            ctrl.ID = "visbtn"
            attrs.SetAttribute("readonly", "readonly")
            ctrl.Value = "Visit"
            attrs.SetAttribute("class", "NewButton btnStyle")
            attrs.SetAttribute("title", "Visit")
            Return ctrl
        End Function

        ''' <summary>
        ''' surbtn uses the same caption-input setup, with Surgery as its caption.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlsurbtn() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            surbtn = ctrl
            ctrl.TemplateControl = Me
            Dim attrs As IAttributeAccessor = ctrl
            attrs.SetAttribute("type", "text")
            ctrl.ID = "surbtn"
            attrs.SetAttribute("readonly", "readonly")
            ctrl.Value = "Surgery"
            attrs.SetAttribute("class", "NewButton btnStyle")
            attrs.SetAttribute("title", "Surgery")
            Return ctrl
        End Function

        ''' <summary>
        ''' advbtn uses the same caption-input setup, with Advance as its caption.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControladvbtn() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            advbtn = ctrl
            ctrl.TemplateControl = Me
            Dim attrs As IAttributeAccessor = ctrl
            attrs.SetAttribute("type", "text")
            ctrl.ID = "advbtn"
            attrs.SetAttribute("readonly", "readonly")
            ctrl.Value = "Advance"
            attrs.SetAttribute("class", "NewButton btnStyle")
            attrs.SetAttribute("title", "Advance")
            Return ctrl
        End Function

        ''' <summary>
        ''' phybtn sets title before class, unlike the earlier caption inputs. The order of
        ''' attributes does not change how the control behaves.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlphybtn() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            phybtn = ctrl
            ctrl.TemplateControl = Me
            Dim attrs As IAttributeAccessor = ctrl
            attrs.SetAttribute("type", "text")
            ctrl.ID = "phybtn"
            attrs.SetAttribute("readonly", "readonly")
            ctrl.Value = "Pharmacy Bills"
            attrs.SetAttribute("title", "Pharmacy Bills")
            attrs.SetAttribute("class", "NewButton btnStyle")
            Return ctrl
        End Function

        ''' <summary>
        ''' prcbtn uses the same caption-input setup as phybtn, with its own caption and tooltip.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlprcbtn() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            prcbtn = ctrl
            ctrl.TemplateControl = Me
            Dim attrs As IAttributeAccessor = ctrl
            attrs.SetAttribute("type", "text")
            ctrl.ID = "prcbtn"
            attrs.SetAttribute("readonly", "readonly")
            ctrl.Value = "Procedure Bills"
            attrs.SetAttribute("title", "Procedure Bills")
            attrs.SetAttribute("class", "NewButton btnStyle")
            Return ctrl
        End Function

        ''' <summary>
        ''' chgbtn's tooltip is longer than its caption. With Visible set to False it is left out of
        ''' the output entirely, so client script cannot find it by id unless server code makes it
        ''' visible.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlchgbtn() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            chgbtn = ctrl
            ctrl.TemplateControl = Me
            Dim attrs As IAttributeAccessor = ctrl
            attrs.SetAttribute("type", "text")
            ctrl.ID = "chgbtn"
            attrs.SetAttribute("readonly", "readonly")
            ctrl.Value = "Change Category"
            attrs.SetAttribute("title", "Change Category Name in Print")
            attrs.SetAttribute("class", "NewButton btnStyle")
            ctrl.Visible = False
            Return ctrl
        End Function

        ''' <summary>
        ''' chkCategoryTotal is built only from __BuildControldivCatwiseTotal, which adds it as the
        ''' div's child. When ticked, its checked state posts back with the form.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlchkCategoryTotal() As HtmlInputCheckBox
            Dim ctrl As New HtmlInputCheckBox()
            chkCategoryTotal = ctrl
            Dim attrs As IAttributeAccessor = ctrl
            attrs.SetAttribute("type", "checkbox")
            ctrl.ID = "chkCategoryTotal"
            attrs.SetAttribute("style", "vertical-align: middle;")
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the div that wraps chkCategoryTotal and its label. The LiteralControl pieces
        ''' reproduce the surrounding markup and whitespace.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControldivCatwiseTotal() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("div")
            divCatwiseTotal = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "divCatwiseTotal"
            Dim attrs As IAttributeAccessor = ctrl
            attrs.SetAttribute("style", "display: inline-block;")
            Dim checkBox As HtmlInputCheckBox
            Dim parser As IParserAccessor = ctrl
            ' AddParsedSubObject appends children in call order, so the output is whitespace, then
            ' the checkbox, then the label text.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            checkBox = __BuildControlchkCategoryTotal()
            parser.AddParsedSubObject(checkBox)
            ' The label's for attribute holds the plain server ID. Clicking the text toggles the
            ' box only while the checkbox's rendered id equals "chkCategoryTotal".
            parser.AddParsedSubObject(New LiteralControl(vbCrLf &
                "                                    <label for=""chkCategoryTotal"" style=""cursor: pointer;"">" & vbCrLf &
                "                                        Category wise total</label>" & vbCrLf &
                "                                "))
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the header of the category table as one literal with three fixed pieces and two
        ''' bound slots. It renders static 0, bound 0, static 1, bound 1, static 2, so the bound
        ''' strings land inside the style='...' attributes of the Tax-Cash and Tax-Credit header
        ''' cells.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control11() As DataBoundLiteralControl
            ' The constructor counts must match the indexes used below: static indexes 0 to 2 and
            ' bound indexes 0 to 1. Using any other index would fail at run time.
            Dim literal As New DataBoundLiteralControl(3, 2)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf &
                "                                        <table id=""rptservicesTable"" class=""CommonTable dataTable"" style=""width: 100%"" cellpadding=""0"" cellspacing=""0"">" & vbCrLf &
                "                                                <thead>" & vbCrLf &
                "                                                    <tr>" & vbCrLf &
                "                                                        <th style=""text-align: left; width: 5%;"">" & vbCrLf &
                "                                                            Sl#" & vbCrLf &
                "                                                        </th>" & vbCrLf &
                "                                                        <th style=""text-align: left; width: 15%;"">" & vbCrLf &
                "                                                            Procedure Category" & vbCrLf &
                "                                                        </th>" & vbCrLf &
                "                                                        <th style=""text-align: right; width: 10%;"">" & vbCrLf &
                "                                                            Gross Amount" & vbCrLf &
                "                                                        </th>" & vbCrLf &
                "                                                        <th style=""text-align: right; width: 10%;"">" & vbCrLf &
                "                                                            Discount Amount" & vbCrLf &
                "                                                        </th>" & vbCrLf &
                "                                                        <th style=""text-align: right; width: 10%;"">" & vbCrLf &
                "                                                            Net Amount" & vbCrLf &
                "                                                        </th>" & vbCrLf &
                "                                                    <th width=""10%"" style='")
            literal.SetStaticString(1, "'>" & vbCrLf &
                "                                                            Tax-Cash" & vbCrLf &
                "                                                        </th>" & vbCrLf &
                "                                                    <th width=""10%"" style='")
            literal.SetStaticString(2, "'>" & vbCrLf &
                "                                                            Tax-Credit" & vbCrLf &
                "                                                        </th>" & vbCrLf &
                "                                                        <th style=""text-align: right; width: 10%;"">" & vbCrLf &
                "                                                            Patient Pay" & vbCrLf &
                "                                                        </th>" & vbCrLf &
                "                                                        <th style=""text-align: right; width: 10%;"">" & vbCrLf &
                "                                                            Credit Amount" & vbCrLf &
                "                                                        </th>" & vbCrLf &
                "                                                        <th style=""text-align: right; width: 10%;"">" & vbCrLf &
                "                                                            Package Amount" & vbCrLf &
                "                                                        </th>" & vbCrLf &
                "                                                    </tr>" & vbCrLf &
                "                                                </thead>" & vbCrLf &
                "                                        ")
            ' The bound slots are filled only when DataBinding fires during the enclosing
            ' Repeater's binding. Until then they render nothing, giving style=''.
            AddHandler literal.DataBinding, AddressOf __DataBind__control11
            Return literal
        End Function

        ''' <summary>
        ''' Chooses the style for both tax header cells from hidTaxenabled. The value "N" gives
        ''' style='Display:none', hiding both cells, while any other value, including empty, gives
        ''' style='text-align: right;'. Both slots always receive the same string.
        ''' </summary>
        Public Sub __DataBind__control11(ByVal sender As Object, ByVal e As EventArgs)
            Dim container As RepeaterItem
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            ' The cast requires the literal to sit inside a RepeaterItem. Placed anywhere else,
            ' CType throws InvalidCastException when binding runs.
            container = CType(literal.BindingContainer, RepeaterItem)
            ' IIf evaluates both branches before choosing one, which costs nothing here because
            ' both are constant strings.
            literal.SetDataBoundString(0, Convert.ToString(IIf(hidTaxenabled.Value = "N", "Display:none", "text-align: right;"), CultureInfo.CurrentCulture))
            literal.SetDataBoundString(1, Convert.ToString(IIf(hidTaxenabled.Value = "N", "Display:none", "text-align: right;"), CultureInfo.CurrentCulture))
        End Sub

        ''' <summary>
        ''' Adds a freshly built header literal to the control passed in. Each call creates a new
        ''' literal with its own DataBinding handler, so repeated calls never share bound strings.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control10(ByVal ctrl As Control)
            Dim literal As DataBoundLiteralControl = __BuildControl__control11()
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(literal)
        End Sub

        ''' <summary>
        ''' Builds the start of each data row: two fixed pieces around one bound slot. The slot
        ''' holds the row's class attribute, and the second piece opens the serial-number cell.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control13() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf &
                "                                            <body>" & vbCrLf &
                "                                            <tr ")
            literal.SetStaticString(1, ">" & vbCrLf &
                "                                                <td style=""width: 5%; text-align: left;"">" & vbCrLf &
                "                                                    ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control13
            Return literal
        End Function

        ''' <summary>
        ''' Marks rows with an empty Slno as category totals. For example, Slno "3" renders &lt;tr
        ''' &gt; while an empty Slno renders &lt;tr class='clsCategrytotal'&gt;.
        ''' </summary>
        Public Sub __DataBind__control13(ByVal sender As Object, ByVal e As EventArgs)
            Dim container As RepeaterItem
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            container = CType(literal.BindingContainer, RepeaterItem)
            ' DataItem is read late-bound as Object, so item("Slno") works only for an item with a
            ' default indexer that takes a column name. A missing column fails at run time.
            Dim item As Object = container.DataItem
            literal.SetDataBoundString(0, Convert.ToString(IIf(item("Slno") = "", "class='clsCategrytotal'", ""), CultureInfo.CurrentCulture))
        End Sub

        ''' <summary>
        ''' Builds the read-only serial-number box that follows each row start. Unlike the
        ''' page-level builders, it is not stored in a field, because a separate instance exists in
        ''' every Repeater item.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control14() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            ctrl.TemplateControl = Me
            Dim attrs As IAttributeAccessor = ctrl
            attrs.SetAttribute("type", "text")
            attrs.SetAttribute("readonly", "readonly")
            ' Each RepeaterItem is a naming container, so the repeated ID "tblSLNO" stays unique
            ' within its own item for FindControl.
            ctrl.ID = "tblSLNO"
            attrs.SetAttribute("class", "rptlabel")
            attrs.SetAttribute("style", "text-align: left;")
            ' Value is set only while the item data-binds. On a postback without rebinding, the
            ' box shows whatever it restores from the posted form.
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control14
            Return ctrl
        End Function

        ''' <summary>
        ''' Copies the row's Slno into the box. Category-total rows, which have an empty Slno, get a
        ''' blank box that matches the class set by __DataBind__control13.
        ''' </summary>
        Public Sub __DataBinding__control14(ByVal sender As Object, ByVal e As EventArgs)
            Dim container As RepeaterItem
            Dim ctrl As HtmlInputText = CType(sender, HtmlInputText)
            container = CType(ctrl.BindingContainer, RepeaterItem)
            Dim item As Object = container.DataItem
            ' Convert.ToString renders a numeric Slno such as 12 as "12". CurrentCulture changes
            ' the output only for culture-formatted types such as decimals or dates.
            ctrl.Value = Convert.ToString(item("Slno"), CultureInfo.CurrentCulture)
        End Sub

    End Class
End Namespace
