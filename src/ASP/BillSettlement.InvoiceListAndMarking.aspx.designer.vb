Option Strict On
Option Explicit On

Imports System.Globalization
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
Partial Public Class insurance_billsettlement_aspx
    Inherits Global.Insurance_BillSettlement

    Public Sub __DataBinding__control109(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim item As DataGridItem
        Dim link As LinkButton = CType(sender, LinkButton)
        item = DirectCast(link.BindingContainer, DataGridItem)
        link.CommandArgument = Convert.ToString(DataBinder.Eval(item, "DataItem.Data"), CultureInfo.CurrentCulture)
        link.Text = Convert.ToString(DataBinder.Eval(item, "DataItem.Bm_No"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control108(ByVal ctrl As Control)
        Dim link As LinkButton
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                                    "))
        link = __BuildControl__control109()
        parser.AddParsedSubObject(link)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                                "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control106() As TemplateColumn
        Dim column As New TemplateColumn()
        column.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control107))
        column.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control108))
        Return column
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control110() As BoundColumn
        Dim column As New BoundColumn()
        column.DataField = "Type"
        column.HeaderText = "Module"
        Return column
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control111() As BoundColumn
        Dim column As New BoundColumn()
        column.DataField = "Bmd_Date"
        column.HeaderText = "Bill Date"
        column.DataFormatString = "{0:dd/MMM/yyyy}"
        Return column
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control112() As BoundColumn
        Dim column As New BoundColumn()
        column.DataField = "Ptc_Name"
        column.HeaderText = "Patient Name"
        Return column
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control114(ByVal style As TableItemStyle)
        style.HorizontalAlign = HorizontalAlign.Right
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control115(ByVal style As TableItemStyle)
        style.HorizontalAlign = HorizontalAlign.Right
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control113() As BoundColumn
        Dim column As New BoundColumn()
        column.DataField = "Balance"
        column.HeaderText = "Credit Amount"
        column.DataFormatString = "{0:##,##0.00}"
        __BuildControl__control114(column.HeaderStyle)
        __BuildControl__control115(column.ItemStyle)
        Return column
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control116() As BoundColumn
        Dim column As New BoundColumn()
        column.DataField = "LockStatus"
        column.Visible = False
        Return column
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control102(ByVal columns As DataGridColumnCollection)
        Dim column1 As BoundColumn = __BuildControl__control103()
        columns.Add(column1)
        Dim column2 As TemplateColumn = __BuildControl__control106()
        columns.Add(column2)
        Dim column3 As BoundColumn = __BuildControl__control110()
        columns.Add(column3)
        Dim column4 As BoundColumn = __BuildControl__control111()
        columns.Add(column4)
        Dim column5 As BoundColumn = __BuildControl__control112()
        columns.Add(column5)
        Dim column6 As BoundColumn = __BuildControl__control113()
        columns.Add(column6)
        Dim column7 As BoundColumn = __BuildControl__control116()
        columns.Add(column7)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControldgLIInvoice() As DataGrid
        Dim grid As New DataGrid()
        dgLIInvoice = grid
        grid.ApplyStyleSheetSkin(Me)
        grid.ID = "dgLIInvoice"
        grid.Width = New Unit(98.0R, UnitType.Percentage)
        grid.CellSpacing = 1
        grid.CssClass = "grdDetails"
        grid.BorderStyle = BorderStyle.None
        grid.AutoGenerateColumns = False
        __BuildControl__control99(grid.AlternatingItemStyle)
        __BuildControl__control100(grid.ItemStyle)
        __BuildControl__control101(grid.HeaderStyle)
        __BuildControl__control102(grid.Columns)
        Return grid
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControldivLIInvoice() As HtmlGenericControl
        Dim div As New HtmlGenericControl("div")
        divLIInvoice = div
        CType(div, IAttributeAccessor).SetAttribute("class", "grdList")
        div.ID = "divLIInvoice"
        Dim grid As DataGrid
        Dim parser As IParserAccessor = div
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                    "))
        grid = __BuildControldgLIInvoice()
        parser.AddParsedSubObject(grid)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                "))
        Return div
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control63() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        cell.ColSpan = 9
        Dim billDiv, invoiceDiv As HtmlGenericControl
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(42608, 390, True))
        billDiv = __BuildControldivLIBill()
        parser.AddParsedSubObject(billDiv)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                "))
        invoiceDiv = __BuildControldivLIInvoice()
        parser.AddParsedSubObject(invoiceDiv)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(42998, 449, True))
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control62(ByVal cells As HtmlTableCellCollection)
        Dim cell As HtmlTableCell = __BuildControl__control63()
        cells.Add(cell)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControltrLIDetails() As HtmlTableRow
        Dim row As New HtmlTableRow()
        trLIDetails = row
        row.ID = "trLIDetails"
        __BuildControl__control62(row.Cells)
        Return row
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlTxtLIred() As TextBox
        Dim txt As New TextBox()
        TxtLIred = txt
        txt.ApplyStyleSheetSkin(Me)
        txt.ID = "TxtLIred"
        txt.CssClass = "Multiple"
        txt.ReadOnly = True
        txt.Width = New Unit(20.0R, UnitType.Pixel)
        Return txt
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabel1() As Label
        Dim lbl As New Label()
        Label1 = lbl
        lbl.ApplyStyleSheetSkin(Me)
        lbl.ID = "Label1"
        Dim parser As IParserAccessor
        lbl.Width = New Unit(293.0R, UnitType.Pixel)
        parser = lbl
        parser.AddParsedSubObject(New LiteralControl("Invoice locked by some other user"))
        Return lbl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control119() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        cell.Align = "left"
        Dim txt As TextBox
        Dim lbl As Label
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        txt = __BuildControlTxtLIred()
        parser.AddParsedSubObject(txt)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        <strong>" & vbCrLf & "                                            "))
        lbl = __BuildControlLabel1()
        parser.AddParsedSubObject(lbl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </strong>" & vbCrLf & "                                    "))
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control118(ByVal cells As HtmlTableCellCollection)
        Dim cell As HtmlTableCell = __BuildControl__control119()
        cells.Add(cell)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control117() As HtmlTableRow
        Dim row As New HtmlTableRow()
        __BuildControl__control118(row.Cells)
        Return row
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControldivListInvoice() As HtmlGenericControl
        Dim div As New HtmlGenericControl("div")
        divListInvoice = div
        div.TemplateControl = Me
        div.ID = "divListInvoice"
        CType(div, IAttributeAccessor).SetAttribute("class", "LGShadow LGBorder")
        CType(div, IAttributeAccessor).SetAttribute("style", "top: 48%; bottom: 79%; left: -3%; right: 10%; width: 60%; position: absolute; border-radius: 5px; z-index: 1; margin: -12% 26%; cursor: pointer; display: block; background-color: rgb(247, 247, 247); border: 1")
        Dim detailsRow, lockRow As HtmlTableRow
        Dim parser As IParserAccessor = div
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(43447, 773, True))
        detailsRow = __BuildControltrLIDetails()
        parser.AddParsedSubObject(detailsRow)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </table>" & vbCrLf & "                                    </td>" & vbCrLf & "                                </tr>" & vbCrLf & "                                "))
        lockRow = __BuildControl__control117()
        parser.AddParsedSubObject(lockRow)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </tbody>" & vbCrLf & "                        </table>" & vbCrLf & "                    "))
        Return div
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllblPaidAmount() As Label
        Dim lbl As New Label()
        lblPaidAmount = lbl
        lbl.ApplyStyleSheetSkin(Me)
        lbl.ID = "lblPaidAmount"
        Return lbl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control120(ByVal style As TableItemStyle)
        style.CssClass = "grdAltItemStyle"
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control121(ByVal style As TableItemStyle)
        style.CssClass = "grdItemStyle"
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control122(ByVal style As TableItemStyle)
        style.CssClass = "grdHeader"
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control124() As BoundColumn
        Dim column As New BoundColumn()
        column.DataField = "Type"
        column.Visible = False
        Return column
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control125() As BoundColumn
        Dim column As New BoundColumn()
        column.DataField = "Slno"
        column.Visible = False
        Return column
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control126() As BoundColumn
        Dim column As New BoundColumn()
        column.DataField = "Pd_Code"
        column.Visible = False
        Return column
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control127() As BoundColumn
        Dim column As New BoundColumn()
        column.DataField = "Pc_Code"
        column.Visible = False
        Return column
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control128() As BoundColumn
        Dim column As New BoundColumn()
        column.DataField = "Sl"
        column.HeaderText = "Sl#"
        column.HeaderStyle.HorizontalAlign = HorizontalAlign.Right
        column.ItemStyle.HorizontalAlign = HorizontalAlign.Right
        Return column
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control129() As BoundColumn
        Dim column As New BoundColumn()
        column.DataField = "Billdate"
        column.HeaderText = "Bill Date"
        column.DataFormatString = "{0:dd/MMM/yyyy}"
        Return column
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control130() As BoundColumn
        Dim column As New BoundColumn()
        column.DataField = "Billno"
        column.HeaderText = "Bill#"
        Return column
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control131() As BoundColumn
        Dim column As New BoundColumn()
        column.DataField = "Item"
        column.HeaderText = "Procedure"
        Return column
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control132() As BoundColumn
        Dim column As New BoundColumn()
        column.DataField = "Credit"
        column.HeaderText = "Amount Due"
        column.HeaderStyle.HorizontalAlign = HorizontalAlign.Right
        column.ItemStyle.HorizontalAlign = HorizontalAlign.Right
        Return column
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control134(ByVal ctrl As Control)
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("Amount Received"))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control136() As HtmlInputText
        Dim input As New HtmlInputText()
        input.TemplateControl = Me
        input.ID = "txtAmount"
        CType(input, IAttributeAccessor).SetAttribute("type", "text")
        input.MaxLength = 13
        input.Size = 15
        CType(input, IAttributeAccessor).SetAttribute("class", "textbox")
        CType(input, IAttributeAccessor).SetAttribute("style", "text-align: right")
        CType(input, IAttributeAccessor).SetAttribute("onblur", "CalculateAmount()")
        Return input
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control135(ByVal ctrl As Control)
        Dim input As HtmlInputText
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                        "))
        input = __BuildControl__control136()
        parser.AddParsedSubObject(input)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                    "))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control137(ByVal style As TableItemStyle)
        style.HorizontalAlign = HorizontalAlign.Right
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control138(ByVal style As TableItemStyle)
        style.HorizontalAlign = HorizontalAlign.Right
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control133() As TemplateColumn
        Dim column As New TemplateColumn()
        column.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control134))
        column.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control135))
        __BuildControl__control137(column.HeaderStyle)
        __BuildControl__control138(column.ItemStyle)
        Return column
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control139() As BoundColumn
        Dim column As New BoundColumn()
        column.DataField = "Billdate"
        column.Visible = False
        Return column
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control123(ByVal columns As DataGridColumnCollection)
        Dim typeColumn As BoundColumn = __BuildControl__control124()
        columns.Add(typeColumn)
        Dim amountColumn As TemplateColumn
        Dim billDateColumn As BoundColumn
        Dim slnoColumn As BoundColumn = __BuildControl__control125()
        columns.Add(slnoColumn)
        Dim pdCodeColumn As BoundColumn = __BuildControl__control126()
        columns.Add(pdCodeColumn)
        Dim pcCodeColumn As BoundColumn = __BuildControl__control127()
        columns.Add(pcCodeColumn)
        Dim slColumn As BoundColumn = __BuildControl__control128()
        columns.Add(slColumn)
        Dim billDateShownColumn As BoundColumn = __BuildControl__control129()
        columns.Add(billDateShownColumn)
        Dim billNoColumn As BoundColumn = __BuildControl__control130()
        columns.Add(billNoColumn)
        Dim itemColumn As BoundColumn = __BuildControl__control131()
        columns.Add(itemColumn)
        Dim creditColumn As BoundColumn = __BuildControl__control132()
        columns.Add(creditColumn)
        amountColumn = __BuildControl__control133()
        columns.Add(amountColumn)
        billDateColumn = __BuildControl__control139()
        columns.Add(billDateColumn)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControldgProcDetails() As DataGrid
        Dim grid As New DataGrid()
        dgProcDetails = grid
        grid.ApplyStyleSheetSkin(Me)
        grid.ID = "dgProcDetails"
        grid.Width = New Unit(98.0R, UnitType.Percentage)
        grid.BorderStyle = BorderStyle.None
        grid.AutoGenerateColumns = False
        grid.CssClass = "grdDetails"
        __BuildControl__control120(grid.AlternatingItemStyle)
        __BuildControl__control121(grid.ItemStyle)
        __BuildControl__control122(grid.HeaderStyle)
        __BuildControl__control123(grid.Columns)
        Return grid
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtTotalAmt() As HtmlInputText
        Dim input As New HtmlInputText()
        txtTotalAmt = input
        input.ID = "txtTotalAmt"
        CType(input, IAttributeAccessor).SetAttribute("type", "text")
        input.MaxLength = 13
        input.Size = 15
        CType(input, IAttributeAccessor).SetAttribute("class", "textbox")
        CType(input, IAttributeAccessor).SetAttribute("style", "text-align: right")
        CType(input, IAttributeAccessor).SetAttribute("readonly", "readonly")
        Return input
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnProcSave() As Button
        Dim btn As New Button()
        btnProcSave = btn
        btn.ApplyStyleSheetSkin(Me)
        btn.ID = "btnProcSave"
        btn.Text = "Save"
        btn.CssClass = "btnNormal"
        btn.UseSubmitBehavior = False
        Return btn
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnProcCancel() As Button
        Dim btn As New Button()
        btnProcCancel = btn
        btn.ApplyStyleSheetSkin(Me)
        btn.ID = "btnProcCancel"
        btn.CssClass = "btnNormal"
        btn.Text = "Cancel"
        btn.UseSubmitBehavior = False
        Return btn
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControldivMarking() As HtmlGenericControl
        Dim div As New HtmlGenericControl("div")
        divMarking = div
        div.TemplateControl = Me
        div.ID = "divMarking"
        CType(div, IAttributeAccessor).SetAttribute("class", "divReportForm")
        CType(div, IAttributeAccessor).SetAttribute("style", "left: 264px; top: 16%; width: 700px")
        Dim paidLabel As Label
        Dim grid As DataGrid
        Dim totalInput As HtmlInputText
        Dim saveButton, cancelButton As Button
        Dim parser As IParserAccessor = div
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(44220, 1242, True))
        paidLabel = __BuildControllblPaidAmount()
        parser.AddParsedSubObject(paidLabel)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(45462, 551, True))
        grid = __BuildControldgProcDetails()
        parser.AddParsedSubObject(grid)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(46013, 350, True))
        totalInput = __BuildControltxtTotalAmt()
        parser.AddParsedSubObject(totalInput)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(46363, 647, True))
        saveButton = __BuildControlbtnProcSave()
        parser.AddParsedSubObject(saveButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        cancelButton = __BuildControlbtnProcCancel()
        parser.AddParsedSubObject(cancelButton)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(47010, 323, True))
        Return div
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlDiv_Table_Detl() As HtmlGenericControl
        Dim div As New HtmlGenericControl("div")
        Div_Table_Detl = div
        div.TemplateControl = Me
        div.ID = "Div_Table_Detl"
        CType(div, IAttributeAccessor).SetAttribute("style", "display: none; width: 100%; height: 100%; overflow: hidden;")
        Dim parser As IParserAccessor = div
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        <iframe id=""LoadChild"" style=""width: 100%; height: 100%; overflow: hidden; border: none;""></iframe>" & vbCrLf & "                    "))
        Return div
    End Function
End Class
End Namespace
