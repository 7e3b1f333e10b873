' Builds the procedure-billing part of the inpatient bill edit page and a header literal for a
' refund table. __BuildControlUpdatePanel4 creates UpdatePanel4 and gives it a content template,
' __BuildControl__control186. That template lays out the procedure bill div, a hidden field, the
' rptLabBillBottom repeater and the Save button, then adds a closing literal. The repeater's item
' and footer templates build one table row per data item plus a footer entry row, and their image
' buttons send EditItem, DeleteItem, AddRow and ClearItem commands through the repeater's
' ItemCommand. ItemCommand is registered as an async postback trigger of UpdatePanel4. The fields
' rptLabBillBottom, btnLabSave and UpdatePanel4 are assigned as their controls are built, and the
' tax header reads hidTaxenabled at data-binding time.
Imports System.Globalization
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls

Namespace ASP
    Partial Public Class ip_inpatientbilledit_aspx
        Inherits Global.IP_InpatientBillEdit

        ''' <summary>
        ''' Creates the per-row edit button. Its CommandName "EditItem" is what the repeater's
        ''' ItemCommand sees. Its CommandArgument stays empty here and is filled in by the
        ''' DataBinding handler, because the row's data item only exists during binding.
        ''' ApplyStyleSheetSkin runs before the explicit properties, so values set below override
        ''' any stylesheet-theme skin.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control249() As ImageButton
            Dim result As ImageButton
            Dim button As New ImageButton()
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ImageUrl = "../Img/Edit.png"
            ' The style goes in as a raw attribute through IAttributeAccessor rather than through
            ' ControlStyle, so it is rendered as-is next to the NewButton CSS class.
            CType(button, IAttributeAccessor).SetAttribute("Style", "padding: 2px; cursor: pointer; margin-top: 0px;")
            button.CommandName = "EditItem"
            button.CssClass = "NewButton"
            ' Every row gets the same ID "imgEdit". The RepeaterItem is a naming container, so
            ' rendered client IDs still differ per row, and FindControl("imgEdit") on a given item
            ' returns that row's button.
            button.ID = "imgEdit"
            button.ToolTip = "EditItem"
            ' Without this handler the button would post back with an empty CommandArgument, and
            ' the ItemCommand handler could not tell which row was clicked.
            AddHandler button.DataBinding, AddressOf __DataBinding__control249
            result = button
            Return result
        End Function

        ''' <summary>
        ''' Runs once per row when rptLabBillBottom binds. It copies the row's Slno value into
        ''' CommandArgument, so a row bound from Slno 7 posts back with e.CommandArgument = "7".
        ''' Convert.ToString turns Nothing or DBNull into an empty string rather than throwing.
        ''' </summary>
        Public Sub __DataBinding__control249(sender As Object, e As EventArgs)
            Dim container As RepeaterItem
            Dim button As ImageButton = CType(sender, ImageButton)
            ' The cast assumes the button sits directly in a repeater item template. Placed
            ' anywhere else, BindingContainer is not a RepeaterItem and binding throws
            ' InvalidCastException.
            container = CType(button.BindingContainer, RepeaterItem)
            ' DataItem is typed Object, so ("Slno") is a late-bound default-property lookup. It
            ' works for a DataRowView or any item with a string-indexed default member whose
            ' column is named Slno.
            button.CommandArgument = Convert.ToString(container.DataItem("Slno"), CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Creates the per-row delete button, built the same way as the edit button but with
        ''' CommandName "DeleteItem" and ID "imgDelete". Both buttons therefore carry the same Slno
        ''' argument, and only CommandName distinguishes an edit from a delete.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control250() As ImageButton
            Dim result As ImageButton
            Dim button As New ImageButton()
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ImageUrl = "../Img/Clear.png"
            CType(button, IAttributeAccessor).SetAttribute("Style", "padding: 2px; cursor: pointer; margin-top: 0px;")
            button.CommandName = "DeleteItem"
            button.CssClass = "NewButton"
            button.ID = "imgDelete"
            button.ToolTip = "Delete Item"
            AddHandler button.DataBinding, AddressOf __DataBinding__control250
            result = button
            Return result
        End Function

        ''' <summary>
        ''' Mirrors the edit button's binding. It reads the same Slno column, so renaming that
        ''' column means changing both handlers.
        ''' </summary>
        Public Sub __DataBinding__control250(sender As Object, e As EventArgs)
            Dim container As RepeaterItem
            Dim button As ImageButton = CType(sender, ImageButton)
            container = CType(button.BindingContainer, RepeaterItem)
            button.CommandArgument = Convert.ToString(container.DataItem("Slno"), CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Item template of rptLabBillBottom, invoked once per RepeaterItem with __ctrl being that
        ''' item. Controls are appended strictly in sequence. The literals between them carry the
        ''' closing and opening td tags, so moving a control or literal shifts values into the wrong
        ''' column. The row starts with the data-bound literal from __BuildControl__control225 and
        ''' ends with a literal that closes the row.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control224(__ctrl As Control)
            Dim rowStart As DataBoundLiteralControl = __BuildControl__control225()
            Dim hidden9, hidden10, hidden11, hidden12, hidden13 As HtmlInputHidden
            Dim label1, label2, label3, label4, label5 As Label
            Dim hidden1 As HtmlInputHidden
            Dim label6, label7, label8 As Label
            Dim check1, check2 As CheckBox
            Dim editButton, deleteButton As ImageButton
            Dim hidden2, hidden3, hidden4, hidden5, hidden6, hidden7, hidden8 As HtmlInputHidden
            ' AddParsedSubObject on a Control appends the object to its Controls collection, so
            ' call order here equals render order.
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(rowStart)
            ' Thirteen hidden inputs, hidden1 to hidden13, are placed one after another in the
            ' same cell. Only whitespace literals separate them, and the first </td> comes after
            ' the last one.
            hidden1 = __BuildControl__control226()
            parser.AddParsedSubObject(hidden1)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            hidden2 = __BuildControl__control227()
            parser.AddParsedSubObject(hidden2)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            hidden3 = __BuildControl__control228()
            parser.AddParsedSubObject(hidden3)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            hidden4 = __BuildControl__control229()
            parser.AddParsedSubObject(hidden4)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            hidden5 = __BuildControl__control230()
            parser.AddParsedSubObject(hidden5)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            hidden6 = __BuildControl__control231()
            parser.AddParsedSubObject(hidden6)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            hidden7 = __BuildControl__control232()
            parser.AddParsedSubObject(hidden7)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            hidden8 = __BuildControl__control233()
            parser.AddParsedSubObject(hidden8)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            hidden9 = __BuildControl__control234()
            parser.AddParsedSubObject(hidden9)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            hidden10 = __BuildControl__control235()
            parser.AddParsedSubObject(hidden10)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            hidden11 = __BuildControl__control236()
            parser.AddParsedSubObject(hidden11)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            hidden12 = __BuildControl__control237()
            parser.AddParsedSubObject(hidden12)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            hidden13 = __BuildControl__control238()
            parser.AddParsedSubObject(hidden13)
            ' Closes the hidden-field cell and opens a 20%-wide, left-aligned cell for label1.
            ' label2 then gets a 5% cell, and label3 through label8 get right-aligned cells of 8%,
            ' 3%, 10%, 10%, 5% and 10%.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td width=""20%"">" & vbCrLf & "                                        "))
            label1 = __BuildControl__control239()
            parser.AddParsedSubObject(label1)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td width=""5%"">" & vbCrLf & "                                        "))
            label2 = __BuildControl__control240()
            parser.AddParsedSubObject(label2)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td width=""8%"" style=""text-align: right;"">" & vbCrLf & "                                        "))
            label3 = __BuildControl__control241()
            parser.AddParsedSubObject(label3)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td width=""3%"" style=""text-align: right;"">" & vbCrLf & "                                        "))
            label4 = __BuildControl__control242()
            parser.AddParsedSubObject(label4)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td width=""10%"" style=""text-align: right;"">" & vbCrLf & "                                        "))
            label5 = __BuildControl__control243()
            parser.AddParsedSubObject(label5)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td width=""10%"" style=""text-align: right;"">" & vbCrLf & "                                        "))
            label6 = __BuildControl__control244()
            parser.AddParsedSubObject(label6)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td width=""5%"" style=""text-align: right;"">" & vbCrLf & "                                        "))
            label7 = __BuildControl__control245()
            parser.AddParsedSubObject(label7)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td width=""10%"" style=""text-align: right;"">" & vbCrLf & "                                        "))
            label8 = __BuildControl__control246()
            parser.AddParsedSubObject(label8)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td width=""2%"">" & vbCrLf & "                                        "))
            ' The two checkboxes and the two image buttons each get a 2% cell, so the row's last
            ' four cells take 8% of the width together.
            check1 = __BuildControl__control247()
            parser.AddParsedSubObject(check1)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td width=""2%"">" & vbCrLf & "                                        "))
            check2 = __BuildControl__control248()
            parser.AddParsedSubObject(check2)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td width=""2%"">" & vbCrLf & "                                        "))
            ' The buttons are added after the checkboxes, so the edit and delete controls render
            ' as the row's final two cells.
            editButton = __BuildControl__control249()
            parser.AddParsedSubObject(editButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td width=""2%"">" & vbCrLf & "                                        "))
            deleteButton = __BuildControl__control250()
            parser.AddParsedSubObject(deleteButton)
            ' Closes the last cell and the row. Whatever else this literal emits is emitted once
            ' per item, because the template runs for every row.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                </tr>" & vbCrLf & "                            </body>" & vbCrLf & "                        "))
        End Sub

        ''' <summary>
        ''' Footer description label, rendered empty until page code sets its Text.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control252() As Label
            Dim result As Label
            Dim label As New Label()
            label.TemplateControl = Me
            label.ApplyStyleSheetSkin(Me)
            label.ID = "lblFooterDesc"
            label.Text = ""
            result = label
            Return result
        End Function

        ''' <summary>
        ''' Footer hidden field hidFootSlNo, shares the description cell with the label and
        ''' hidFootBmcSlno. Its value is posted back with the form.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control253() As HtmlInputHidden
            Dim result As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidFootSlNo"
            result = hidden
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control254() As HtmlInputHidden
            Dim result As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidFootBmcSlno"
            result = hidden
            Return result
        End Function

        ''' <summary>
        ''' Footer quantity box. The disabled attribute is written as raw HTML rather than through
        ''' Enabled. Browsers leave disabled inputs out of the form post, so a value written here by
        ''' client script does not reach the server on postback.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control255() As TextBox
            Dim result As TextBox
            Dim textBox As New TextBox()
            textBox.TemplateControl = Me
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "txtFooterQty"
            CType(textBox, IAttributeAccessor).SetAttribute("disabled", "true")
            result = textBox
            Return result
        End Function

        ''' <summary>
        ''' Footer rate box, right-aligned and disabled in the same raw-attribute way as the
        ''' quantity box, so its client-side value is not posted either.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control256() As TextBox
            Dim result As TextBox
            Dim textBox As New TextBox()
            textBox.TemplateControl = Me
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "txtFooterRate"
            CType(textBox, IAttributeAccessor).SetAttribute("Style", "text-align: right;")
            CType(textBox, IAttributeAccessor).SetAttribute("disabled", "true")
            result = textBox
            Return result
        End Function

        ''' <summary>
        ''' Footer discount box. It and txtFooterCoPercent are the only footer text boxes without
        ''' the disabled attribute, so they are the only footer text inputs whose typed values are
        ''' posted back.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control257() As TextBox
            Dim result As TextBox
            Dim textBox As New TextBox()
            textBox.TemplateControl = Me
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "txtFooterDis"
            CType(textBox, IAttributeAccessor).SetAttribute("Style", "text-align: right;")
            result = textBox
            Return result
        End Function

        ''' <summary>
        ''' Footer discount-amount box, disabled like the quantity and rate boxes.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control258() As TextBox
            Dim result As TextBox
            Dim textBox As New TextBox()
            textBox.TemplateControl = Me
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "txtFooterDisAmnt"
            CType(textBox, IAttributeAccessor).SetAttribute("Style", "text-align: right;")
            CType(textBox, IAttributeAccessor).SetAttribute("disabled", "true")
            result = textBox
            Return result
        End Function

        ''' <summary>
        ''' Footer amount box. The attribute order differs from the rate box, but the result is the
        ''' same: disabled and right-aligned.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control259() As TextBox
            Dim result As TextBox
            Dim textBox As New TextBox()
            textBox.TemplateControl = Me
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "txtFooterAmount"
            CType(textBox, IAttributeAccessor).SetAttribute("disabled", "true")
            CType(textBox, IAttributeAccessor).SetAttribute("Style", "text-align: right;")
            result = textBox
            Return result
        End Function

        ''' <summary>
        ''' Footer co-payment percentage box, right-aligned and left enabled, so user input here is
        ''' posted back.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control260() As TextBox
            Dim result As TextBox
            Dim textBox As New TextBox()
            textBox.TemplateControl = Me
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "txtFooterCoPercent"
            CType(textBox, IAttributeAccessor).SetAttribute("Style", "text-align: right;")
            result = textBox
            Return result
        End Function

        ''' <summary>
        ''' Footer co-payment box, disabled, so a value computed into it on the client is not
        ''' submitted.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control261() As TextBox
            Dim result As TextBox
            Dim textBox As New TextBox()
            textBox.TemplateControl = Me
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "txtFooterCoPaymnt"
            CType(textBox, IAttributeAccessor).SetAttribute("disabled", "true")
            CType(textBox, IAttributeAccessor).SetAttribute("Style", "text-align: right;")
            result = textBox
            Return result
        End Function

        ''' <summary>
        ''' Footer scheme checkbox. It shares its cell with the hidden HidFooterScheme that follows
        ''' it.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control262() As CheckBox
            Dim result As CheckBox
            Dim checkBox As New CheckBox()
            checkBox.TemplateControl = Me
            checkBox.ApplyStyleSheetSkin(Me)
            checkBox.ID = "cbFooterScheme"
            result = checkBox
            Return result
        End Function

        ''' <summary>
        ''' Hidden field built right after cbFooterScheme and placed in the same cell.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control263() As HtmlInputHidden
            Dim result As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "HidFooterScheme"
            result = hidden
            Return result
        End Function

        ''' <summary>
        ''' Footer package checkbox, built with no extra attributes.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control264() As CheckBox
            Dim result As CheckBox
            Dim checkBox As New CheckBox()
            checkBox.TemplateControl = Me
            checkBox.ApplyStyleSheetSkin(Me)
            checkBox.ID = "cbFooterPackage"
            result = checkBox
            Return result
        End Function

        ''' <summary>
        ''' Footer add button. CommandName "AddRow" reaches the repeater's ItemCommand like the row
        ''' buttons. No DataBinding handler is attached, so its CommandArgument is always empty and
        ''' the handler can only identify it by CommandName. TabIndex 8 gives it an explicit
        ''' keyboard tab position.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control265() As ImageButton
            Dim result As ImageButton
            Dim button As New ImageButton()
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ImageUrl = "../Img/OK.png"
            CType(button, IAttributeAccessor).SetAttribute("Style", "padding: 2px")
            button.CommandName = "AddRow"
            button.TabIndex = CShort(8)
            button.CssClass = "NewButton"
            button.ID = "imgAdd"
            button.ToolTip = "Add Item"
            result = button
            Return result
        End Function

        ''' <summary>
        ''' Footer clear button. It uses the same image as the row delete button but sends
        ''' "ClearItem", so an ItemCommand handler can tell clearing the entry row apart from
        ''' deleting a data row.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control266() As ImageButton
            Dim result As ImageButton
            Dim button As New ImageButton()
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ImageUrl = "../Img/Clear.png"
            CType(button, IAttributeAccessor).SetAttribute("Style", "padding: 2px; cursor: pointer;")
            button.CommandName = "ClearItem"
            button.CssClass = "NewButton"
            button.ID = "imgclear"
            button.ToolTip = "Clear Item"
            result = button
            Return result
        End Function

        ''' <summary>
        ''' Footer template of rptLabBillBottom, built once for the single footer item. Its row has
        ''' thirteen cells: an empty first cell, then a cell holding the description label and two
        ''' hidden fields, then one cell each for the seven text boxes, two checkboxes and two
        ''' buttons. Counting from the description cell, those twelve cells follow the same order as
        ''' the item row's twelve cells after its hidden-field cell.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control251(__ctrl As Control)
            Dim descLabel As Label
            Dim coPaymentBox As TextBox
            Dim schemeCheck As CheckBox
            Dim schemeHidden As HtmlInputHidden
            Dim packageCheck As CheckBox
            Dim addButton, clearButton As ImageButton
            Dim slNoHidden, bmcSlNoHidden As HtmlInputHidden
            Dim qtyBox, rateBox, disBox, disAmountBox, amountBox, coPercentBox As TextBox
            Dim parser As IParserAccessor = __ctrl
            ' The row is given the literal id "footer". The repeater has one footer, so this id
            ' appears once per rendering of rptLabBillBottom.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            <tr id=""footer"">" & vbCrLf & "                                <td>" & vbCrLf & "                                </td>" & vbCrLf & "                                <td>" & vbCrLf & "                                    "))
            descLabel = __BuildControl__control252()
            parser.AddParsedSubObject(descLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            slNoHidden = __BuildControl__control253()
            parser.AddParsedSubObject(slNoHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            bmcSlNoHidden = __BuildControl__control254()
            parser.AddParsedSubObject(bmcSlNoHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td>" & vbCrLf & "                                    " & vbCrLf & "                                    "))
            qtyBox = __BuildControl__control255()
            parser.AddParsedSubObject(qtyBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td style=""text-align: right;"">" & vbCrLf & "                                    " & vbCrLf & "                                    "))
            rateBox = __BuildControl__control256()
            parser.AddParsedSubObject(rateBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td style=""text-align: right;"">" & vbCrLf & "                                    "))
            disBox = __BuildControl__control257()
            parser.AddParsedSubObject(disBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td style=""text-align: right;"">" & vbCrLf & "                                    " & vbCrLf & "                                    "))
            disAmountBox = __BuildControl__control258()
            parser.AddParsedSubObject(disAmountBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td style=""text-align: right;"">" & vbCrLf & "                                    " & vbCrLf & "                                    "))
            amountBox = __BuildControl__control259()
            parser.AddParsedSubObject(amountBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td style=""text-align: right;"">" & vbCrLf & "                                    " & vbCrLf & "                                    "))
            coPercentBox = __BuildControl__control260()
            parser.AddParsedSubObject(coPercentBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td style=""text-align: right;"">" & vbCrLf & "                                    " & vbCrLf & "                                    "))
            coPaymentBox = __BuildControl__control261()
            parser.AddParsedSubObject(coPaymentBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td>" & vbCrLf & "                                    "))
            schemeCheck = __BuildControl__control262()
            parser.AddParsedSubObject(schemeCheck)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            schemeHidden = __BuildControl__control263()
            parser.AddParsedSubObject(schemeHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td>" & vbCrLf & "                                    "))
            packageCheck = __BuildControl__control264()
            parser.AddParsedSubObject(packageCheck)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td>" & vbCrLf & "                                    "))
            addButton = __BuildControl__control265()
            parser.AddParsedSubObject(addButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td>" & vbCrLf & "                                    "))
            clearButton = __BuildControl__control266()
            parser.AddParsedSubObject(clearButton)
            ' This literal closes the footer row and also the </table> element, so the repeater's
            ' header and item markup must supply the matching opening table tag.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                            </tr>" & vbCrLf & "                            </table>" & vbCrLf & "                        "))
        End Sub

        ''' <summary>
        ''' Assigns the page field rptLabBillBottom before configuring the repeater, so page code
        ''' works with this exact instance. Each template is a delegate wrapped in
        ''' CompiledTemplateBuilder and runs when the repeater creates that item, either on DataBind
        ''' or when items are rebuilt from view state. No AlternatingItemTemplate is set, so the
        ''' Repeater uses the item template for alternating rows too.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlrptLabBillBottom() As Repeater
            Dim result As Repeater
            Dim repeater As New Repeater()
            rptLabBillBottom = repeater
            repeater.TemplateControl = Me
            repeater.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control223))
            repeater.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control224))
            repeater.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control251))
            repeater.ID = "rptLabBillBottom"
            result = repeater
            Return result
        End Function

        ''' <summary>
        ''' Save button, also stored in the btnLabSave field. Visible = False means the server
        ''' renders no HTML for it at all, so client script cannot find it until server code sets
        ''' Visible to True.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnLabSave() As Button
            Dim result As Button
            Dim button As New Button()
            btnLabSave = button
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ID = "btnLabSave"
            CType(button, IAttributeAccessor).SetAttribute("class", "NewButton")
            button.Text = "Save"
            CType(button, IAttributeAccessor).SetAttribute("Style", "width: 100px;")
            button.Visible = False
            result = button
            Return result
        End Function

        ''' <summary>
        ''' Content template of UpdatePanel4. It builds the procedure bill div, then static divs,
        ''' then DivLabBtm holding HidRptLabBottomEdit and rptLabBillBottom, then DivLabOpt holding
        ''' the Save button. DivLabBtm carries inline visibility:hidden and display:none, so the
        ''' repeater's table is rendered but not shown until that style is changed.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control186(__ctrl As Control)
            Dim procedureBillDiv As HtmlGenericControl
            Dim bottomEditHidden As HtmlInputHidden
            Dim bottomRepeater As Repeater
            Dim saveButton As Button
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            procedureBillDiv = __BuildControldivProcedureBill()
            parser.AddParsedSubObject(procedureBillDiv)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <div id=""DvLabTopToatal"">" & vbCrLf & "                </div>" & vbCrLf & "                <div class=""Clear"">" & vbCrLf & "                </div>" & vbCrLf & "                <div id=""DivLabBtm"" style=""margin-top: 2%; visibility: hidden;display:none;"">" & vbCrLf & "                    "))
            bottomEditHidden = __BuildControlHidRptLabBottomEdit()
            parser.AddParsedSubObject(bottomEditHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            bottomRepeater = __BuildControlrptLabBillBottom()
            parser.AddParsedSubObject(bottomRepeater)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </div>" & vbCrLf & "                <div class=""Clear"">" & vbCrLf & "                </div>" & vbCrLf & "                <div id=""DivLabOpt"" style=""text-align: right;"">" & vbCrLf & "                    "))
            saveButton = __BuildControlbtnLabSave()
            parser.AddParsedSubObject(saveButton)
            ' The remaining static markup comes from the page's string resource at the given
            ' offset and length instead of an inline string. Editing markup around it means that
            ' resource must stay in step.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(155488, 348, True))
        End Sub

        ''' <summary>
        ''' Tells UpdatePanel4 to refresh asynchronously when rptLabBillBottom raises ItemCommand,
        ''' which every EditItem, DeleteItem, AddRow and ClearItem click produces. ControlID is
        ''' matched by the string ID, so renaming the repeater also requires changing this value.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control268() As AsyncPostBackTrigger
            Dim result As AsyncPostBackTrigger
            Dim trigger As New AsyncPostBackTrigger()
            trigger.ControlID = "rptLabBillBottom"
            trigger.EventName = "ItemCommand"
            result = trigger
            Return result
        End Function

        ''' <summary>
        ''' Fills the panel's trigger collection. It runs while the panel is being built, so the
        ''' trigger is registered before the panel is returned and added to the page.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control267(__ctrl As UpdatePanelTriggerCollection)
            Dim trigger As AsyncPostBackTrigger = __BuildControl__control268()
            __ctrl.Add(trigger)
        End Sub

        ''' <summary>
        ''' Stores the panel in UpdatePanel4 and sets its content template and trigger. UpdateMode
        ''' is left at its default of Always, so this panel's content is refreshed on any async
        ''' postback of the page, not only on the repeater's ItemCommand.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlUpdatePanel4() As UpdatePanel
            Dim result As UpdatePanel
            Dim panel As New UpdatePanel()
            UpdatePanel4 = panel
            panel.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control186))
            panel.ID = "UpdatePanel4"
            __BuildControl__control267(panel.Triggers)
            result = panel
            Return result
        End Function

        ''' <summary>
        ''' Header literal for the tblRefund table. A DataBoundLiteralControl(3, 2) interleaves
        ''' three static strings with two data-bound strings, rendering static0, bound0, static1,
        ''' bound1, static2. Each static string ends with &lt;th style=' and the next one begins
        ''' with '&gt;, so each bound string lands inside the style attribute of the Tax-Cash or
        ''' Tax-Credit header.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control271() As DataBoundLiteralControl
            Dim result As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(3, 2)
            literal.TemplateControl = Me
            ' Opens the table and the header row with eleven 2%-wide header cells in total. Six of
            ' them come before the first data-bound style: Bill#, Bill Date, Gross Amount,
            ' Discount, Net Amount and Co-Payment.
            literal.SetStaticString(0, vbCrLf & "                            <table id=""tblRefund"" style=""width: 100%;"" class=""CommonTable"" cellpadding=""0"" cellspacing=""0"">" & vbCrLf &
                "                                <thead>" & vbCrLf &
                "                                    <tr>" & vbCrLf &
                "                                        <th style=""width: 2%; text-align: left;"">" & vbCrLf &
                "                                            Bill#" & vbCrLf &
                "                                        </th>" & vbCrLf &
                "                                        <th style=""width: 2%; text-align: left;"">" & vbCrLf &
                "                                            Bill Date" & vbCrLf &
                "                                        </th>" & vbCrLf &
                "                                        <th style=""width: 2%; text-align: right;"">" & vbCrLf &
                "                                            Gross Amount" & vbCrLf &
                "                                        </th>" & vbCrLf &
                "                                        <th style=""width: 2%; text-align: right;"">" & vbCrLf &
                "                                            Discount" & vbCrLf &
                "                                        </th>" & vbCrLf &
                "                                        <th style=""width: 2%; text-align: right;"">" & vbCrLf &
                "                                            Net Amount" & vbCrLf &
                "                                        </th>" & vbCrLf &
                "                                        <th style=""width: 2%; text-align: right;"">" & vbCrLf &
                "                                            Co-Payment" & vbCrLf &
                "                                        </th>" & vbCrLf &
                "                                        <th style='")
            ' Closes the Tax-Cash header's style attribute and opens the style attribute of the
            ' Tax-Credit header.
            literal.SetStaticString(1, "'>" & vbCrLf &
                "                                            Tax-Cash" & vbCrLf &
                "                                        </th>" & vbCrLf &
                "                                        <th style='")
            ' Finishes the header with Patient Payable, Credit Amount and Billing Outlet and
            ' closes thead. With both tax columns hidden, nine of the eleven headers remain
            ' visible.
            literal.SetStaticString(2, "'>" & vbCrLf &
                "                                            Tax-Credit" & vbCrLf &
                "                                        </th>" & vbCrLf &
                "                                        <th style=""width: 2%; text-align: right;"">" & vbCrLf &
                "                                            Patient Payable" & vbCrLf &
                "                                        </th>" & vbCrLf &
                "                                        <th style=""width: 2%; text-align: right;"">" & vbCrLf &
                "                                            Credit Amount" & vbCrLf &
                "                                        </th>" & vbCrLf &
                "                                        <th style=""width: 2%; text-align: left;"">" & vbCrLf &
                "                                            Billing Outlet" & vbCrLf &
                "                                        </th>" & vbCrLf &
                "                                    </tr>" & vbCrLf &
                "                                </thead>" & vbCrLf &
                "                        ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control271
            result = literal
            Return result
        End Function

        ''' <summary>
        ''' Fills the two style slots when the enclosing repeater binds. hidTaxenabled is read at
        ''' that moment, so a value set later in the same request has no effect unless the repeater
        ''' is bound again.
        ''' </summary>
        Public Sub __DataBind__control271(sender As Object, e As EventArgs)
            Dim container As RepeaterItem
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            container = CType(literal.BindingContainer, RepeaterItem)
            ' If hidTaxenabled is "N", Tax-Cash gets Display:none. Any other value, including an
            ' empty one, gives it width:2%;text-align: right; and leaves the column visible.
            literal.SetDataBoundString(0, Convert.ToString(IIf(hidTaxenabled.Value = "N", "Display:none", "width:2%;text-align: right;"), CultureInfo.CurrentCulture))
            ' Applies the same test to Tax-Credit, so the two tax columns are always shown or
            ' hidden together.
            literal.SetDataBoundString(1, Convert.ToString(IIf(hidTaxenabled.Value = "N", "Display:none", "width:2%;text-align: right;"), CultureInfo.CurrentCulture))
        End Sub

    End Class
End Namespace
