Option Strict On
Option Explicit On

Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls

Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Partial Public Class ip_inpatientbilledit_aspx
    Inherits Global.IP_InpatientBillEdit

    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        ' The path is set before the guarded block because every instance needs its own value, not
        ' just the first one.
        Me.AppRelativeVirtualPath = "~/IP/InpatientBillEdit.aspx"
        ' Only the first construction enters this block. It reads the string resource, wraps the
        ' page file and its code file as dependencies, and then raises the flag so later instances
        ' skip all of this work.
        If Not __initialized Then
            __stringResource = Me.ReadStringResource()
            ' Dim dependencies(1) gives an upper bound of 1, so the array holds exactly two
            ' entries, at indexes 0 and 1.
            Dim dependencies(1) As String
            dependencies(0) = "~/IP/InpatientBillEdit.aspx"
            dependencies(1) = "~/IP/InpatientBillEdit.aspx.vb"
            __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
        ' This runs on every construction, not only the first, so each page instance applies the
        ' timeout. ScriptTimeout is measured in seconds.
        Server.ScriptTimeout = 30000000
    End Sub

    ''' <summary>
    ''' Returning False stops the framework from wiring handlers such as Page_Load by their names.
    ''' Page events run only through handlers attached explicitly.
    ''' </summary>
    Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
        Get
            Return False
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control2() As HtmlTitle
        Dim title As New HtmlTitle()
        ' IParserAccessor lets the builder add children the same way markup parsing would. The
        ' literal becomes the title's only child and is rendered as the tab text.
        Dim parser As IParserAccessor = title
        parser.AddParsedSubObject(New LiteralControl("Inpayient Bill Edit"))
        Return title
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As HtmlMeta
        ' This viewport meta tag fixes the initial and maximum scale at 1.0 and turns off user
        ' zooming on mobile browsers.
        Dim meta As New HtmlMeta()
        meta.Content = "width=device-width, initial-scale=1.0, maximum-scale=1.0, user-scalable=0"
        meta.Name = "viewport"
        Return meta
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As HtmlLink
        Dim link As New HtmlLink()
        ' The href is relative to the page's folder, so moving the page to another folder changes
        ' which file is requested.
        link.Href = "../css/EMRStyle.css"
        ' rel and type are set as raw attributes through IAttributeAccessor and are rendered
        ' exactly as given. The three link builders below follow the same pattern with different
        ' files.
        DirectCast(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        DirectCast(link, IAttributeAccessor).SetAttribute("type", "text/css")
        Return link
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As HtmlLink
        Dim link As New HtmlLink()
        link.Href = "../css/EMRPatientRecord.css"
        DirectCast(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        DirectCast(link, IAttributeAccessor).SetAttribute("type", "text/css")
        Return link
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control6() As HtmlLink
        Dim link As New HtmlLink()
        link.Href = "../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css"
        DirectCast(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        DirectCast(link, IAttributeAccessor).SetAttribute("type", "text/css")
        Return link
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As HtmlLink
        Dim link As New HtmlLink()
        link.Href = "../CSS/jquery-DT-pagination.css"
        DirectCast(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        DirectCast(link, IAttributeAccessor).SetAttribute("type", "text/css")
        Return link
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlHead1() As HtmlHead
        ' This builds the head element. The order in which children are added below fixes their
        ' indexes in Controls, and __RenderHead1 depends on those indexes.
        Dim head As New HtmlHead("head")
        ' The head is stored in the page field before any children are attached, so page code can
        ' reach the same object through that field.
        Head1 = head
        head.ID = "Head1"
        Dim title As HtmlTitle = __BuildControl__control2()
        Dim meta As HtmlMeta
        Dim styleLink, recordLink, jqueryUiLink, paginationLink As HtmlLink
        Dim parser As IParserAccessor = head
        ' The title is added first and becomes Controls(0). The meta becomes 1, and the four
        ' stylesheet links become 2 through 5 in the order added. Inserting or reordering a child
        ' shifts every index the render method uses.
        parser.AddParsedSubObject(title)
        meta = __BuildControl__control3()
        parser.AddParsedSubObject(meta)
        styleLink = __BuildControl__control4()
        parser.AddParsedSubObject(styleLink)
        recordLink = __BuildControl__control5()
        parser.AddParsedSubObject(recordLink)
        jqueryUiLink = __BuildControl__control6()
        parser.AddParsedSubObject(jqueryUiLink)
        paginationLink = __BuildControl__control7()
        parser.AddParsedSubObject(paginationLink)
        ' This replaces the head's normal child rendering with __RenderHead1. That method writes
        ' each child by index and places script text between them.
        head.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderHead1))
        Return head
    End Function

    ''' <summary>
    ''' The head is written by hand: child controls by fixed index, slices of the page's string
    ''' resource, and runtime values spliced into the script between slices. Each slice starts where
    ''' the previous one ended, for example 0 + 349 = 349, 349 + 277 = 626 and 626 + 617 = 1243.
    ''' Slices must stay in this order and their offsets must match the resource.
    ''' </summary>
    Private Sub __RenderHead1(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        ' Controls 0 to 3 are the title, the viewport meta and the first two stylesheet links.
        ' They are written back to back with no resource text between them.
        parameterContainer.Controls(0).RenderControl(__w)
        parameterContainer.Controls(1).RenderControl(__w)
        parameterContainer.Controls(2).RenderControl(__w)
        parameterContainer.Controls(3).RenderControl(__w)
        ' The first resource slice falls between the second and third stylesheet links. Children 4
        ' and 5, the jQuery UI and pagination stylesheets, each come after a slice.
        Me.WriteUTF8ResourceString(__w, 0, 349, True)
        parameterContainer.Controls(4).RenderControl(__w)
        Me.WriteUTF8ResourceString(__w, 349, 277, True)
        parameterContainer.Controls(5).RenderControl(__w)
        Me.WriteUTF8ResourceString(__w, 626, 617, True)
        ' Values read from Request pass through JavaScriptStringEncode before they enter the
        ' script, so quotes and backslashes are escaped and cannot end the surrounding string
        ' literal. When the key is absent, Request returns Nothing and the encoder writes an empty
        ' string. DirectEdit is spliced in this way many times further down.
        __w.Write(HttpUtility.JavaScriptStringEncode(Request("DirectEdit")))
        Me.WriteUTF8ResourceString(__w, 1243, 1495, True)
        ' ClientID is the id the element actually renders with, which can differ from the server
        ' ID inside naming containers. Script built around it therefore finds the element on the
        ' client. This label's id is written into four successive slices.
        __w.Write(lblbtsts.ClientID)
        Me.WriteUTF8ResourceString(__w, 2738, 447, True)
        __w.Write(lblbtsts.ClientID)
        Me.WriteUTF8ResourceString(__w, 3185, 444, True)
        __w.Write(lblbtsts.ClientID)
        Me.WriteUTF8ResourceString(__w, 3629, 430, True)
        __w.Write(lblbtsts.ClientID)
        Me.WriteUTF8ResourceString(__w, 4059, 513, True)
        ' The new button's client id is spliced in here, between offsets 4572 and 5360 of the
        ' resource text.
        __w.Write(Btnew.ClientID)
        Me.WriteUTF8ResourceString(__w, 4572, 788, True)
        __w.Write(txtptIDserver.ClientID)
        Me.WriteUTF8ResourceString(__w, 5360, 283, True)
        ' The search button's client id follows the patient ID textbox's id, with a 283-character
        ' slice between them.
        __w.Write(srchbtnservr.ClientID)
        Me.WriteUTF8ResourceString(__w, 5643, 4835, True)
        __w.Write(Btnsave.ClientID)
        ' This literal script completes the click trigger on the save button whose id was just
        ' written and cancels the default action. It then closes that handler, binds a body-level
        ' click handler for the close buttons, and opens a quoted string that the encoded CallFrom
        ' value fills.
        __w.Write("').trigger(""click"");" & vbCrLf & "                    e.preventDefault();" & vbCrLf & "                }" & vbCrLf & "            });" & vbCrLf & "            $('body').on('click', '#DivRightCloseButton,#btnclose', '', function () {" & vbCrLf & "                if ('")
        __w.Write(HttpUtility.JavaScriptStringEncode(Request("CallFrom")))
        ' This slice begins at 10478, which equals the end of the previous slice (5643 + 4835 =
        ' 10478). The hand-written literal above adds no resource offset.
        Me.WriteUTF8ResourceString(__w, 10478, 2577, True)
        __w.Write(txtptIDserver.ClientID)
        Me.WriteUTF8ResourceString(__w, 13055, 1375, True)
        __w.Write(txtptIDserver.ClientID)
        Me.WriteUTF8ResourceString(__w, 14430, 2843, True)
        __w.Write(txtptIDserver.ClientID)
        Me.WriteUTF8ResourceString(__w, 17273, 1628, True)
        __w.Write(txtptIDserver.ClientID)
        Me.WriteUTF8ResourceString(__w, 18901, 563, True)
        ' SchemeNameDisplay and ServiceOnly are written into the same script string, joined by the
        ' literal "&ServiceOnly=", so both reach the client as parts of one query string.
        __w.Write(HttpUtility.JavaScriptStringEncode(Request("SchemeNameDisplay")))
        __w.Write("' + ""&ServiceOnly="" + '")
        __w.Write(HttpUtility.JavaScriptStringEncode(Request("ServiceOnly")))
        Me.WriteUTF8ResourceString(__w, 19464, 1898, True)
        __w.Write(txtptIDserver.ClientID)
        Me.WriteUTF8ResourceString(__w, 21362, 2233, True)
        __w.Write(txtptIDserver.ClientID)
        Me.WriteUTF8ResourceString(__w, 23595, 444, True)
        __w.Write(HttpUtility.JavaScriptStringEncode(Request("DirectEdit")))
        Me.WriteUTF8ResourceString(__w, 24039, 2097, True)
        __w.Write(txtptIDserver.ClientID)
        Me.WriteUTF8ResourceString(__w, 26136, 2134, True)
        __w.Write(txtptIDserver.ClientID)
        Me.WriteUTF8ResourceString(__w, 28270, 2280, True)
        __w.Write(txtptIDserver.ClientID)
        Me.WriteUTF8ResourceString(__w, 30550, 465, True)
        __w.Write(txtptIDserver.ClientID)
        Me.WriteUTF8ResourceString(__w, 31015, 2150, True)
        __w.Write(txtptIDserver.ClientID)
        Me.WriteUTF8ResourceString(__w, 33165, 2491, True)
        __w.Write(txtptIDserver.ClientID)
        ' This is the largest slice: 17978 characters from offset 35656, ending at 53634, where
        ' the next slice starts.
        Me.WriteUTF8ResourceString(__w, 35656, 17978, True)
        __w.Write(txtptIDserver.ClientID)
        Me.WriteUTF8ResourceString(__w, 53634, 716, True)
        __w.Write(HttpUtility.JavaScriptStringEncode(Request("DirectEdit")))
        Me.WriteUTF8ResourceString(__w, 54350, 5160, True)
        __w.Write(HttpUtility.JavaScriptStringEncode(Request("DirectEdit")))
        Me.WriteUTF8ResourceString(__w, 59510, 1326, True)
        __w.Write(txtptIDserver.ClientID)
        Me.WriteUTF8ResourceString(__w, 60836, 957, True)
        __w.Write(HttpUtility.JavaScriptStringEncode(Request("DirectEdit")))
        Me.WriteUTF8ResourceString(__w, 61793, 1326, True)
        __w.Write(txtptIDserver.ClientID)
        Me.WriteUTF8ResourceString(__w, 63119, 974, True)
        __w.Write(HttpUtility.JavaScriptStringEncode(Request("DirectEdit")))
        Me.WriteUTF8ResourceString(__w, 64093, 1602, True)
        __w.Write(txtptIDserver.ClientID)
        Me.WriteUTF8ResourceString(__w, 65695, 898, True)
        __w.Write(HttpUtility.JavaScriptStringEncode(Request("DirectEdit")))
        Me.WriteUTF8ResourceString(__w, 66593, 3943, True)
        __w.Write(txtptIDserver.ClientID)
        Me.WriteUTF8ResourceString(__w, 70536, 820, True)
        __w.Write(HttpUtility.JavaScriptStringEncode(Request("DirectEdit")))
        Me.WriteUTF8ResourceString(__w, 71356, 7821, True)
        __w.Write(txtptIDserver.ClientID)
        Me.WriteUTF8ResourceString(__w, 79177, 7474, True)
        ' The session value goes through Write(Object), which writes the value's string form into
        ' the script at this point. The same key is written again further down.
        __w.Write(Session("HoCode"))
        Me.WriteUTF8ResourceString(__w, 86651, 3775, True)
        __w.Write(txtptIDserver.ClientID)
        Me.WriteUTF8ResourceString(__w, 90426, 2592, True)
        ' The tax settings button's client id is written once, between offsets 90426 + 2592 =
        ' 93018 and the next slice.
        __w.Write(btnTaxSetting.ClientID)
        Me.WriteUTF8ResourceString(__w, 93018, 5414, True)
        __w.Write(HttpUtility.JavaScriptStringEncode(Request("DirectEdit")))
        Me.WriteUTF8ResourceString(__w, 98432, 865, True)
        __w.Write(HttpUtility.JavaScriptStringEncode(Request("DirectEdit")))
        Me.WriteUTF8ResourceString(__w, 99297, 3288, True)
        __w.Write(HttpUtility.JavaScriptStringEncode(Request("DirectEdit")))
        Me.WriteUTF8ResourceString(__w, 102585, 1201, True)
        __w.Write(HttpUtility.JavaScriptStringEncode(Request("DirectEdit")))
        Me.WriteUTF8ResourceString(__w, 103786, 4968, True)
        ' The save button's client id appears a second time here, in a later script block than the
        ' one completed by the literal above.
        __w.Write(Btnsave.ClientID)
        Me.WriteUTF8ResourceString(__w, 108754, 4313, True)
        __w.Write(txtptIDserver.ClientID)
        Me.WriteUTF8ResourceString(__w, 113067, 657, True)
        __w.Write(txtptIDserver.ClientID)
        Me.WriteUTF8ResourceString(__w, 113724, 3320, True)
        __w.Write(Session("HoCode"))
        Me.WriteUTF8ResourceString(__w, 117044, 569, True)
        __w.Write(txtptIDserver.ClientID)
        ' The final slice ends the head content at 117613 + 10757 = 128370. This is the last
        ' offset into the resource that this method reads.
        Me.WriteUTF8ResourceString(__w, 117613, 10757, True)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhiddecimalcount() As HtmlInputHidden
        ' This field and the next two do not set TemplateControl, while the hidden fields built
        ' after the progress control do. Otherwise each builder follows the same steps: create the
        ' control, store it in the page field, set the type attribute and assign the ID.
        Dim hidden As New HtmlInputHidden()
        hiddecimalcount = hidden
        DirectCast(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hiddecimalcount"
        Return hidden
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidTaxwithslab() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        hidTaxwithslab = hidden
        DirectCast(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hidTaxwithslab"
        Return hidden
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidAlladvance() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        hidAlladvance = hidden
        DirectCast(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hidAlladvance"
        Return hidden
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlScriptManager1() As ScriptManager
        ' The page keeps one ScriptManager, which AJAX controls on the page such as the
        ' UpdateProgress below need in order to work.
        Dim manager As New ScriptManager()
        ScriptManager1 = manager
        manager.ID = "ScriptManager1"
        Return manager
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control8(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            <div class=""divLoadStatus"">" & vbCrLf & "                Processing.. Please Wait...</div>" & vbCrLf & "        "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldivLoadMessage() As UpdateProgress
        Dim progress As New UpdateProgress()
        divLoadMessage = progress
        ' CompiledTemplateBuilder wraps __BuildControl__control8 so UpdateProgress can create its
        ' message whenever the template is instantiated. UpdateProgress shows that content while
        ' an asynchronous postback is in progress.
        progress.ProgressTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control8))
        progress.ID = "divLoadMessage"
        Return progress
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidRccodeChged() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        hidRccodeChged = hidden
        ' The hidden field is linked to this page as its template control before its attributes
        ' and ID are set. Every builder from here to the end does the same.
        hidden.TemplateControl = Me
        DirectCast(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hidRccodeChged"
        Return hidden
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidNoninsured() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        hidNoninsured = hidden
        hidden.TemplateControl = Me
        DirectCast(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hidNoninsured"
        Return hidden
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidCopay() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        hidCopay = hidden
        hidden.TemplateControl = Me
        DirectCast(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hidCopay"
        Return hidden
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidAdvance() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        hidAdvance = hidden
        hidden.TemplateControl = Me
        DirectCast(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hidAdvance"
        Return hidden
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidSchemediv() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        hidSchemediv = hidden
        hidden.TemplateControl = Me
        DirectCast(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hidSchemediv"
        ' Unlike every other hidden field here, this one starts with a value, the text "hidden".
        ' That value posts back unless client script changes it first.
        hidden.Value = "hidden"
        Return hidden
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidmode() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        hidmode = hidden
        hidden.TemplateControl = Me
        DirectCast(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hidmode"
        Return hidden
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidInsSlno() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        hidInsSlno = hidden
        hidden.TemplateControl = Me
        DirectCast(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hidInsSlno"
        Return hidden
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidipno() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        ' A hidden field's Value is loaded from the posted form on postback, so values set by
        ' client script reach server code through these page fields.
        hidipno = hidden
        hidden.TemplateControl = Me
        DirectCast(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hidipno"
        Return hidden
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidptcode() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        hidptcode = hidden
        hidden.TemplateControl = Me
        DirectCast(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hidptcode"
        Return hidden
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidsacode() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        hidsacode = hidden
        hidden.TemplateControl = Me
        DirectCast(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hidsacode"
        Return hidden
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhiddocode() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        hiddocode = hidden
        hidden.TemplateControl = Me
        DirectCast(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hiddocode"
        Return hidden
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidrccode() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        hidrccode = hidden
        hidden.TemplateControl = Me
        DirectCast(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hidrccode"
        Return hidden
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidrscode() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        hidrscode = hidden
        hidden.TemplateControl = Me
        DirectCast(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hidrscode"
        Return hidden
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidbdcode() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        hidbdcode = hidden
        hidden.TemplateControl = Me
        DirectCast(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hidbdcode"
        Return hidden
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidcucode() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        hidcucode = hidden
        hidden.TemplateControl = Me
        DirectCast(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hidcucode"
        Return hidden
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhiduscode() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        hiduscode = hidden
        hidden.TemplateControl = Me
        DirectCast(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hiduscode"
        Return hidden
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidpkcode() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        hidpkcode = hidden
        hidden.TemplateControl = Me
        DirectCast(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hidpkcode"
        Return hidden
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidinsaprvlcode() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        hidinsaprvlcode = hidden
        hidden.TemplateControl = Me
        DirectCast(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hidinsaprvlcode"
        Return hidden
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidadmitypcode() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        ' hidadmitypcode, hidadmitype and hidadmitypecode are three separate fields with distinct
        ' IDs, so each posts and is read on its own.
        hidadmitypcode = hidden
        hidden.TemplateControl = Me
        DirectCast(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hidadmitypcode"
        Return hidden
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidadmitype() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        hidadmitype = hidden
        hidden.TemplateControl = Me
        DirectCast(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hidadmitype"
        Return hidden
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidadmitypecode() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        hidadmitypecode = hidden
        hidden.TemplateControl = Me
        DirectCast(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hidadmitypecode"
        Return hidden
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidipcinhouse() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        hidipcinhouse = hidden
        hidden.TemplateControl = Me
        DirectCast(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hidipcinhouse"
        Return hidden
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidinslno() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        hidinslno = hidden
        hidden.TemplateControl = Me
        DirectCast(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hidinslno"
        Return hidden
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhiddmcslno() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        hiddmcslno = hidden
        hidden.TemplateControl = Me
        DirectCast(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hiddmcslno"
        Return hidden
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhddmcslnoforprint() As HtmlInputHidden
        ' This field has its own ID, separate from hiddmcslno above, so the two values post
        ' independently and can differ.
        Dim hidden As New HtmlInputHidden()
        hddmcslnoforprint = hidden
        hidden.TemplateControl = Me
        DirectCast(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hddmcslnoforprint"
        Return hidden
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhiddacode() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        ' This is the last hidden field. Its builder repeats the same steps as those above: store
        ' the field, set the template control and type, and assign the ID.
        hiddacode = hidden
        hidden.TemplateControl = Me
        DirectCast(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hiddacode"
        Return hidden
    End Function
End Class
End Namespace
