Option Strict On
Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
Partial Public Class ip_inpatientbilledit_aspx
    Inherits Global.IP_InpatientBillEdit

    ''' <summary>
    ''' Builds the hidempcode hidden input. It stores the instance in the page field before
    ''' configuring it, so any page code that reads hidempcode.Value works on this same object. The
    ''' DebuggerNonUserCode attribute makes the debugger step over the method. Every hidden-input
    ''' builder in this class follows the same steps: construct, bind the field, set the owner, mark
    ''' the type, set the ID and return.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlhidempcode() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        ' The field must be assigned. Without it, handlers that touch hidempcode would hit Nothing
        ' even though the element still renders.
        hidempcode = ctrl
        ' Setting TemplateControl to Me makes this page the owning template, which the control
        ' uses when it resolves template-relative paths.
        ctrl.TemplateControl = Me
        ' HtmlInputHidden already renders type="hidden". Setting the attribute through
        ' IAttributeAccessor stores it the way a markup attribute is stored, so the rendered tag
        ' keeps the same type.
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ' Page code and FindControl look the control up by this ID, and its client id and posted
        ' name are derived from it. Script that reads or writes the value depends on this exact
        ' string.
        ctrl.ID = "hidempcode"
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds hidmlc the same way. A value that script writes into the element comes back in
    ''' hidmlc.Value on the next postback.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlhidmlc() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hidmlc = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidmlc"
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds hidptcpatient. The field name and the ID string must stay identical, or server code
    ''' and script would refer to different elements.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlhidptcpatient() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hidptcpatient = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidptcpatient"
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds hidvip. It is a separate control from the divvip block built further down, and
    ''' nothing in this class ties their values together.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlhidvip() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hidvip = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidvip"
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds hidsrchptno, the first of three hidden inputs whose IDs begin with "hidsrch". Each
    ''' has its own field and ID.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlhidsrchptno() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hidsrchptno = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidsrchptno"
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds hidsrchbmno. It has the same shape as hidsrchptno, so only the field and the ID
    ''' distinguish the two.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlhidsrchbmno() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hidsrchbmno = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidsrchbmno"
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds hidsrchcncl, the last of the three "hidsrch" inputs. It starts with no value.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlhidsrchcncl() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hidsrchcncl = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidsrchcncl"
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds hdUpToDate. No initial value is set here, so the element posts an empty value until
    ''' something fills it.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlhdUpToDate() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hdUpToDate = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdUpToDate"
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds hdBmcSlNo. Note how close this ID is to hdSelectdBmcSlno below: code or script that
    ''' mixes up the two names silently reads the wrong element.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlhdBmcSlNo() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hdBmcSlNo = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdBmcSlNo"
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds hdSelectdBmcSlno. The ID is spelled exactly as written here, and any lookup must
    ''' match that spelling.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlhdSelectdBmcSlno() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hdSelectdBmcSlno = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdSelectdBmcSlno"
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds hdSelectedSlNo. It has a separate field and ID from hdSelectdBmcSlno even though the
    ''' names are similar.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlhdSelectedSlNo() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hdSelectedSlNo = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdSelectedSlNo"
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds hdLabDetlEdited. It has the same construction as the other hidden inputs and starts
    ''' with no value.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlhdLabDetlEdited() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hdLabDetlEdited = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdLabDetlEdited"
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds hidfinalnoninscess, the first of four hidden inputs whose names start with
    ''' "hidfinal". They differ only in field and ID.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlhidfinalnoninscess() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hidfinalnoninscess = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidfinalnoninscess"
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds hidfinalinstax. Like its three siblings, it assigns the page field before setting the
    ''' ID.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlhidfinalinstax() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hidfinalinstax = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidfinalinstax"
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds hidfinalnoninstax. A mismatch between the assigned field and the ID string in any of
    ''' the four would make server and client disagree on which element holds which value.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlhidfinalnoninstax() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hidfinalnoninstax = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidfinalnoninstax"
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds hidfinalinscess, the last of the "hidfinal" group.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlhidfinalinscess() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hidfinalinscess = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidfinalinscess"
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds hiddmno. It follows the common hidden-input sequence with no initial value.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlhiddmno() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hiddmno = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hiddmno"
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds hidphascheme. Its value round-trips through the form on each postback.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlhidphascheme() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hidphascheme = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidphascheme"
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds hdinsslno. It follows the same pattern as the other hidden inputs.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlhdinsslno() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hdinsslno = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdinsslno"
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds hdnsccode. This control is distinct from hidsccode, which is built next; only the
    ''' prefix differs.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnsccode() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hdnsccode = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnsccode"
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds hidsccode. Keep its ID separate from hdnsccode when searching by ID.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlhidsccode() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hidsccode = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidsccode"
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds hidpatno. This is a different element from the visible txtPatientID input below.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlhidpatno() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hidpatno = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidpatno"
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds hidAdvanceSlno. It has the common hidden-input construction.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlhidAdvanceSlno() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hidAdvanceSlno = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidAdvanceSlno"
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds hfpharmacy, the first of two hidden inputs with the "hf" prefix. The construction is
    ''' identical to the others.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlhfpharmacy() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hfpharmacy = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hfpharmacy"
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds hfbilling, the second "hf" hidden input.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlhfbilling() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hfbilling = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hfbilling"
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds hidTaxreqd, the first of three hidden inputs whose names start with "hidTax".
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlhidTaxreqd() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hidTaxreqd = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidTaxreqd"
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds hidTaxbasedon, which is built the same way as hidTaxreqd.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlhidTaxbasedon() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hidTaxbasedon = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidTaxbasedon"
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds hidTaxenabled, the last of the "hidTax" group.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlhidTaxenabled() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hidTaxenabled = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidTaxenabled"
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds hdnSelectedRow. It starts empty, like every hidden input in this class.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnSelectedRow() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hdnSelectedRow = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnSelectedRow"
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds hdnDailyPost, the last hidden input. The button builders follow.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnDailyPost() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hdnDailyPost = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnDailyPost"
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds txtptIDserver, which is a Button despite its prefix. Every button in this class is
    ''' hidden, posts back through script, and carries the placeholder text "Button".
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControltxtptIDserver() As Button
        Dim result As Button
        Dim ctrl As New Button()
        txtptIDserver = ctrl
        ctrl.TemplateControl = Me
        ' ApplyStyleSheetSkin applies any matching skin from the page theme first. Properties set
        ' after this line override the skin's values, so the line must stay before them.
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtptIDserver"
        ' The text never shows, because the style below hides the button.
        ctrl.Text = "Button"
        ' With UseSubmitBehavior False, the button renders as type="button" and the framework puts
        ' a __doPostBack call in its onclick. A click, real or triggered by script, posts back and
        ' raises the server Click event without a native form submit.
        ctrl.UseSubmitBehavior = False
        ' Setting display:none hides the button but keeps it in the DOM. Script can still find it
        ' by its client id and click it, which is the only way a hidden button gets clicked.
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "display: none")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds Btnsave, a hidden button that posts back through script like txtptIDserver. Its skin
    ''' is applied before its own properties.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlBtnsave() As Button
        Dim result As Button
        Dim ctrl As New Button()
        Btnsave = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "Btnsave"
        ctrl.Text = "Button"
        ctrl.UseSubmitBehavior = False
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "display: none")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds btLabBill, with the same hidden postback button setup.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlbtLabBill() As Button
        Dim result As Button
        Dim ctrl As New Button()
        btLabBill = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btLabBill"
        ctrl.Text = "Button"
        ctrl.UseSubmitBehavior = False
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "display: none")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds BtnTemScheme. It sets the style before UseSubmitBehavior, unlike the other buttons.
    ''' The two settings are independent, so the rendered button comes out the same.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlBtnTemScheme() As Button
        Dim result As Button
        Dim ctrl As New Button()
        BtnTemScheme = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "BtnTemScheme"
        ctrl.Text = "Button"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "display: none")
        ctrl.UseSubmitBehavior = False
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds btLabBillDetl, a hidden button that uses the same script-driven postback.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlbtLabBillDetl() As Button
        Dim result As Button
        Dim ctrl As New Button()
        btLabBillDetl = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btLabBillDetl"
        ctrl.Text = "Button"
        ctrl.UseSubmitBehavior = False
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "display: none")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds btLabBottomRate, with the same construction as the other hidden buttons.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlbtLabBottomRate() As Button
        Dim result As Button
        Dim ctrl As New Button()
        btLabBottomRate = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btLabBottomRate"
        ctrl.Text = "Button"
        ctrl.UseSubmitBehavior = False
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "display: none")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds srchbtnservr, a hidden postback button whose Click handler runs only when script
    ''' triggers it.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlsrchbtnservr() As Button
        Dim result As Button
        Dim ctrl As New Button()
        srchbtnservr = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "srchbtnservr"
        ctrl.Text = "Button"
        ctrl.UseSubmitBehavior = False
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "display: none")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds srchloadbtnserver, which is configured the same way as srchbtnservr.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlsrchloadbtnserver() As Button
        Dim result As Button
        Dim ctrl As New Button()
        srchloadbtnserver = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "srchloadbtnserver"
        ctrl.Text = "Button"
        ctrl.UseSubmitBehavior = False
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "display: none")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds advbt, another hidden button with script-driven postback.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControladvbt() As Button
        Dim result As Button
        Dim ctrl As New Button()
        advbt = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "advbt"
        ctrl.Text = "Button"
        ctrl.UseSubmitBehavior = False
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "display: none")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds Btnew, with the same hidden, non-submit button setup.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlBtnew() As Button
        Dim result As Button
        Dim ctrl As New Button()
        Btnew = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "Btnew"
        ctrl.Text = "Button"
        ctrl.UseSubmitBehavior = False
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "display: none")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds btnTaxSetting, the last hidden button. It has the identical construction.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnTaxSetting() As Button
        Dim result As Button
        Dim ctrl As New Button()
        btnTaxSetting = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnTaxSetting"
        ctrl.Text = "Button"
        ctrl.UseSubmitBehavior = False
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "display: none")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds the visible text box txtPatientID. It sets the name, type, ID, length limit and
    ''' several presentation attributes.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControltxtPatientID() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As New HtmlInputText()
        txtPatientID = ctrl
        ctrl.TemplateControl = Me
        ctrl.Name = "txtPatientID"
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtPatientID"
        ' MaxLength renders as maxlength="10", so the browser stops typing at 10 characters.
        ' Nothing in this builder checks the posted value, so a longer value sent by other means
        ' is not rejected here.
        ctrl.MaxLength = 10
        ' A tabindex of 1 places the box ahead of elements with higher positive tabindex values or
        ' no tabindex, so it is normally the first stop when tabbing.
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "1")
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Patient ID")
        ' The class attribute carries two space-separated CSS classes, Mandatory and txtwrite.
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "Mandatory txtwrite")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 98%; font-size: 14px; font-weight: bold; margin-top: 4px;")
        ' Setting autocomplete to off asks the browser not to offer previously entered values for
        ' this field.
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds pattype as a raw label element rather than a server Label, so its content is set
    ''' through child controls or the InnerText and InnerHtml properties.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlpattype() As HtmlGenericControl
        Dim result As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("label")
        pattype = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "pattype"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "Legendtype")
        ' The label starts hidden. When shown, the 60px max-width combined with nowrap, hidden
        ' overflow and ellipsis cuts longer text to one line ending in an ellipsis.
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-left: 7px; margin-top: 4px; display: none; padding: 4px; max-width: 60px; text-overflow: ellipsis; overflow: hidden; white-space: nowrap;")
        Dim parser As IParserAccessor = ctrl
        ' The only child is a literal holding a line break and spaces, so the label looks empty
        ' until code replaces its content. Setting InnerText or InnerHtml replaces this child.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds lblbtsts as a server Label, which renders as a span. Its Text starts as "D".
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControllblbtsts() As Label
        Dim result As Label
        Dim ctrl As New Label()
        lblbtsts = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblbtsts"
        ' Label keeps Text in view state, so a value set later in a request survives postbacks
        ' even though the span is never visible.
        ctrl.Text = "D"
        ' The span is hidden, but its text is still in the page markup where script can read it.
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "display: none")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds divvip, a div containing the literal text VIP. It starts hidden.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControldivvip() As HtmlGenericControl
        Dim result As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("div")
        divvip = ctrl
        ctrl.TemplateControl = Me
        ' The double space inside the class value is harmless. The browser still sees the two
        ' classes Legend and Vip.
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "Legend  Vip")
        ctrl.ID = "divvip"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "display: none; margin-left: 2px; margin-top: 4px; padding: 4px;")
        Dim parser As IParserAccessor = ctrl
        ' The leading line break and spaces collapse when rendered, so only "VIP" shows once the
        ' div is displayed.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                VIP"))
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds divvvip, which mirrors divvip but uses the Vvip class and the text VVIP. Neither div
    ''' shows until something changes its display style.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControldivvvip() As HtmlGenericControl
        Dim result As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("div")
        divvvip = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "Legend  Vvip")
        ctrl.ID = "divvvip"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "display: none; margin-left: 2px; margin-top: 4px; padding: 4px;")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                VVIP"))
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds lblmlc as a raw label containing the text MLC. It starts hidden.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControllblmlc() As HtmlGenericControl
        Dim result As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("label")
        lblmlc = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "lblmlc"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "Legendmlc")
        ' Absolute positioning takes the label out of normal flow. When shown, it sits 115px from
        ' the left edge of its positioned ancestor and overlaps neighbouring content instead of
        ' pushing it aside.
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "display: none; margin-top: 4px; margin-left: 115px; position: absolute; padding: 3px;")
        Dim parser As IParserAccessor = ctrl
        ' The literal wraps MLC in line breaks and indentation. HTML whitespace collapsing leaves
        ' only "MLC" visible.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                MLC" & vbCrLf & "                                            "))
        result = ctrl
        Return result
    End Function
End Class
End Namespace
