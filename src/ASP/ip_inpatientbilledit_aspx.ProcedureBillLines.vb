' Builds the controls of one repeater row on this page and fills them from that row's data item
' when the repeater binds. Each builder creates one control, attaches it to this page, gives it a
' fixed ID and, for most controls, subscribes a matching handler to its DataBinding event; the
' caller places the result inside a RepeaterItem. When DataBind reaches the item, each handler
' gets its RepeaterItem through BindingContainer and copies one field of DataItem into the
' control. Hidden inputs carry line values such as quantity, rate, discount, net amount and
' co-payment so they return with a postback, labels show the same fields as text, and two check
' boxes end the set, of which only one is bound.
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls

Namespace ASP

    Partial Public Class ip_inpatientbilledit_aspx
        Inherits Global.IP_InpatientBillEdit

        ''' <summary>
        ''' Creates the hidden input for the row's bmc_slno. The same ID is used in every row;
        ''' RepeaterItem is a naming container, so the rendered client ID gets a per-item prefix and
        ''' rows do not clash.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control227() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ' Attaching the page as TemplateControl first lets the control resolve
            ' template-relative paths against this page.
            ctrl.TemplateControl = Me
            ' HtmlInputHidden always renders as a hidden input, so this only writes the same type
            ' value into the attribute collection.
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidBmcSlNo"
            ' The handler runs only when DataBind reaches this control, so Value stays empty until
            ' the row is bound.
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control227
            Return ctrl
        End Function

        ''' <summary>
        ''' Copies the row's bmc_slno into Value. BindingContainer is cast straight to RepeaterItem,
        ''' so this works only inside a repeater item template; any other binding container makes
        ''' the CType throw InvalidCastException.
        ''' </summary>
        Public Sub __DataBinding__control227(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim ctrl As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim item As RepeaterItem = CType(ctrl.BindingContainer, RepeaterItem)
            ' DataItem is indexed late-bound by field name, so a missing or misspelled field fails
            ' only at bind time. Convert.ToString turns Nothing and DBNull into an empty string
            ' and formats numbers with the current culture, so 12.5 becomes "12,5" under a culture
            ' with a decimal comma; anything parsing this value later must use the same culture.
            ctrl.Value = System.Convert.ToString(item.DataItem("bmc_slno"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Hidden input for pdc_desc; lbBotDesc further down shows the same field as text, so the
        ''' two must be bound from the same row to agree.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control228() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidPdcDesc"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control228
            Return ctrl
        End Function

        ''' <summary>
        ''' Same lookup and conversion as the bmc_slno handler; a text description passes through
        ''' Convert.ToString unchanged.
        ''' </summary>
        Public Sub __DataBinding__control228(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim ctrl As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim item As RepeaterItem = CType(ctrl.BindingContainer, RepeaterItem)
            ctrl.Value = System.Convert.ToString(item.DataItem("pdc_desc"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Hidden input for pdn_qty, the postback copy of the quantity that lbBotQty displays.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control229() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidPdnQty"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control229
            Return ctrl
        End Function

        ''' <summary>
        ''' A whole quantity such as 3 becomes "3"; a fractional one takes the current culture's
        ''' decimal separator.
        ''' </summary>
        Public Sub __DataBinding__control229(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim ctrl As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim item As RepeaterItem = CType(ctrl.BindingContainer, RepeaterItem)
            ctrl.Value = System.Convert.ToString(item.DataItem("pdn_qty"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Hidden input for pdn_rate, paired with the lbBotRate label.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control230() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidPdnRate"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control230
            Return ctrl
        End Function

        ''' <summary>
        ''' The rate string is culture-formatted, so its decimal separator follows the current
        ''' culture of the request that bound it.
        ''' </summary>
        Public Sub __DataBinding__control230(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim ctrl As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim item As RepeaterItem = CType(ctrl.BindingContainer, RepeaterItem)
            ctrl.Value = System.Convert.ToString(item.DataItem("pdn_rate"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Hidden input for BMN_DISPER, paired with lbBotDisPer. Field names in this template mix
        ''' upper and lower case, and each lookup uses the name exactly as written here.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control231() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidBmnDisper"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control231
            Return ctrl
        End Function

        ''' <summary>
        ''' An empty field gives an empty Value rather than "0", so code reading it back has to
        ''' handle the empty string.
        ''' </summary>
        Public Sub __DataBinding__control231(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim ctrl As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim item As RepeaterItem = CType(ctrl.BindingContainer, RepeaterItem)
            ctrl.Value = System.Convert.ToString(item.DataItem("BMN_DISPER"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Hidden input for bmn_disamt, paired with lbBotDisAmnt.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control232() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidDisAmnt"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control232
            Return ctrl
        End Function

        ''' <summary>
        ''' Copies bmn_disamt as text; the value is not recomputed here, whatever the row supplies
        ''' is shown.
        ''' </summary>
        Public Sub __DataBinding__control232(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim ctrl As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim item As RepeaterItem = CType(ctrl.BindingContainer, RepeaterItem)
            ctrl.Value = System.Convert.ToString(item.DataItem("bmn_disamt"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Hidden input for BMN_NETAMT, paired with lbBotNetAmnt.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control233() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidNetAmnt"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control233
            Return ctrl
        End Function

        ''' <summary>
        ''' The net amount is taken as stored in the row; nothing here derives it from quantity,
        ''' rate or discount.
        ''' </summary>
        Public Sub __DataBinding__control233(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim ctrl As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim item As RepeaterItem = CType(ctrl.BindingContainer, RepeaterItem)
            ctrl.Value = System.Convert.ToString(item.DataItem("BMN_NETAMT"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Hidden input for RPN_COPAYMENTPER, paired with lbBotCoPayPer.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control234() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidCoPaymentPer"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control234
            Return ctrl
        End Function

        ''' <summary>
        ''' A missing co-payment percentage yields an empty Value, not zero.
        ''' </summary>
        Public Sub __DataBinding__control234(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim ctrl As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim item As RepeaterItem = CType(ctrl.BindingContainer, RepeaterItem)
            ctrl.Value = System.Convert.ToString(item.DataItem("RPN_COPAYMENTPER"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Hidden input for RPN_COPAYMENT, paired with lbBotCoPay.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control235() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidCoPayment"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control235
            Return ctrl
        End Function

        ''' <summary>
        ''' Copies the co-payment amount as culture-formatted text.
        ''' </summary>
        Public Sub __DataBinding__control235(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim ctrl As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim item As RepeaterItem = CType(ctrl.BindingContainer, RepeaterItem)
            ctrl.Value = System.Convert.ToString(item.DataItem("RPN_COPAYMENT"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Hidden input for rpc_scheme; the same field also sets the cbInsured check box, so both
        ''' reflect one value per row.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control236() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidScheme"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control236
            Return ctrl
        End Function

        ''' <summary>
        ''' Keeps the raw rpc_scheme text, whereas cbInsured reduces it to checked or unchecked.
        ''' </summary>
        Public Sub __DataBinding__control236(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim ctrl As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim item As RepeaterItem = CType(ctrl.BindingContainer, RepeaterItem)
            ctrl.Value = System.Convert.ToString(item.DataItem("rpc_scheme"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Hidden input for ou_code; like bmc_slno and cn_code it has no visible label among these
        ''' controls and only travels with the postback.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control237() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidoucode"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control237
            Return ctrl
        End Function

        ''' <summary>
        ''' Copies ou_code with the same empty-string handling for Nothing and DBNull.
        ''' </summary>
        Public Sub __DataBinding__control237(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim ctrl As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim item As RepeaterItem = CType(ctrl.BindingContainer, RepeaterItem)
            ctrl.Value = System.Convert.ToString(item.DataItem("ou_code"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Hidden input for cn_code, again hidden only.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control238() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidcncode"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control238
            Return ctrl
        End Function

        ''' <summary>
        ''' Copies cn_code into Value for the row.
        ''' </summary>
        Public Sub __DataBinding__control238(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim ctrl As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim item As RepeaterItem = CType(ctrl.BindingContainer, RepeaterItem)
            ctrl.Value = System.Convert.ToString(item.DataItem("cn_code"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Label builders add one step the hidden inputs lack: ApplyStyleSheetSkin applies the
        ''' page's style sheet theme skin first, so properties set after it keep their explicit
        ''' values over skin defaults.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control239() As Label
            Dim ctrl As Label = New Label()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbBotDesc"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control239
            Return ctrl
        End Function

        ''' <summary>
        ''' Sets Text rather than Value; a label posts nothing back, so after a postback its text
        ''' comes from view state if that is enabled, otherwise only a fresh bind restores it.
        ''' </summary>
        Public Sub __DataBinding__control239(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim ctrl As Label = CType(sender, Label)
            Dim item As RepeaterItem = CType(ctrl.BindingContainer, RepeaterItem)
            ctrl.Text = System.Convert.ToString(item.DataItem("pdc_desc"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Label showing pdn_qty, the visible twin of hidPdnQty.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control240() As Label
            Dim ctrl As Label = New Label()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbBotQty"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control240
            Return ctrl
        End Function

        Public Sub __DataBinding__control240(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim ctrl As Label = CType(sender, Label)
            Dim item As RepeaterItem = CType(ctrl.BindingContainer, RepeaterItem)
            ctrl.Text = System.Convert.ToString(item.DataItem("pdn_qty"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control241() As Label
            Dim ctrl As Label = New Label()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbBotRate"
            ' The class attribute renders on the label's element and stays identical in every row,
            ' unlike the prefixed client ID, so styles or scripts can select all rate labels by
            ' one class.
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "FootRate")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control241
            Return ctrl
        End Function

        Public Sub __DataBinding__control241(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim ctrl As Label = CType(sender, Label)
            Dim item As RepeaterItem = CType(ctrl.BindingContainer, RepeaterItem)
            ctrl.Text = System.Convert.ToString(item.DataItem("pdn_rate"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control242() As Label
            Dim ctrl As Label = New Label()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbBotDisPer"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "FootDisper")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control242
            Return ctrl
        End Function

        Public Sub __DataBinding__control242(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim ctrl As Label = CType(sender, Label)
            Dim item As RepeaterItem = CType(ctrl.BindingContainer, RepeaterItem)
            ctrl.Text = System.Convert.ToString(item.DataItem("BMN_DISPER"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control243() As Label
            Dim ctrl As Label = New Label()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbBotDisAmnt"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "FootDisAmnt")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control243
            Return ctrl
        End Function

        Public Sub __DataBinding__control243(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim ctrl As Label = CType(sender, Label)
            Dim item As RepeaterItem = CType(ctrl.BindingContainer, RepeaterItem)
            ctrl.Text = System.Convert.ToString(item.DataItem("bmn_disamt"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control244() As Label
            Dim ctrl As Label = New Label()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbBotNetAmnt"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "FootNetAmnt")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control244
            Return ctrl
        End Function

        Public Sub __DataBinding__control244(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim ctrl As Label = CType(sender, Label)
            Dim item As RepeaterItem = CType(ctrl.BindingContainer, RepeaterItem)
            ctrl.Text = System.Convert.ToString(item.DataItem("BMN_NETAMT"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control245() As Label
            Dim ctrl As Label = New Label()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbBotCoPayPer"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "FootCoPayPer")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control245
            Return ctrl
        End Function

        Public Sub __DataBinding__control245(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim ctrl As Label = CType(sender, Label)
            Dim item As RepeaterItem = CType(ctrl.BindingContainer, RepeaterItem)
            ctrl.Text = System.Convert.ToString(item.DataItem("RPN_COPAYMENTPER"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control246() As Label
            Dim ctrl As Label = New Label()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbBotCoPay"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "FootCopay")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control246
            Return ctrl
        End Function

        Public Sub __DataBinding__control246(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim ctrl As Label = CType(sender, Label)
            Dim item As RepeaterItem = CType(ctrl.BindingContainer, RepeaterItem)
            ctrl.Text = System.Convert.ToString(item.DataItem("RPN_COPAYMENT"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control247() As CheckBox
            Dim ctrl As CheckBox = New CheckBox()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "cbInsured"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control247
            Return ctrl
        End Function

        Public Sub __DataBinding__control247(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim ctrl As CheckBox = CType(sender, CheckBox)
            Dim item As RepeaterItem = CType(ctrl.BindingContainer, RepeaterItem)
            ' The comparison is late-bound on the raw field. Exactly "N" picks the string "false"
            ' and CBool gives False; any other value, such as "Y" or an empty string, picks "true"
            ' and checks the box. IIf evaluates both branches, but both are constants here.
            ctrl.Checked = CBool(IIf(item.DataItem("rpc_scheme") = "N", "false", "true"))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control248() As CheckBox
            Dim ctrl As CheckBox = New CheckBox()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "cbPackage"
            Return ctrl
        End Function

    End Class

End Namespace
