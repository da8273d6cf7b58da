Namespace ASP
Partial Public Class insurance_billsettlement_aspx
    Inherits Global.Insurance_BillSettlement

    Public Sub __DataBinding__control39(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim TargetControl As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim Container As System.Web.UI.WebControls.DataGridItem
        TargetControl = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(TargetControl.BindingContainer, System.Web.UI.WebControls.DataGridItem)
        TargetControl.Value = Global.System.Convert.ToString(System.Web.UI.DataBinder.Eval(Container, "DataItem.Pt_No"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control40() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl.TemplateControl = Me
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnbalance"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control40
        Return ctrl
    End Function

    Public Sub __DataBinding__control40(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim TargetControl As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim Container As System.Web.UI.WebControls.DataGridItem
        TargetControl = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(TargetControl.BindingContainer, System.Web.UI.WebControls.DataGridItem)
        TargetControl.Value = Global.System.Convert.ToString(System.Web.UI.DataBinder.Eval(Container, "DataItem.Balance"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control41() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl.TemplateControl = Me
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnLockStatus"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control41
        Return ctrl
    End Function

    Public Sub __DataBinding__control41(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim TargetControl As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim Container As System.Web.UI.WebControls.DataGridItem
        TargetControl = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(TargetControl.BindingContainer, System.Web.UI.WebControls.DataGridItem)
        TargetControl.Value = Global.System.Convert.ToString(System.Web.UI.DataBinder.Eval(Container, "DataItem.LockStatus"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Sub __BuildControl__control31(ByVal __ctrl As System.Web.UI.Control)

        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                                    "))

        Dim label1 As System.Web.UI.WebControls.Label

        label1 = __BuildControl__control32()

        __parser.AddParsedSubObject(label1)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                                    "))

        Dim hdnbill As System.Web.UI.HtmlControls.HtmlInputHidden

        hdnbill = __BuildControl__control33()

        __parser.AddParsedSubObject(hdnbill)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                                    "))

        Dim hdnBilltyp As System.Web.UI.HtmlControls.HtmlInputHidden

        hdnBilltyp = __BuildControl__control34()

        __parser.AddParsedSubObject(hdnBilltyp)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                                    "))

        Dim hdnpt As System.Web.UI.HtmlControls.HtmlInputHidden

        hdnpt = __BuildControl__control35()

        __parser.AddParsedSubObject(hdnpt)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                                    "))

        Dim hdnCrFlg As System.Web.UI.HtmlControls.HtmlInputHidden

        hdnCrFlg = __BuildControl__control36()

        __parser.AddParsedSubObject(hdnCrFlg)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                                    "))

        Dim hdnDate As System.Web.UI.HtmlControls.HtmlInputHidden

        hdnDate = __BuildControl__control37()

        __parser.AddParsedSubObject(hdnDate)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                                    "))

        Dim hdnPtnameval As System.Web.UI.HtmlControls.HtmlInputHidden

        hdnPtnameval = __BuildControl__control38()

        __parser.AddParsedSubObject(hdnPtnameval)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                                    "))

        Dim hdnBillvalue As System.Web.UI.HtmlControls.HtmlInputHidden

        hdnBillvalue = __BuildControl__control39()

        __parser.AddParsedSubObject(hdnBillvalue)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                                    "))

        Dim hdnbalance As System.Web.UI.HtmlControls.HtmlInputHidden

        hdnbalance = __BuildControl__control40()

        __parser.AddParsedSubObject(hdnbalance)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                                    "))

        Dim hdnLockStatus As System.Web.UI.HtmlControls.HtmlInputHidden

        hdnLockStatus = __BuildControl__control41()

        __parser.AddParsedSubObject(hdnLockStatus)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                                "))

    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Sub __BuildControl__control42(ByVal __ctrl As Global.System.Web.UI.WebControls.TableItemStyle)

        __ctrl.Font.Bold = True

        __ctrl.Width = New Global.System.Web.UI.WebControls.Unit(15, Global.System.Web.UI.WebControls.UnitType.Percentage)

    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control29() As System.Web.UI.WebControls.TemplateColumn

        Dim ctrl As New System.Web.UI.WebControls.TemplateColumn

        ctrl.HeaderTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control30))

        ctrl.ItemTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control31))

        __BuildControl__control42(ctrl.HeaderStyle)

        Return ctrl

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Sub __BuildControl__control44(ByVal __ctrl As Global.System.Web.UI.WebControls.TableItemStyle)

        __ctrl.Font.Bold = True

        __ctrl.CssClass = "HDRLEFT"

        __ctrl.Width = New Global.System.Web.UI.WebControls.Unit(10, Global.System.Web.UI.WebControls.UnitType.Percentage)

    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control43() As System.Web.UI.WebControls.BoundColumn

        Dim ctrl As New System.Web.UI.WebControls.BoundColumn

        ctrl.DataField = "Bm_No"

        ctrl.HeaderText = "Bill#"

        __BuildControl__control44(ctrl.HeaderStyle)

        Return ctrl

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Sub __BuildControl__control46(ByVal __ctrl As Global.System.Web.UI.WebControls.TableItemStyle)

        __ctrl.Font.Bold = True

        __ctrl.CssClass = "HDRLEFT"

        __ctrl.Width = New Global.System.Web.UI.WebControls.Unit(10, Global.System.Web.UI.WebControls.UnitType.Percentage)

    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control45() As System.Web.UI.WebControls.BoundColumn

        Dim ctrl As New System.Web.UI.WebControls.BoundColumn

        ctrl.DataField = "Type"

        ctrl.HeaderText = "Bill type"

        __BuildControl__control46(ctrl.HeaderStyle)

        Return ctrl

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Sub __BuildControl__control48(ByVal __ctrl As Global.System.Web.UI.WebControls.TableItemStyle)

        __ctrl.Font.Bold = True

        __ctrl.CssClass = "HDRLEFT"

        __ctrl.Width = New Global.System.Web.UI.WebControls.Unit(10, Global.System.Web.UI.WebControls.UnitType.Percentage)

    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Sub __BuildControl__control49(ByVal __ctrl As Global.System.Web.UI.WebControls.TableItemStyle)

    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control47() As System.Web.UI.WebControls.BoundColumn

        Dim ctrl As New System.Web.UI.WebControls.BoundColumn

        ctrl.DataField = "Bmd_Date"

        ctrl.HeaderText = "Bill Date"

        ctrl.DataFormatString = "{0:dd/MM/yyyy}"

        __BuildControl__control48(ctrl.HeaderStyle)

        __BuildControl__control49(ctrl.ItemStyle)

        Return ctrl

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Sub __BuildControl__control51(ByVal __ctrl As Global.System.Web.UI.WebControls.TableItemStyle)

        __ctrl.Font.Bold = True

        __ctrl.CssClass = "HDRLEFT"

        __ctrl.Width = New Global.System.Web.UI.WebControls.Unit(15, Global.System.Web.UI.WebControls.UnitType.Percentage)

    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control50() As System.Web.UI.WebControls.BoundColumn

        Dim ctrl As New System.Web.UI.WebControls.BoundColumn

        ctrl.DataField = "Pt_No"

        ctrl.HeaderText = "Patient ID"

        __BuildControl__control51(ctrl.HeaderStyle)

        Return ctrl

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Sub __BuildControl__control53(ByVal __ctrl As System.Web.UI.Control)

        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("Patient Name"))

    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control55() As System.Web.UI.WebControls.Label

        Dim ctrl As New System.Web.UI.WebControls.Label

        ctrl.TemplateControl = Me

        ctrl.ApplyStyleSheetSkin(Me)

        ctrl.ID = "lblPatientName"

        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control55

        Return ctrl

    End Function

    Public Sub __DataBinding__control55(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim TargetControl As System.Web.UI.WebControls.Label
        Dim Container As System.Web.UI.WebControls.DataGridItem
        TargetControl = CType(sender, System.Web.UI.WebControls.Label)
        Container = CType(TargetControl.BindingContainer, System.Web.UI.WebControls.DataGridItem)
        TargetControl.Text = Global.System.Convert.ToString(Me.Eval("Ptc_Name"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Sub __BuildControl__control54(ByVal __ctrl As System.Web.UI.Control)

        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                                    "))

        Dim lblPatientName As System.Web.UI.WebControls.Label

        lblPatientName = __BuildControl__control55()

        __parser.AddParsedSubObject(lblPatientName)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                                    <headerstyle fo" & _
                "nt-bold=""true"" cssclass=""HDRLEFT"" width=""15%"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                                "))

    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Sub __BuildControl__control56(ByVal __ctrl As Global.System.Web.UI.WebControls.TableItemStyle)

        __ctrl.Font.Bold = True

        __ctrl.Width = New Global.System.Web.UI.WebControls.Unit(15, Global.System.Web.UI.WebControls.UnitType.Percentage)

    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control52() As System.Web.UI.WebControls.TemplateColumn

        Dim ctrl As New System.Web.UI.WebControls.TemplateColumn

        ctrl.HeaderTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control53))

        ctrl.ItemTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control54))

        __BuildControl__control56(ctrl.HeaderStyle)

        Return ctrl

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Sub __BuildControl__control58(ByVal __ctrl As Global.System.Web.UI.WebControls.TableItemStyle)

        __ctrl.Font.Bold = True

        __ctrl.CssClass = "HDRRIGHT"

        __ctrl.HorizontalAlign = Global.System.Web.UI.WebControls.HorizontalAlign.Right

        __ctrl.Width = New Global.System.Web.UI.WebControls.Unit(10, Global.System.Web.UI.WebControls.UnitType.Percentage)

    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Sub __BuildControl__control59(ByVal __ctrl As Global.System.Web.UI.WebControls.TableItemStyle)

        __ctrl.HorizontalAlign = Global.System.Web.UI.WebControls.HorizontalAlign.Right

        __ctrl.Width = New Global.System.Web.UI.WebControls.Unit(10, Global.System.Web.UI.WebControls.UnitType.Percentage)

    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control57() As System.Web.UI.WebControls.BoundColumn

        Dim ctrl As New System.Web.UI.WebControls.BoundColumn

        ctrl.DataField = "Balance"

        ctrl.HeaderText = "Credit Amount"

        __BuildControl__control58(ctrl.HeaderStyle)

        __BuildControl__control59(ctrl.ItemStyle)

        Return ctrl

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Sub __BuildControl__control61(ByVal __ctrl As Global.System.Web.UI.WebControls.TableItemStyle)

        __ctrl.Font.Bold = True

        __ctrl.CssClass = "HDRLEFT"

        __ctrl.Width = New Global.System.Web.UI.WebControls.Unit(10, Global.System.Web.UI.WebControls.UnitType.Percentage)

    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control60() As System.Web.UI.WebControls.BoundColumn

        Dim ctrl As New System.Web.UI.WebControls.BoundColumn

        ctrl.DataField = "LockStatus"

        ctrl.HeaderText = "Lock Status"

        __BuildControl__control61(ctrl.HeaderStyle)

        Return ctrl

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Sub __BuildControl__control25(ByVal __ctrl As Global.System.Web.UI.WebControls.DataGridColumnCollection)

        Dim column1 As System.Web.UI.WebControls.BoundColumn

        column1 = __BuildControl__control26()

        __ctrl.Add(column1)

        Dim column2 As System.Web.UI.WebControls.TemplateColumn

        column2 = __BuildControl__control29()

        __ctrl.Add(column2)

        Dim column3 As System.Web.UI.WebControls.BoundColumn

        column3 = __BuildControl__control43()

        __ctrl.Add(column3)

        Dim column4 As System.Web.UI.WebControls.BoundColumn

        column4 = __BuildControl__control45()

        __ctrl.Add(column4)

        Dim column5 As System.Web.UI.WebControls.BoundColumn

        column5 = __BuildControl__control47()

        __ctrl.Add(column5)

        Dim column6 As System.Web.UI.WebControls.BoundColumn

        column6 = __BuildControl__control50()

        __ctrl.Add(column6)

        Dim column7 As System.Web.UI.WebControls.TemplateColumn

        column7 = __BuildControl__control52()

        __ctrl.Add(column7)

        Dim column8 As System.Web.UI.WebControls.BoundColumn

        column8 = __BuildControl__control57()

        __ctrl.Add(column8)

        Dim column9 As System.Web.UI.WebControls.BoundColumn

        column9 = __BuildControl__control60()

        __ctrl.Add(column9)

    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControldgSIBill() As System.Web.UI.WebControls.DataGrid

        Dim ctrl As New System.Web.UI.WebControls.DataGrid

        Me.dgSIBill = ctrl

        ctrl.ApplyStyleSheetSkin(Me)

        ctrl.ID = "dgSIBill"

        ctrl.Width = New Global.System.Web.UI.WebControls.Unit(99.80000305175781, Global.System.Web.UI.WebControls.UnitType.Percentage)

        ctrl.CellSpacing = 1

        ctrl.CssClass = "grdDetails"

        ctrl.BorderStyle = Global.System.Web.UI.WebControls.BorderStyle.None

        ctrl.AutoGenerateColumns = False

        __BuildControl__control22(ctrl.ItemStyle)

        __BuildControl__control23(ctrl.HeaderStyle)

        __BuildControl__control24(ctrl.AlternatingItemStyle)

        __BuildControl__control25(ctrl.Columns)

        Return ctrl

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControldivSIBill() As System.Web.UI.HtmlControls.HtmlGenericControl

        Dim ctrl As New System.Web.UI.HtmlControls.HtmlGenericControl("div")

        Me.divSIBill = ctrl

        ctrl.Attributes("class") = "grdList"

        ctrl.ID = "divSIBill"

        ctrl.Attributes("style") = "width: 100%;"

        Dim __parser As System.Web.UI.IParserAccessor = CType(ctrl, System.Web.UI.IParserAccessor)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                    "))

        Dim dgSIBill As System.Web.UI.WebControls.DataGrid

        dgSIBill = __BuildControldgSIBill()

        __parser.AddParsedSubObject(dgSIBill)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                "))

        Return ctrl

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlTxtSIred() As System.Web.UI.WebControls.TextBox

        Dim ctrl As New System.Web.UI.WebControls.TextBox

        Me.TxtSIred = ctrl

        ctrl.ApplyStyleSheetSkin(Me)

        ctrl.ID = "TxtSIred"

        ctrl.CssClass = "Multiple"

        ctrl.ReadOnly = True

        ctrl.Text = "Locked"

        ctrl.Width = New Global.System.Web.UI.WebControls.Unit(40, Global.System.Web.UI.WebControls.UnitType.Pixel)

        Return ctrl

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControllblSIRed() As System.Web.UI.WebControls.Label

        Dim ctrl As New System.Web.UI.WebControls.Label

        Me.lblSIRed = ctrl

        ctrl.ApplyStyleSheetSkin(Me)

        ctrl.ID = "lblSIRed"

        ctrl.ForeColor = Global.System.Drawing.Color.Black

        ctrl.Width = New Global.System.Web.UI.WebControls.Unit(293, Global.System.Web.UI.WebControls.UnitType.Pixel)

        Dim __parser As System.Web.UI.IParserAccessor = CType(ctrl, System.Web.UI.IParserAccessor)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("Invoice locked by some other user"))

        Return ctrl

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlbtnSICancel() As System.Web.UI.WebControls.Button

        Dim ctrl As New System.Web.UI.WebControls.Button

        Me.btnSICancel = ctrl

        ctrl.ApplyStyleSheetSkin(Me)

        ctrl.ID = "btnSICancel"

        ctrl.CssClass = "NewButton BtnStyleWidth"

        ctrl.Text = "Cancel"

        ctrl.UseSubmitBehavior = False

        Return ctrl

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control21() As System.Web.UI.HtmlControls.HtmlTableCell

        Dim ctrl As New System.Web.UI.HtmlControls.HtmlTableCell("td")

        ctrl.ColSpan = 9

        Dim __parser As System.Web.UI.IParserAccessor = CType(ctrl, System.Web.UI.IParserAccessor)

        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(39068, 351, True))

        Dim divSIBill As System.Web.UI.HtmlControls.HtmlGenericControl

        divSIBill = __BuildControldivSIBill()

        __parser.AddParsedSubObject(divSIBill)

        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(39419, 392, True))

        Dim TxtSIred As System.Web.UI.WebControls.TextBox

        TxtSIred = __BuildControlTxtSIred()

        __parser.AddParsedSubObject(TxtSIred)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                    "))

        Dim lblSIRed As System.Web.UI.WebControls.Label

        lblSIRed = __BuildControllblSIRed()

        __parser.AddParsedSubObject(lblSIRed)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                </span>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                "))

        Dim btnSICancel As System.Web.UI.WebControls.Button

        btnSICancel = __BuildControlbtnSICancel()

        __parser.AddParsedSubObject(btnSICancel)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        </tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                    </table" & _
                ">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                "))

        Return ctrl

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Sub __BuildControl__control20(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)

        Dim cell1 As System.Web.UI.HtmlControls.HtmlTableCell

        cell1 = __BuildControl__control21()

        __ctrl.Add(cell1)

    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControltrSIDetails() As System.Web.UI.HtmlControls.HtmlTableRow

        Dim ctrl As New System.Web.UI.HtmlControls.HtmlTableRow

        Me.trSIDetails = ctrl

        ctrl.ID = "trSIDetails"

        __BuildControl__control20(ctrl.Cells)

        Return ctrl

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControldivSearchInvoice() As System.Web.UI.HtmlControls.HtmlGenericControl

        Dim ctrl As New System.Web.UI.HtmlControls.HtmlGenericControl("div")

        Me.divSearchInvoice = ctrl

        ctrl.TemplateControl = Me

        ctrl.ID = "divSearchInvoice"

        ctrl.Attributes("class") = "LGBorder "

        ctrl.Attributes("style") = "width: 90%; position: absolute; border-radius: 5px; z-index: 1; box-sizing: border-box; cursor: pointer; background-color: lightgray; border: 1px; top: 60px; left: 50%; " & _
            "margin-left: -45%;"

        Dim __parser As System.Web.UI.IParserAccessor = CType(ctrl, System.Web.UI.IParserAccessor)

        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(39811, 943, True))

        Dim txtSIInvNo As System.Web.UI.HtmlControls.HtmlInputText

        txtSIInvNo = __BuildControltxtSIInvNo()

        __parser.AddParsedSubObject(txtSIInvNo)

        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(40754, 266, True))

        Dim txtSIPtName As System.Web.UI.HtmlControls.HtmlInputText

        txtSIPtName = __BuildControltxtSIPtName()

        __parser.AddParsedSubObject(txtSIPtName)

        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(41020, 281, True))

        Dim txtSIFrom As System.Web.UI.HtmlControls.HtmlInputText

        txtSIFrom = __BuildControltxtSIFrom()

        __parser.AddParsedSubObject(txtSIFrom)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                    "))

        Dim txtSITo As System.Web.UI.HtmlControls.HtmlInputText

        txtSITo = __BuildControltxtSITo()

        __parser.AddParsedSubObject(txtSITo)

        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(41301, 425, True))

        Dim txtSIPtNo As System.Web.UI.HtmlControls.HtmlInputText

        txtSIPtNo = __BuildControltxtSIPtNo()

        __parser.AddParsedSubObject(txtSIPtNo)

        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(41726, 377, True))

        Dim chkOp As System.Web.UI.WebControls.CheckBox

        chkOp = __BuildControlchkOp()

        __parser.AddParsedSubObject(chkOp)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        "))

        Dim chkIp As System.Web.UI.WebControls.CheckBox

        chkIp = __BuildControlchkIp()

        __parser.AddParsedSubObject(chkIp)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        "))

        Dim chkPharm As System.Web.UI.WebControls.CheckBox

        chkPharm = __BuildControlchkPharm()

        __parser.AddParsedSubObject(chkPharm)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        "))

        Dim chkBill As System.Web.UI.WebControls.CheckBox

        chkBill = __BuildControlchkBill()

        __parser.AddParsedSubObject(chkBill)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("<span style=""color: red"">*</span>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                    </div>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                " & _
                "</td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                <td class=""UserName"" style=""width: 10%;"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                    "))

        Dim chkStart As System.Web.UI.WebControls.CheckBox

        chkStart = __BuildControlchkStart()

        __parser.AddParsedSubObject(chkStart)

        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(42103, 505, True))

        Dim btnSISearch As System.Web.UI.WebControls.Button

        btnSISearch = __BuildControlbtnSISearch()

        __parser.AddParsedSubObject(btnSISearch)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                    "))

        Dim btnSIClose As System.Web.UI.WebControls.Button

        btnSIClose = __BuildControlbtnSIClose()

        __parser.AddParsedSubObject(btnSIClose)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            </tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            "))

        Dim trSIDetails As System.Web.UI.HtmlControls.HtmlTableRow

        trSIDetails = __BuildControltrSIDetails()

        __parser.AddParsedSubObject(trSIDetails)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                        </table>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    "))

        Return ctrl

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Sub __BuildControl__control64(ByVal __ctrl As Global.System.Web.UI.WebControls.TableItemStyle)

        __ctrl.CssClass = "grdAltItemStyle"

    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Sub __BuildControl__control65(ByVal __ctrl As Global.System.Web.UI.WebControls.TableItemStyle)

        __ctrl.CssClass = "grdItemStyle"

    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Sub __BuildControl__control66(ByVal __ctrl As Global.System.Web.UI.WebControls.TableItemStyle)

        __ctrl.Font.Bold = True

        __ctrl.CssClass = "grdHeader"

    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control68() As System.Web.UI.WebControls.BoundColumn

        Dim ctrl As New System.Web.UI.WebControls.BoundColumn

        ctrl.DataField = "Rcc_Slno"

        ctrl.Visible = False

        Return ctrl

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control69() As System.Web.UI.WebControls.BoundColumn

        Dim ctrl As New System.Web.UI.WebControls.BoundColumn

        ctrl.DataField = "Rcc_Finyear"

        ctrl.Visible = False

        Return ctrl

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Sub __BuildControl__control71(ByVal __ctrl As Global.System.Web.UI.WebControls.TableItemStyle)

        __ctrl.Font.Bold = True

        __ctrl.HorizontalAlign = Global.System.Web.UI.WebControls.HorizontalAlign.Right

        __ctrl.Width = New Global.System.Web.UI.WebControls.Unit(2, Global.System.Web.UI.WebControls.UnitType.Percentage)

    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Sub __BuildControl__control72(ByVal __ctrl As Global.System.Web.UI.WebControls.TableItemStyle)

        __ctrl.HorizontalAlign = Global.System.Web.UI.WebControls.HorizontalAlign.Right

        __ctrl.Width = New Global.System.Web.UI.WebControls.Unit(2, Global.System.Web.UI.WebControls.UnitType.Percentage)

    End Sub

End Class
End Namespace
