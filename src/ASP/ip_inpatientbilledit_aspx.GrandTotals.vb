Option Strict On
Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.HtmlControls

Namespace ASP
Partial Public Class ip_inpatientbilledit_aspx
    Inherits Global.IP_InpatientBillEdit

    ''' <summary>
    ''' Builds the net-amount total box. Its Value starts at "0", so the box shows a figure before
    ''' any total is written into it.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlMainTOTNETAMNT() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As New HtmlInputText()
        MainTOTNETAMNT = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "MainTOTNETAMNT"
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "")
        ctrl.Value = "0"
        ' Dtxt is added to the txtreadonly and deciml classes used by the header amount boxes.
        ' Rules that target Dtxt therefore reach only these total boxes.
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "txtreadonly Dtxt deciml")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 90%; text-align: right; margin-right: 1%")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        ' readonly blocks editing in the browser while still posting the value back with the form.
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        ' Returning false from onkeypress cancels each key press in the browser. Typing stays
        ' blocked even if script removes the readonly attribute.
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds the tax part of the patient-pay total. This builder does not set TemplateControl.
    ''' __BuildControltdPtpaytax calls it and adds the result to its cell.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlMainTOTPTPAYTAX() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As New HtmlInputText()
        MainTOTPTPAYTAX = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "MainTOTPTPAYTAX"
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "")
        ' Starting at "0" means this total posts back "0" unless something writes a new value into
        ' it first.
        ctrl.Value = "0"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "txtreadonly Dtxt deciml")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 90%; text-align: right; margin-right: 1%")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds the right-aligned table cell tdPtpaytax, which wraps the MainTOTPTPAYTAX input so the
    ''' cell and its content can be reached as separate fields.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControltdPtpaytax() As HtmlTableCell
        Dim result As HtmlTableCell
        Dim ctrl As New HtmlTableCell("td")
        tdPtpaytax = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "text-align: right; width: 10%;")
        ctrl.ID = "tdPtpaytax"
        Dim child As HtmlInputText
        ' AddParsedSubObject appends to the cell's child controls in call order. The cell
        ' therefore renders as whitespace, then the input, then whitespace.
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
        ' Calling the child builder here also assigns the MainTOTPTPAYTAX field. Once this method
        ' returns, both the cell and its input are reachable from page code.
        child = __BuildControlMainTOTPTPAYTAX()
        parser.AddParsedSubObject(child)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds the tax part of the credit-amount total. Like MainTOTPTPAYTAX, it leaves
    ''' TemplateControl unset and is placed in tdCredittax.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlMainTOTCREAMNTTAX() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As New HtmlInputText()
        MainTOTCREAMNTTAX = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "MainTOTCREAMNTTAX"
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "")
        ctrl.Value = "0"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "txtreadonly Dtxt deciml")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 90%; text-align: right; margin-right: 1%")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds the tdCredittax cell around the MainTOTCREAMNTTAX input, using the same three-child
    ''' layout as tdPtpaytax.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControltdCredittax() As HtmlTableCell
        Dim result As HtmlTableCell
        Dim ctrl As New HtmlTableCell("td")
        tdCredittax = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "text-align: right; width: 10%;")
        ctrl.ID = "tdCredittax"
        Dim child As HtmlInputText
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
        ' This call assigns MainTOTCREAMNTTAX before the input is added, so the field and the
        ' cell's child are the same instance.
        child = __BuildControlMainTOTCREAMNTTAX()
        parser.AddParsedSubObject(child)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds the MainTOTPTPAY total box: read-only, starting at "0", with key presses cancelled
    ''' like the other totals.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlMainTOTPTPAY() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As New HtmlInputText()
        MainTOTPTPAY = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "MainTOTPTPAY"
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "")
        ctrl.Value = "0"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "txtreadonly Dtxt deciml")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 90%; text-align: right; margin-right: 1%")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds the MainTOTCREAMNT total box with the same read-only, zero-start and key-blocking
    ''' attributes.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlMainTOTCREAMNT() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As New HtmlInputText()
        MainTOTCREAMNT = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "MainTOTCREAMNT"
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "")
        ctrl.Value = "0"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "txtreadonly Dtxt deciml")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 90%; text-align: right; margin-right: 1%")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds the MainTOTPKAMNT total box. It differs from the other totals only in using a 2%
    ''' right margin instead of 1%.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlMainTOTPKAMNT() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As New HtmlInputText()
        MainTOTPKAMNT = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "MainTOTPKAMNT"
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "")
        ctrl.Value = "0"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "txtreadonly Dtxt deciml")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 90%; text-align: right; margin-right: 2%")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds a hidden wrapper div around literal markup for a "Change Insurance" button.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControldivinsurance() As HtmlGenericControl
        Dim result As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("div")
        divinsurance = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "divinsurance"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 135px; margin-top: 10px;display:none")
        Dim parser As IParserAccessor = ctrl
        ' The inner btnchnginsr div is plain literal HTML, not a server control. Its id is
        ' rendered exactly as written and it has no server-side field, so only client-side code
        ' can find it by that id.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                <div id=""btnchnginsr"" class=""NewButton"" style=""padding: 8px; height: 16px;"">" & vbCrLf & "                                    Change Insurance" & vbCrLf & "                                </div>" & vbCrLf & "                            "))
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds the hidden wrapper around the literal "Change Scheme" div, btnchngscm. It is set up
    ''' like divinsurance.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControldivscheme() As HtmlGenericControl
        Dim result As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("div")
        divscheme = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "divscheme"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 135px; margin-top: 10px;display:none")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                <div id=""btnchngscm"" class=""NewButton"" style=""padding: 8px; height: 16px;"">" & vbCrLf & "                                    Change Scheme" & vbCrLf & "                                </div>" & vbCrLf & "                            "))
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds the hidden wrapper around the literal btnCoveredAll div. Its inner div is 25px high
    ''' instead of 16px, leaving room for its longer caption.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControldivCoveredAll() As HtmlGenericControl
        Dim result As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("div")
        divCoveredAll = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "divCoveredAll"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 135px; margin-top: 10px;display:none")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                <div id=""btnCoveredAll"" class=""NewButton"" style=""padding: 8px; height: 25px;"">" & vbCrLf & "                                    Covered all Proced. and items" & vbCrLf & "                                </div>" & vbCrLf & "                            "))
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds the hidden wrapper around the literal btnchngroomcatg div. Its inner div is 30px high
    ''' for the "Change Room Category" caption.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControldivchangeroom() As HtmlGenericControl
        Dim result As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("div")
        divchangeroom = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "divchangeroom"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 135px; margin-top: 10px;display:none")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                <div id=""btnchngroomcatg"" class=""NewButton"" style=""padding: 8px; height: 30px;"">" & vbCrLf & "                                    Change Room Category" & vbCrLf & "                                </div>" & vbCrLf & "                            "))
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds the Close button, styled with the NewButton class used by the literal button divs
    ''' above.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnclose() As HtmlInputButton
        Dim result As HtmlInputButton
        Dim ctrl As New HtmlInputButton()
        btnclose = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
        ctrl.ID = "btnclose"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 100px; height: 30px;")
        ctrl.Value = "Close [Alt+O]"
        ' accesskey "O" lets the browser's access-key combination trigger the button, which
        ' matches the "[Alt+O]" shown in its caption.
        CType(ctrl, IAttributeAccessor).SetAttribute("accesskey", "O")
        CType(ctrl, IAttributeAccessor).SetAttribute("title", "Click Here To Close Window")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds a hidden type=button control captioned "button". With display: none the user never
    ''' sees it, so it can only be triggered programmatically.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnSearchClear() As HtmlInputButton
        Dim result As HtmlInputButton
        Dim ctrl As New HtmlInputButton()
        btnSearchClear = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "btnSearchClear"
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
        ctrl.Value = "button"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "display: none")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds the hidden btDeleteBill button, set up exactly like btnSearchClear apart from its id
    ''' and the trailing semicolon in its style.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlbtDeleteBill() As HtmlInputButton
        Dim result As HtmlInputButton
        Dim ctrl As New HtmlInputButton()
        btDeleteBill = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "btDeleteBill"
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
        ctrl.Value = "button"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "display: none;")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds hidden field hfCancelledStatus. A hidden input's Value goes out with the page and
    ''' comes back with the form, so a value written by the server or by script is readable on the
    ''' next postback.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlhfCancelledStatus() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hfCancelledStatus = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hfCancelledStatus"
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds hidden field hfreason. It starts with no value, so the server reads back whatever was
    ''' written into it before the form was posted.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlhfreason() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hfreason = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hfreason"
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds hidden field hfcopabased. Like the other hidden fields, it gets an explicit type
    ''' attribute and an id but no starting value.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlhfcopabased() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hfcopabased = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hfcopabased"
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds hidden field hfIndex, which round-trips its Value with each postback.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlhfIndex() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hfIndex = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hfIndex"
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds hidden field hfDetIndex, a separate field from hfIndex, so each keeps its own value
    ''' across postbacks.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlhfDetIndex() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hfDetIndex = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hfDetIndex"
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds hidden field hidFrom. It uses the hid prefix instead of hf but is built the same way.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlhidFrom() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hidFrom = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidFrom"
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds hidden field hfDays. Its Value is a string, so any number stored in it has to be
    ''' parsed when read.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlhfDays() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hfDays = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hfDays"
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds hidden field hfRefundNo, which starts without a value.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlhfRefundNo() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hfRefundNo = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hfRefundNo"
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds hidden field hfrfcslno, which round-trips its Value with the form.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlhfrfcslno() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hfrfcslno = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hfrfcslno"
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds hidden field hfRtCode, which starts without a value.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlhfRtCode() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hfRtCode = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hfRtCode"
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds hidden field hfRmSlno, set up like the other hidden fields.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlhfRmSlno() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hfRmSlno = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hfRmSlno"
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds hidden field hfOccupBy, which starts without a value.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlhfOccupBy() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hfOccupBy = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hfOccupBy"
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds hidden field hidActiveRowIndex. Like the others, it holds only a string that
    ''' round-trips with the form.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlhidActiveRowIndex() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hidActiveRowIndex = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidActiveRowIndex"
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds hidden field hfEditRoomFlag, the only hidden field here that gets a starting value.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlhfEditRoomFlag() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hfEditRoomFlag = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hfEditRoomFlag"
        ' With the Value preset to "0", the first postback returns "0" instead of an empty string
        ' unless client script changes it.
        ctrl.Value = "0"
        result = ctrl
        Return result
    End Function
End Class
End Namespace
