Namespace ASP
    Partial Public Class insurance_billsettlement_aspx
        Inherits Global.Insurance_BillSettlement

        '''<summary>
        '''Control __BuildControl__control70.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control70() As System.Web.UI.WebControls.BoundColumn
            Dim ctrl As System.Web.UI.WebControls.BoundColumn
            ctrl = New System.Web.UI.WebControls.BoundColumn
            ctrl.DataField = "Sl"
            ctrl.HeaderText = "Sl#."
            Me.__BuildControl__control71(ctrl.HeaderStyle)
            Me.__BuildControl__control72(ctrl.ItemStyle)
            Return ctrl
        End Function

        '''<summary>
        '''Control __BuildControl__control74.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub __BuildControl__control74(ByVal __ctrl As System.Web.UI.Control)
            Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("Batch No"))
        End Sub

        '''<summary>
        '''Control __BuildControl__control76.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control76() As System.Web.UI.WebControls.Label
            Dim ctrl As System.Web.UI.WebControls.Label
            ctrl = New System.Web.UI.WebControls.Label
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbInvoices"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control76
            Return ctrl
        End Function

        '''<summary>
        '''Control __DataBinding__control76.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        Public Sub __DataBinding__control76(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim Container As System.Web.UI.WebControls.DataGridItem
            Dim target As System.Web.UI.WebControls.Label
            target = CType(sender, System.Web.UI.WebControls.Label)
            Container = CType(target.BindingContainer, System.Web.UI.WebControls.DataGridItem)
            target.Text = Convert.ToString(System.Web.UI.DataBinder.Eval(Container, "DataItem.Rc_No"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        '''<summary>
        '''Control __BuildControl__control77.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control77() As System.Web.UI.HtmlControls.HtmlInputHidden
            Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
            ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
            ctrl.TemplateControl = Me
            ctrl.Attributes("type") = "hidden"
            ctrl.ID = "hdnrcNo"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control77
            Return ctrl
        End Function

        '''<summary>
        '''Control __DataBinding__control77.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        Public Sub __DataBinding__control77(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim Container As System.Web.UI.WebControls.DataGridItem
            Dim target As System.Web.UI.HtmlControls.HtmlInputHidden
            target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
            Container = CType(target.BindingContainer, System.Web.UI.WebControls.DataGridItem)
            target.Value = Convert.ToString(System.Web.UI.DataBinder.Eval(Container, "DataItem.Rc_No"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        '''<summary>
        '''Control __BuildControl__control78.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control78() As System.Web.UI.HtmlControls.HtmlInputHidden
            Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
            ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
            ctrl.TemplateControl = Me
            ctrl.Attributes("type") = "hidden"
            ctrl.ID = "hdnrccsllno"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control78
            Return ctrl
        End Function

        '''<summary>
        '''Control __DataBinding__control78.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        Public Sub __DataBinding__control78(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim Container As System.Web.UI.WebControls.DataGridItem
            Dim target As System.Web.UI.HtmlControls.HtmlInputHidden
            target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
            Container = CType(target.BindingContainer, System.Web.UI.WebControls.DataGridItem)
            target.Value = Convert.ToString(System.Web.UI.DataBinder.Eval(Container, "DataItem.Rcc_Slno"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        '''<summary>
        '''Control __BuildControl__control79.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control79() As System.Web.UI.HtmlControls.HtmlInputHidden
            Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
            ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
            ctrl.TemplateControl = Me
            ctrl.Attributes("type") = "hidden"
            ctrl.ID = "hdnrccfinYr"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control79
            Return ctrl
        End Function

        '''<summary>
        '''Control __DataBinding__control79.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        Public Sub __DataBinding__control79(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim Container As System.Web.UI.WebControls.DataGridItem
            Dim target As System.Web.UI.HtmlControls.HtmlInputHidden
            target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
            Container = CType(target.BindingContainer, System.Web.UI.WebControls.DataGridItem)
            target.Value = Convert.ToString(System.Web.UI.DataBinder.Eval(Container, "DataItem.Rcc_Finyear"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        '''<summary>
        '''Control __BuildControl__control80.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control80() As System.Web.UI.HtmlControls.HtmlInputHidden
            Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
            ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
            ctrl.TemplateControl = Me
            ctrl.Attributes("type") = "hidden"
            ctrl.ID = "hdnCustomer"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control80
            Return ctrl
        End Function

        '''<summary>
        '''Control __DataBinding__control80.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        Public Sub __DataBinding__control80(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim Container As System.Web.UI.WebControls.DataGridItem
            Dim target As System.Web.UI.HtmlControls.HtmlInputHidden
            target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
            Container = CType(target.BindingContainer, System.Web.UI.WebControls.DataGridItem)
            target.Value = Convert.ToString(System.Web.UI.DataBinder.Eval(Container, "DataItem.Customer"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        '''<summary>
        '''Control __BuildControl__control81.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control81() As System.Web.UI.HtmlControls.HtmlInputHidden
            Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
            ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
            ctrl.TemplateControl = Me
            ctrl.Attributes("type") = "hidden"
            ctrl.ID = "hdnAmount"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control81
            Return ctrl
        End Function

        '''<summary>
        '''Control __DataBinding__control81.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        Public Sub __DataBinding__control81(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim Container As System.Web.UI.WebControls.DataGridItem
            Dim target As System.Web.UI.HtmlControls.HtmlInputHidden
            target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
            Container = CType(target.BindingContainer, System.Web.UI.WebControls.DataGridItem)
            target.Value = Convert.ToString(System.Web.UI.DataBinder.Eval(Container, "DataItem.Amount"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        '''<summary>
        '''Control __BuildControl__control82.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control82() As System.Web.UI.HtmlControls.HtmlInputHidden
            Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
            ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
            ctrl.TemplateControl = Me
            ctrl.Attributes("type") = "hidden"
            ctrl.ID = "hdnBalance"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control82
            Return ctrl
        End Function

        '''<summary>
        '''Control __DataBinding__control82.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        Public Sub __DataBinding__control82(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim Container As System.Web.UI.WebControls.DataGridItem
            Dim target As System.Web.UI.HtmlControls.HtmlInputHidden
            target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
            Container = CType(target.BindingContainer, System.Web.UI.WebControls.DataGridItem)
            target.Value = Convert.ToString(System.Web.UI.DataBinder.Eval(Container, "DataItem.Balance"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        '''<summary>
        '''Control __BuildControl__control83.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control83() As System.Web.UI.HtmlControls.HtmlInputHidden
            Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
            ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
            ctrl.TemplateControl = Me
            ctrl.Attributes("type") = "hidden"
            ctrl.ID = "hdnChequeNo"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control83
            Return ctrl
        End Function

        '''<summary>
        '''Control __DataBinding__control83.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        Public Sub __DataBinding__control83(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim Container As System.Web.UI.WebControls.DataGridItem
            Dim target As System.Web.UI.HtmlControls.HtmlInputHidden
            target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
            Container = CType(target.BindingContainer, System.Web.UI.WebControls.DataGridItem)
            target.Value = Convert.ToString(System.Web.UI.DataBinder.Eval(Container, "DataItem.Rcc_Chqddno"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        '''<summary>
        '''Control __BuildControl__control84.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control84() As System.Web.UI.HtmlControls.HtmlInputHidden
            Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
            ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
            ctrl.TemplateControl = Me
            ctrl.Attributes("type") = "hidden"
            ctrl.ID = "hdncash"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control84
            Return ctrl
        End Function

        '''<summary>
        '''Control __DataBinding__control84.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        Public Sub __DataBinding__control84(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim Container As System.Web.UI.WebControls.DataGridItem
            Dim target As System.Web.UI.HtmlControls.HtmlInputHidden
            target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
            Container = CType(target.BindingContainer, System.Web.UI.WebControls.DataGridItem)
            target.Value = Convert.ToString(System.Web.UI.DataBinder.Eval(Container, "DataItem.CASH"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        '''<summary>
        '''Control __BuildControl__control85.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control85() As System.Web.UI.HtmlControls.HtmlInputHidden
            Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
            ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
            ctrl.TemplateControl = Me
            ctrl.Attributes("type") = "hidden"
            ctrl.ID = "hdncard"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control85
            Return ctrl
        End Function

        '''<summary>
        '''Control __DataBinding__control85.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        Public Sub __DataBinding__control85(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim Container As System.Web.UI.WebControls.DataGridItem
            Dim target As System.Web.UI.HtmlControls.HtmlInputHidden
            target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
            Container = CType(target.BindingContainer, System.Web.UI.WebControls.DataGridItem)
            target.Value = Convert.ToString(System.Web.UI.DataBinder.Eval(Container, "DataItem.CARD"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        '''<summary>
        '''Control __BuildControl__control86.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control86() As System.Web.UI.HtmlControls.HtmlInputHidden
            Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
            ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
            ctrl.TemplateControl = Me
            ctrl.Attributes("type") = "hidden"
            ctrl.ID = "hdncheque"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control86
            Return ctrl
        End Function

        '''<summary>
        '''Control __DataBinding__control86.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        Public Sub __DataBinding__control86(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim Container As System.Web.UI.WebControls.DataGridItem
            Dim target As System.Web.UI.HtmlControls.HtmlInputHidden
            target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
            Container = CType(target.BindingContainer, System.Web.UI.WebControls.DataGridItem)
            target.Value = Convert.ToString(System.Web.UI.DataBinder.Eval(Container, "DataItem.CHEQUE"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        '''<summary>
        '''Control __BuildControl__control87.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control87() As System.Web.UI.HtmlControls.HtmlInputHidden
            Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
            ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
            ctrl.TemplateControl = Me
            ctrl.Attributes("type") = "hidden"
            ctrl.ID = "hdnbank"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control87
            Return ctrl
        End Function

        '''<summary>
        '''Control __DataBinding__control87.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        Public Sub __DataBinding__control87(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim Container As System.Web.UI.WebControls.DataGridItem
            Dim target As System.Web.UI.HtmlControls.HtmlInputHidden
            target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
            Container = CType(target.BindingContainer, System.Web.UI.WebControls.DataGridItem)
            target.Value = Convert.ToString(System.Web.UI.DataBinder.Eval(Container, "DataItem.bank"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        '''<summary>
        '''Control __BuildControl__control75.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub __BuildControl__control75(ByVal __ctrl As System.Web.UI.Control)

            Dim __ctrl1 As System.Web.UI.WebControls.Label
            Dim __ctrl5 As System.Web.UI.HtmlControls.HtmlInputHidden
            Dim __ctrl6 As System.Web.UI.HtmlControls.HtmlInputHidden
            Dim __ctrl7 As System.Web.UI.HtmlControls.HtmlInputHidden
            Dim __ctrl8 As System.Web.UI.HtmlControls.HtmlInputHidden
            Dim __ctrl9 As System.Web.UI.HtmlControls.HtmlInputHidden
            Dim __ctrl10 As System.Web.UI.HtmlControls.HtmlInputHidden
            Dim __ctrl11 As System.Web.UI.HtmlControls.HtmlInputHidden
            Dim __ctrl12 As System.Web.UI.HtmlControls.HtmlInputHidden
            Dim __ctrl13 As System.Web.UI.HtmlControls.HtmlInputHidden
            Dim __ctrl14 As System.Web.UI.HtmlControls.HtmlInputHidden
            Dim __ctrl15 As System.Web.UI.HtmlControls.HtmlInputHidden
            Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                                                    "))
            __ctrl1 = Me.__BuildControl__control76()
            __parser.AddParsedSubObject(__ctrl1)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                                                    "))
            __ctrl5 = Me.__BuildControl__control77()
            __parser.AddParsedSubObject(__ctrl5)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                                                    "))
            __ctrl6 = Me.__BuildControl__control78()
            __parser.AddParsedSubObject(__ctrl6)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                                                    "))
            __ctrl7 = Me.__BuildControl__control79()
            __parser.AddParsedSubObject(__ctrl7)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                                                    "))
            __ctrl8 = Me.__BuildControl__control80()
            __parser.AddParsedSubObject(__ctrl8)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                                                    "))
            __ctrl9 = Me.__BuildControl__control81()
            __parser.AddParsedSubObject(__ctrl9)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                                                    "))
            __ctrl10 = Me.__BuildControl__control82()
            __parser.AddParsedSubObject(__ctrl10)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                                                    "))
            __ctrl11 = Me.__BuildControl__control83()
            __parser.AddParsedSubObject(__ctrl11)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                                                    "))
            __ctrl12 = Me.__BuildControl__control84()
            __parser.AddParsedSubObject(__ctrl12)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                                                    "))
            __ctrl13 = Me.__BuildControl__control85()
            __parser.AddParsedSubObject(__ctrl13)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                                                    "))
            __ctrl14 = Me.__BuildControl__control86()
            __parser.AddParsedSubObject(__ctrl14)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                                                    "))
            __ctrl15 = Me.__BuildControl__control87()
            __parser.AddParsedSubObject(__ctrl15)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                                                "))
        End Sub

        '''<summary>
        '''Control __BuildControl__control88.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub __BuildControl__control88(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
            __ctrl.Font.Bold = True
        End Sub

        '''<summary>
        '''Control __BuildControl__control73.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control73() As System.Web.UI.WebControls.TemplateColumn
            Dim ctrl As System.Web.UI.WebControls.TemplateColumn
            ctrl = New System.Web.UI.WebControls.TemplateColumn
            ctrl.HeaderTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control74))
            ctrl.ItemTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control75))
            Me.__BuildControl__control88(ctrl.HeaderStyle)
            Return ctrl
        End Function

        '''<summary>
        '''Control __BuildControl__control89.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control89() As System.Web.UI.WebControls.BoundColumn
            Dim ctrl As System.Web.UI.WebControls.BoundColumn
            ctrl = New System.Web.UI.WebControls.BoundColumn
            ctrl.DataField = "Rcd_Date"
            ctrl.HeaderText = "Date"
            ctrl.DataFormatString = "{0:dd/MMM/yyyy}"
            Return ctrl
        End Function

        '''<summary>
        '''Control __BuildControl__control90.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control90() As System.Web.UI.WebControls.BoundColumn
            Dim ctrl As System.Web.UI.WebControls.BoundColumn
            ctrl = New System.Web.UI.WebControls.BoundColumn
            ctrl.DataField = "Customer"
            ctrl.HeaderText = "Customer"
            Return ctrl
        End Function

        '''<summary>
        '''Control __BuildControl__control91.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control91() As System.Web.UI.WebControls.BoundColumn
            Dim ctrl As System.Web.UI.WebControls.BoundColumn
            ctrl = New System.Web.UI.WebControls.BoundColumn
            ctrl.DataField = "Rcc_Chqddno"
            ctrl.HeaderText = "Cheque/DD No"
            Return ctrl
        End Function

        '''<summary>
        '''Control __BuildControl__control92.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control92() As System.Web.UI.WebControls.BoundColumn
            Dim ctrl As System.Web.UI.WebControls.BoundColumn
            ctrl = New System.Web.UI.WebControls.BoundColumn
            ctrl.DataField = "bankNo"
            ctrl.HeaderText = "Bank Ref No"
            Return ctrl
        End Function

        '''<summary>
        '''Control __BuildControl__control93.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control93() As System.Web.UI.WebControls.BoundColumn
            Dim ctrl As System.Web.UI.WebControls.BoundColumn
            ctrl = New System.Web.UI.WebControls.BoundColumn
            ctrl.DataField = "CASH"
            ctrl.HeaderText = "Cash"
            Return ctrl
        End Function

        '''<summary>
        '''Control __BuildControl__control94.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control94() As System.Web.UI.WebControls.BoundColumn
            Dim ctrl As System.Web.UI.WebControls.BoundColumn
            ctrl = New System.Web.UI.WebControls.BoundColumn
            ctrl.DataField = "CARD"
            ctrl.HeaderText = "Card"
            Return ctrl
        End Function

        '''<summary>
        '''Control __BuildControl__control95.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control95() As System.Web.UI.WebControls.BoundColumn
            Dim ctrl As System.Web.UI.WebControls.BoundColumn
            ctrl = New System.Web.UI.WebControls.BoundColumn
            ctrl.DataField = "CHEQUE"
            ctrl.HeaderText = "Cheque "
            Return ctrl
        End Function

        '''<summary>
        '''Control __BuildControl__control96.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control96() As System.Web.UI.WebControls.BoundColumn
            Dim ctrl As System.Web.UI.WebControls.BoundColumn
            ctrl = New System.Web.UI.WebControls.BoundColumn
            ctrl.DataField = "bank"
            ctrl.HeaderText = "Bank"
            Return ctrl
        End Function

        '''<summary>
        '''Control __BuildControl__control97.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control97() As System.Web.UI.WebControls.BoundColumn
            Dim ctrl As System.Web.UI.WebControls.BoundColumn
            ctrl = New System.Web.UI.WebControls.BoundColumn
            ctrl.DataField = "Amount"
            ctrl.HeaderText = "Amount"
            Return ctrl
        End Function

        '''<summary>
        '''Control __BuildControl__control98.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control98() As System.Web.UI.WebControls.BoundColumn
            Dim ctrl As System.Web.UI.WebControls.BoundColumn
            ctrl = New System.Web.UI.WebControls.BoundColumn
            ctrl.DataField = "Balance"
            ctrl.HeaderText = "Balance"
            Return ctrl
        End Function

        '''<summary>
        '''Control __BuildControl__control67.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub __BuildControl__control67(ByVal __ctrl As System.Web.UI.WebControls.DataGridColumnCollection)

            Dim __ctrl2 As System.Web.UI.WebControls.BoundColumn
            Dim __ctrl3 As System.Web.UI.WebControls.BoundColumn
            Dim __ctrl26 As System.Web.UI.WebControls.BoundColumn
            Dim __ctrl4 As System.Web.UI.WebControls.TemplateColumn
            Dim __ctrl15 As System.Web.UI.WebControls.BoundColumn
            Dim __ctrl16 As System.Web.UI.WebControls.BoundColumn
            Dim __ctrl17 As System.Web.UI.WebControls.BoundColumn
            Dim __ctrl18 As System.Web.UI.WebControls.BoundColumn
            Dim __ctrl19 As System.Web.UI.WebControls.BoundColumn
            Dim __ctrl20 As System.Web.UI.WebControls.BoundColumn
            Dim __ctrl21 As System.Web.UI.WebControls.BoundColumn
            Dim __ctrl22 As System.Web.UI.WebControls.BoundColumn
            Dim __ctrl23 As System.Web.UI.WebControls.BoundColumn
            Dim __ctrl24 As System.Web.UI.WebControls.BoundColumn
            __ctrl2 = Me.__BuildControl__control68()
            __ctrl.Add(__ctrl2)
            __ctrl3 = Me.__BuildControl__control69()
            __ctrl.Add(__ctrl3)
            __ctrl26 = Me.__BuildControl__control70()
            __ctrl.Add(__ctrl26)
            __ctrl4 = Me.__BuildControl__control73()
            __ctrl.Add(__ctrl4)
            __ctrl15 = Me.__BuildControl__control89()
            __ctrl.Add(__ctrl15)
            __ctrl16 = Me.__BuildControl__control90()
            __ctrl.Add(__ctrl16)
            __ctrl17 = Me.__BuildControl__control91()
            __ctrl.Add(__ctrl17)
            __ctrl18 = Me.__BuildControl__control92()
            __ctrl.Add(__ctrl18)
            __ctrl19 = Me.__BuildControl__control93()
            __ctrl.Add(__ctrl19)
            __ctrl20 = Me.__BuildControl__control94()
            __ctrl.Add(__ctrl20)
            __ctrl21 = Me.__BuildControl__control95()
            __ctrl.Add(__ctrl21)
            __ctrl22 = Me.__BuildControl__control96()
            __ctrl.Add(__ctrl22)
            __ctrl23 = Me.__BuildControl__control97()
            __ctrl.Add(__ctrl23)
            __ctrl24 = Me.__BuildControl__control98()
            __ctrl.Add(__ctrl24)
        End Sub

        '''<summary>
        '''Control __BuildControldgLIBatch.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControldgLIBatch() As System.Web.UI.WebControls.DataGrid
            Dim ctrl As System.Web.UI.WebControls.DataGrid
            ctrl = New System.Web.UI.WebControls.DataGrid
            Me.dgLIBatch = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "dgLIBatch"
            ctrl.Width = New System.Web.UI.WebControls.Unit(100.0, System.Web.UI.WebControls.UnitType.Percentage)
            ctrl.CellSpacing = 1
            ctrl.CssClass = "grdDetails"
            ctrl.BorderStyle = System.Web.UI.WebControls.BorderStyle.None
            ctrl.AutoGenerateColumns = False
            Me.__BuildControl__control64(ctrl.AlternatingItemStyle)
            Me.__BuildControl__control65(ctrl.ItemStyle)
            Me.__BuildControl__control66(ctrl.HeaderStyle)
            Me.__BuildControl__control67(ctrl.Columns)
            Return ctrl
        End Function

        '''<summary>
        '''Control __BuildControldivLIBill.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControldivLIBill() As System.Web.UI.HtmlControls.HtmlGenericControl
            Dim ctrl As System.Web.UI.HtmlControls.HtmlGenericControl
            ctrl = New System.Web.UI.HtmlControls.HtmlGenericControl("div")
            Me.divLIBill = ctrl
            ctrl.ID = "divLIBill"
            ctrl.Attributes("class") = "LGShadow LGBorder"

            Dim __ctrl25 As System.Web.UI.WebControls.DataGrid
            Dim __parser As System.Web.UI.IParserAccessor = CType(ctrl, System.Web.UI.IParserAccessor)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "                                                                    "))
            __ctrl25 = Me.__BuildControldgLIBatch()
            __parser.AddParsedSubObject(__ctrl25)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                                "))
            Return ctrl
        End Function

        '''<summary>
        '''Control __BuildControl__control99.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub __BuildControl__control99(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
            __ctrl.CssClass = "grdAltItemStyle"
        End Sub

        '''<summary>
        '''Control __BuildControl__control100.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub __BuildControl__control100(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
            __ctrl.CssClass = "grdItemStyle"
        End Sub

        '''<summary>
        '''Control __BuildControl__control101.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub __BuildControl__control101(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
            __ctrl.CssClass = "grdHeader"
        End Sub

        '''<summary>
        '''Control __BuildControl__control104.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub __BuildControl__control104(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
            __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Right
            __ctrl.Width = New System.Web.UI.WebControls.Unit(2.0, System.Web.UI.WebControls.UnitType.Percentage)
        End Sub

        '''<summary>
        '''Control __BuildControl__control105.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub __BuildControl__control105(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
            __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Right
            __ctrl.Width = New System.Web.UI.WebControls.Unit(2.0, System.Web.UI.WebControls.UnitType.Percentage)
        End Sub

        '''<summary>
        '''Control __BuildControl__control103.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control103() As System.Web.UI.WebControls.BoundColumn
            Dim ctrl As System.Web.UI.WebControls.BoundColumn
            ctrl = New System.Web.UI.WebControls.BoundColumn
            ctrl.DataField = "Sl"
            ctrl.HeaderText = "Sl#."
            Me.__BuildControl__control104(ctrl.HeaderStyle)
            Me.__BuildControl__control105(ctrl.ItemStyle)
            Return ctrl
        End Function

        '''<summary>
        '''Control __BuildControl__control107.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub __BuildControl__control107(ByVal __ctrl As System.Web.UI.Control)
            Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("Bill#"))
        End Sub

        '''<summary>
        '''Control __BuildControl__control109.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control109() As System.Web.UI.WebControls.LinkButton
            Dim ctrl As System.Web.UI.WebControls.LinkButton
            ctrl = New System.Web.UI.WebControls.LinkButton
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbInvoice"
            ctrl.CommandName = "Select"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control109
            Return ctrl
        End Function

    End Class
End Namespace
