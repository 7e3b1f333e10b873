Option Strict On
Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
Partial Public Class ip_inpatientbilledit_aspx
    Inherits Global.IP_InpatientBillEdit

    ''' <summary>
    ''' Creates the bill-type drop-down, stores it in the page field cmbtype and returns it
    ''' unattached, so the caller decides where it sits in the control tree. Every builder in this
    ''' class has this shape: create, store in field, set TemplateControl, set ID and attributes,
    ''' return. DebuggerNonUserCode makes the debugger step over these methods.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlcmbtype() As DropDownList
        Dim built As DropDownList
        Dim ctrl As DropDownList = New DropDownList()
        ' The field is assigned before any property is set, so page code that reads cmbtype later
        ' reaches this exact instance. A second call would point the field at a new control that
        ' is not in the tree.
        cmbtype = ctrl
        ctrl.TemplateControl = Me
        ' The theme skin for DropDownList is applied at this point. Values the skin sets for the
        ' same properties are then overwritten by the assignments below.
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "cmbtype"
        ' SetAttribute writes straight into the Attributes collection, so "Mandatory" is rendered
        ' as-is in the HTML class attribute and does not go through CssClass.
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "Mandatory")
        ' AutoPostBack makes any change of selection submit the form at once, so the server
        ' handles the new bill type before the user edits any other field.
        ctrl.AutoPostBack = True
        built = ctrl
        Return built
    End Function

    ''' <summary>
    ''' Builds the bill-number box. It sets the same attributes as most header text boxes below:
    ''' type text, id, a width, the txtreadonly class, autocomplete off and readonly.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtbillno() As HtmlInputText
        Dim built As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        txtbillno = ctrl
        ctrl.TemplateControl = Me
        ' The type attribute is written out explicitly, so the rendered tag always carries
        ' type="text".
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtbillno"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 96%")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "txtreadonly")
        ' Turning autocomplete off stops the browser from offering remembered entries for a field
        ' the user cannot edit anyway.
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        ' A readonly input is still sent with the form, unlike a disabled one. The server can read
        ' the bill number on postback while the user cannot type into it.
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        built = ctrl
        Return built
    End Function

    ''' <summary>
    ''' Same read-only pattern for txtsaln. The width is cut to 10% of its container instead of the
    ''' near-full widths used by the other boxes.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtsaln() As HtmlInputText
        Dim built As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        txtsaln = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtsaln"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "txtreadonly")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 10%")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        built = ctrl
        Return built
    End Function

    ''' <summary>
    ''' Read-only txtname box at 60% width. Its attributes are set in a different order from its
    ''' siblings, but the rendered result is the same because each attribute is keyed by name.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtname() As HtmlInputText
        Dim built As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        txtname = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtname"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "txtreadonly")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 60%")
        built = ctrl
        Return built
    End Function

    ''' <summary>
    ''' Read-only txtage box at 95% width, built exactly like txtbillno apart from id and width.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtage() As HtmlInputText
        Dim built As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        txtage = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtage"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "txtreadonly")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 95%")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        built = ctrl
        Return built
    End Function

    ''' <summary>
    ''' Read-only txtaddress box at 98.6% width. The width matches txtremarks, which is built
    ''' further down.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtaddress() As HtmlInputText
        Dim built As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        txtaddress = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtaddress"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "txtreadonly")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 98.6%")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        built = ctrl
        Return built
    End Function

    ''' <summary>
    ''' Second read-only address box, txtaddress2, at 98% width. It is a separate field, so filling
    ''' one address line does not touch the other.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtaddress2() As HtmlInputText
        Dim built As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        txtaddress2 = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtaddress2"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "txtreadonly")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 98%")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        built = ctrl
        Return built
    End Function

    ''' <summary>
    ''' Read-only txtcategory box at 95% width, following the same attribute pattern.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtcategory() As HtmlInputText
        Dim built As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        txtcategory = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtcategory"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "txtreadonly")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 95%")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        built = ctrl
        Return built
    End Function

    ''' <summary>
    ''' Builds cmbclient as a server-side HTML select with no options. Disabled renders the disabled
    ''' attribute, so the user cannot change it and browsers do not post its value with the form.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlcmbclient() As HtmlSelect
        Dim built As HtmlSelect
        Dim ctrl As HtmlSelect = New HtmlSelect()
        cmbclient = ctrl
        ctrl.TemplateControl = Me
        ctrl.Disabled = True
        ctrl.ID = "cmbclient"
        ' The width is set above 100% here, so the select can render slightly wider than its
        ' container.
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 101%")
        built = ctrl
        Return built
    End Function

    ''' <summary>
    ''' Read-only txtbed box at 95% width, built like the other header text boxes.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtbed() As HtmlInputText
        Dim built As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        txtbed = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtbed"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "txtreadonly")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 95%")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        built = ctrl
        Return built
    End Function

    ''' <summary>
    ''' Read-only txtrefdate box. It is a plain text input, so any date in it is handled as a string
    ''' and no date type or format is enforced here.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtrefdate() As HtmlInputText
        Dim built As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        txtrefdate = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtrefdate"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "txtreadonly")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 95%")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        built = ctrl
        Return built
    End Function

    ''' <summary>
    ''' Read-only txtrefno box at 91% width, a little narrower than its 95% neighbours.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtrefno() As HtmlInputText
        Dim built As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        txtrefno = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtrefno"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "txtreadonly")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 91%")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        built = ctrl
        Return built
    End Function

    ''' <summary>
    ''' Read-only txtcardno box at 95% width, following the same pattern.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtcardno() As HtmlInputText
        Dim built As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        txtcardno = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtcardno"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "txtreadonly")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 95%")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        built = ctrl
        Return built
    End Function

    ''' <summary>
    ''' Despite its name, cmbdoctor is built as a plain text input, not a select. It gets the
    ''' txtwrite class and no readonly or autocomplete attributes, so the user can type into it and
    ''' the browser may suggest remembered values.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlcmbdoctor() As HtmlInputText
        Dim built As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        cmbdoctor = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "cmbdoctor"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "txtwrite")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 98%")
        built = ctrl
        Return built
    End Function

    ''' <summary>
    ''' Builds the ChkStaffCredit checkbox in the disabled state. A disabled checkbox is neither
    ''' clickable nor sent with the form, so the user cannot change its state from the page.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlChkStaffCredit() As HtmlInputCheckBox
        Dim built As HtmlInputCheckBox
        Dim ctrl As HtmlInputCheckBox = New HtmlInputCheckBox()
        ChkStaffCredit = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.ID = "ChkStaffCredit"
        ctrl.Disabled = True
        built = ctrl
        Return built
    End Function

    ''' <summary>
    ''' Read-only txtstfcr box at 95% width, following the same attribute pattern.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtstfcr() As HtmlInputText
        Dim built As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        txtstfcr = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtstfcr"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "txtreadonly")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 95%")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        built = ctrl
        Return built
    End Function

    ''' <summary>
    ''' Builds the editable remarks box with the txtwrite class and no readonly attribute.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtremarks() As HtmlInputText
        Dim built As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        txtremarks = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtremarks"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "txtwrite")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 98.6%")
        ' MaxLength is rendered as the maxlength attribute, so the browser stops typing after 40
        ' characters, for example a 45-character paste is cut to 40.
        ctrl.MaxLength = 40
        built = ctrl
        Return built
    End Function

    ''' <summary>
    ''' Builds txtclaimno. It has the txtwrite class but also readonly: the readonly attribute
    ''' decides whether typing is possible, and the class only affects appearance.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtclaimno() As HtmlInputText
        Dim built As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        txtclaimno = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtclaimno"
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "txtwrite")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 98%")
        built = ctrl
        Return built
    End Function

    ''' <summary>
    ''' Read-only txtapprcode box at 98% width, with autocomplete off.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtapprcode() As HtmlInputText
        Dim built As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        txtapprcode = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtapprcode"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "txtreadonly")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 98%")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        built = ctrl
        Return built
    End Function

    ''' <summary>
    ''' Builds the btapprcode button captioned "Approval". type=button means a click does not submit
    ''' the form by itself.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtapprcode() As HtmlInputButton
        Dim built As HtmlInputButton
        Dim ctrl As HtmlInputButton = New HtmlInputButton()
        btapprcode = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
        ' display: none keeps the button out of the layout. It only appears once its inline style
        ' is changed.
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 60%; display: none")
        ctrl.Value = "Approval"
        ctrl.ID = "btapprcode"
        built = ctrl
        Return built
    End Function

    ''' <summary>
    ''' Builds a label element whose content is a literal child control instead of InnerText.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblInsurance1() As HtmlGenericControl
        Dim built As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("label")
        lblInsurance1 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "lblInsurance1"
        Dim parser As IParserAccessor = ctrl
        ' The leading line break and indentation are sent to the browser as-is, and the browser
        ' collapses them into one space before "Insurance".
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                Insurance"))
        built = ctrl
        Return built
    End Function

    ''' <summary>
    ''' Builds the "Scheme" caption label in the same way as lblInsurance1.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblSchme() As HtmlGenericControl
        Dim built As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("label")
        lblSchme = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "lblSchme"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                Scheme"))
        built = ctrl
        Return built
    End Function

    ''' <summary>
    ''' This label's only content is whitespace, so it renders as an empty-looking label. Setting
    ''' InnerText or InnerHtml on it replaces this literal child.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblinsurance() As HtmlGenericControl
        Dim built As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("label")
        lblinsurance = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "lblinsurance"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
        built = ctrl
        Return built
    End Function

    ''' <summary>
    ''' Whitespace-only label like lblinsurance, but it also carries the ClsIPScheme class, so
    ''' styles or script that target that class can find it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblscheme() As HtmlGenericControl
        Dim built As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("label")
        lblscheme = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "lblscheme"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "ClsIPScheme")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
        built = ctrl
        Return built
    End Function

    ''' <summary>
    ''' Builds the "Policy" caption label. Its ID ends in a double y, which keeps it distinct from
    ''' the lblpolicy value label below.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblpolicyy() As HtmlGenericControl
        Dim built As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("label")
        lblpolicyy = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "lblpolicyy"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                Policy"))
        built = ctrl
        Return built
    End Function

    ''' <summary>
    ''' Whitespace-only value label lblpolicy. The autocomplete attribute is rendered on the label
    ''' element exactly as given.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblpolicy() As HtmlGenericControl
        Dim built As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("label")
        lblpolicy = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "lblpolicy"
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
        built = ctrl
        Return built
    End Function

    ''' <summary>
    ''' Builds the "Policy/Card No" caption label, using a literal child like the other caption
    ''' labels.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblpolicyNum() As HtmlGenericControl
        Dim built As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("label")
        lblpolicyNum = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "lblpolicyNum"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                Policy/Card No"))
        built = ctrl
        Return built
    End Function

    ''' <summary>
    ''' Whitespace-only value label lblpolicyNo. Like lblpolicy, it renders blank until its content
    ''' is replaced.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblpolicyNo() As HtmlGenericControl
        Dim built As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("label")
        lblpolicyNo = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "lblpolicyNo"
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
        built = ctrl
        Return built
    End Function

    ''' <summary>
    ''' Builds Cmbdiscount as an enabled HTML select. No options are added here, so it renders empty
    ''' unless items are added before rendering.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlCmbdiscount() As HtmlSelect
        Dim built As HtmlSelect
        Dim ctrl As HtmlSelect = New HtmlSelect()
        Cmbdiscount = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "Cmbdiscount"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 99.5%")
        built = ctrl
        Return built
    End Function

    ''' <summary>
    ''' Builds the "Cancelled" notice label in bold red 14px text. It starts hidden through inline
    ''' display: none, so showing it means changing that style.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblcancel() As HtmlGenericControl
        Dim built As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("label")
        lblcancel = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "lblcancel"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "font-size: 14px; display: none; font-weight: bold; color: Red")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                Cancelled"))
        built = ctrl
        Return built
    End Function

    ''' <summary>
    ''' Builds the lalpackamnt label with the DBisplay class and red text. Its starting content is
    ''' ".00" after collapsed whitespace.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllalpackamnt() As HtmlGenericControl
        Dim built As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("label")
        lalpackamnt = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "lalpackamnt"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "DBisplay")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 98%; margin-left: 1%; color: Red")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                .00"))
        built = ctrl
        Return built
    End Function

    ''' <summary>
    ''' Read-only, right-aligned txtnetamount box. The class value holds two classes separated by a
    ''' space, txtreadonly and deciml, so rules for either class apply to it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtnetamount() As HtmlInputText
        Dim built As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        txtnetamount = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtnetamount"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 92%; text-align: right")
        ' This class string is repeated on each amount box down to txtcopaymnt, so script or CSS
        ' that selects on deciml reaches all of them together.
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "txtreadonly deciml")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        built = ctrl
        Return built
    End Function

    ''' <summary>
    ''' Read-only right-aligned amount box txttotstld, set up exactly like txtnetamount apart from
    ''' its id.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxttotstld() As HtmlInputText
        Dim built As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        txttotstld = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txttotstld"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 92%; text-align: right")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "txtreadonly deciml")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        built = ctrl
        Return built
    End Function

    ''' <summary>
    ''' Read-only right-aligned amount box txtnoninsured, set up like txtnetamount.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtnoninsured() As HtmlInputText
        Dim built As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        txtnoninsured = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtnoninsured"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 92%; text-align: right")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "txtreadonly deciml")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        built = ctrl
        Return built
    End Function

    ''' <summary>
    ''' Read-only right-aligned amount box txtinsured, set up like txtnetamount.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtinsured() As HtmlInputText
        Dim built As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        txtinsured = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtinsured"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 92%; text-align: right")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "txtreadonly deciml")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        built = ctrl
        Return built
    End Function

    ''' <summary>
    ''' Read-only right-aligned amount box txtcopaymnt, the last of the five boxes that share the
    ''' txtreadonly deciml classes.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtcopaymnt() As HtmlInputText
        Dim built As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        txtcopaymnt = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtcopaymnt"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 92%; text-align: right")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "txtreadonly deciml")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        built = ctrl
        Return built
    End Function

    ''' <summary>
    ''' Builds the visible "Apply to credit amount" button. Because it is type=button, clicking it
    ''' does not submit the form by itself.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnatc() As HtmlInputButton
        Dim built As HtmlInputButton
        Dim ctrl As HtmlInputButton = New HtmlInputButton()
        btnatc = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 95%;")
        ctrl.Value = "Apply to credit amount"
        ctrl.ID = "btnatc"
        built = ctrl
        Return built
    End Function
End Class
End Namespace
