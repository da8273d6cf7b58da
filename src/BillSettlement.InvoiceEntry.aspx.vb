' Code-behind for an insurance bill settlement page, where an invoice is checked against a receipt
' batch and its amounts are loaded for settlement. CheckInvoiceEntry validates the receipt and
' invoice and loads amounts, either from the saved settlement in edit mode "E" or from the open
' invoice. It then locks the invoice through InsuranceBLL.LockBillDetails. Hidden fields such as
' hidModule, hidModSlno, hidBackupModule and hidBackupSlno carry the selection across postbacks,
' and the next check uses them to release the previous backup. Dialogs are hidden twice: by client
' script through RunScript and by setting Visible on the server controls. The grid ItemDataBound
' handlers format amounts with the pattern held in hdnDecimal and set column alignment.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls


Partial Class Insurance_BillSettlement
    Inherits System.Web.UI.Page
    ''' <summary>
    ''' Clears every entry box and hidden selection field, then rebinds the rejection categories.
    ''' Because txtRecNo is emptied first, the branch below hides the dialogs and returns before the
    ''' balance lookup.
    ''' </summary>
    Protected Sub btnCancel_Click(sender As Object, e As System.EventArgs) Handles btnCancel.Click

        txtInvNo.Text = ""
        txtInvocieDate.InnerText = ""
        txtInsurComap.InnerText = ""
        txtInsuClaimId.Value = ""
        txtCredit.InnerText = ""
        txtPatName.Text = ""
        txtPaidAmt.Text = ""
        txtRejctionAmt.InnerText = ""
        txtExtraAmt.InnerText = ""
        txtBalance.InnerText = ""
        txtRemarks.Text = ""
        hidModSlno.Value = ""
        hidModule.Value = ""
        hidOldInvoice.Value = ""
        trSIDetails.Visible = False
        txtBalanceAmt.Text = ""
        txtCard.InnerText = ""
        txtCash.InnerText = ""
        txtCustomer.InnerText = ""
        txtCredit.InnerText = ""
        txtbank.InnerText = ""
        txtReceiptAmt.InnerText = ""
        txtRecNo.Text = ""
        txtCheque.InnerText = ""
        txtWriteoff.Text = ""
        txtDiscount.Text = ""
        txtChequeDD.InnerText = ""
        txtCheque.InnerText = ""
        Call BindRejectionCategory("F", "P", "")
        If txtRecNo.Text = "" Then
            txtRecNo.Focus()
            divViewSettlement.Visible = False
            divSearchInvoice.Visible = False
            divdialogoverlay.Visible = False
            divMarking.Visible = False
            Exit Sub
        End If
        Dim tb As New DataTable
        tb = InsuranceBLL.BatchDetails(hidRccSlno.Value, "Sa")
        If tb.Rows.Count > 0 Then
            ' A null Balance becomes 0 before Val, so it shows as zero formatted with the
            ' hdnDecimal pattern.
            txtBalanceAmt.Text = Format(Val(IIf(IsDBNull(tb.Rows(0)("Balance")), 0, tb.Rows(0)("Balance"))), hdnDecimal.Value)

        Else
            txtBalanceAmt.Text = Format(0, hdnDecimal.Value)
            txtRecNo.Text = ""
            txtRecNo.Focus()
            Call RunScript("ShowError('Warning','Balance total found zero');", False)
            Exit Sub
        End If


        txtInvNo.Focus()
        hidFocusElement.Value = "txtInvNo"

        Call RunScript("$('#divViewSettlement').hide();", False)
        Call RunScript("$('#divSearchInvoice').hide();", False)
        Call RunScript("$('#divMarking').hide();", False)
        divViewSettlement.Visible = False
        divSearchInvoice.Visible = False
        Call RunScript("$('#divdialogoverlay').hide();", True)
        divdialogoverlay.Visible = False
        divMarking.Visible = False
        trSIDetails.Visible = False
    End Sub
    ''' <summary>
    ''' Outside edit mode the checks run in this order: release the previous backup, require a
    ''' receipt number, require its resolved serial in hidRccSlno, require a nonzero balance,
    ''' require an invoice number, reject an invoice already processed on this receipt, and require
    ''' a customer for the receipt. Each failure shows a warning and returns before any lock is
    ''' taken.
    ''' </summary>
    Sub CheckInvoiceEntry()
        Try
            Dim dtInvoice As DataTable
            Dim CustCode As String
            If EdMode <> "E" Then
                If hidBackupSlno.Value <> "" Then
                    ' The previously loaded invoice, recorded in hidBackupModule and
                    ' hidBackupSlno, is passed to BackupReceiptDetails with "D" before a new one
                    ' is checked. These fields are filled when an invoice loads and cleared when
                    ' it is found locked.
                    Call InsuranceBLL.BackupReceiptDetails(hidBackupModule.Value.Trim, hidBackupSlno.Value, "D")
                End If

                If txtRecNo.Text = "" Then
                    txtRecNo.Focus()
                    Call RunScript("ShowError('Warning','Enter the receipt #');", False)
                    Exit Sub
                End If

                If hidRccSlno.Value = "" Then
                    txtRecNo.Text = ""
                    txtRecNo.Focus()
                    Call RunScript("ShowError('Warning','Enter a valid receipt #');", False)
                    Exit Sub
                End If

                ' Val returns 0 for empty or non-numeric text, so a blank balance box also stops
                ' here.
                If Val(txtBalanceAmt.Text) = 0 Then
                    txtRecNo.Focus()

                    Call RunScript("ShowError('Warning','Balance amount found zero,select another receipt #');", False)
                    Exit Sub
                End If


                If txtInvNo.Text = "" Then
                    txtInvNo.Focus()
                    hidFocusElement.Value = "txtInvNo"
                    Call RunScript("ShowError('Warning','Enter invoice #');", False)
                    Exit Sub
                End If

                ' The invoice number is left-padded with zeros to six characters, so "123" becomes
                ' "000123" and longer numbers pass unchanged. Any row returned for mode "CE" means
                ' this invoice was already used on the receipt.
                Dim DtMulMod As DataTable = InsuranceBLL.CheckMultipleBatch(hidRccSlno.Value, "CE", hidModSlno.Value, hidModule.Value, txtInvNo.Text.PadLeft(6, "0"c).Trim, "")
                If DtMulMod.Rows.Count > 0 Then
                    Call RunScript("ShowError('Warning','Invoice already processed against above receipt #');", False)
                    Exit Sub
                End If

                ' CustCode is assigned only outside edit mode, and it is read only by the non-edit
                ' lookup below.
                CustCode = InsuranceBLL.GetCustomerSettlement(hidRccSlno.Value, "F")
                If CustCode = "" Then
                    Call RunScript("ShowError('Warning','Customer against the receipt not found');", False)
                    Exit Sub
                End If
                DtMulMod.Clear()

            End If

            ' Maps OP, IP and Receipt to OPC, IPC and OPR. Any other value, including one already
            ' mapped, is left as is, so a repeated check does not remap it.
            If hidModule.Value = "OP" Then
                hidModule.Value = "OPC"
            ElseIf hidModule.Value = "IP" Then
                hidModule.Value = "IPC"
            ElseIf hidModule.Value = "Receipt" Then
                hidModule.Value = "OPR"
            End If
            ' Edit mode reads the saved invoice by module and serial. A new entry searches by
            ' module, serial, customer code and the typed invoice number.
            If EdMode = "E" Then
                dtInvoice = InsuranceBLL.InvoiceDetails(hidModule.Value, hidModSlno.Value)
            Else
                dtInvoice = InsuranceBLL.CheckInvoiceEntry(hidModule.Value, hidModSlno.Value, CustCode, txtInvNo.Text)
            End If

            If dtInvoice.Rows.Count > 0 Then

                If EdMode = "E" Then
                    divWritDisc.Visible = True
                    btnAdd.Visible = True
                    btnEdit.Visible = True
                    btnDelete.Visible = True
                    btnSave.Visible = False
                    Dim TotalCredit As Double
                    ' Formatting with the hdnDecimal pattern and converting back rounds the stored
                    ' credit to that pattern's precision before it is added below.
                    TotalCredit = CDbl(Format(IIf(IsDBNull(dtInvoice.Rows(0)("Credit")), 0, Val(dtInvoice.Rows(0)("Credit"))), hdnDecimal.Value))
                    txtInsurComap.InnerText = IIf(IsDBNull(dtInvoice.Rows(0)("Insurance")), "", dtInvoice.Rows(0)("Insurance"))
                    txtPatName.Text = IIf(IsDBNull(dtInvoice.Rows(0)("Ptc_Name")), "", dtInvoice.Rows(0)("Ptc_Name"))
                    If Not IsDBNull(dtInvoice.Rows(0)("Bmd_Date")) Then
                        txtInvocieDate.InnerText = Format(dtInvoice.Rows(0)("Bmd_Date"), "dd/MM/yyyy")
                    Else
                        txtInvocieDate.InnerText = ""
                    End If
                    '********************Editing******************
                    Dim mulBatch As New DataTable
                    ' Reads the receipt-line amounts in mode "EM" for rcnslno. Rows(0) is read
                    ' without a row count, so an empty result throws and ends in the Catch block
                    ' with only some fields filled.
                    mulBatch = InsuranceBLL.CheckMultipleBatch(hidRccSlno.Value, "EM", "", rcnslno, "", "")
                    Dim rcnpendamt, rcnextamt, rdndiscount, rcndispute, rcnamt As Double
                    rcnamt = IIf(IsDBNull(mulBatch.Rows(0)("rcn_amount")), 0, mulBatch.Rows(0)("rcn_amount"))
                    rcnpendamt = IIf(IsDBNull(mulBatch.Rows(0)("RCN_PENDAMT")), 0, mulBatch.Rows(0)("RCN_PENDAMT"))
                    rcnextamt = IIf(IsDBNull(mulBatch.Rows(0)("RCN_EXTAMT")), 0, mulBatch.Rows(0)("RCN_EXTAMT"))
                    rdndiscount = IIf(IsDBNull(mulBatch.Rows(0)("RDN_DISCOUNT")), 0, mulBatch.Rows(0)("RDN_DISCOUNT"))

                    rcndispute = IIf(IsDBNull(mulBatch.Rows(0)("RCN_DISPUT")), 0, mulBatch.Rows(0)("RCN_DISPUT"))
                    txtInsuClaimId.Value = IIf(IsDBNull(mulBatch.Rows(0)("Rcc_Claimno")), "", mulBatch.Rows(0)("Rcc_Claimno"))
                    txtRejctioncat.Text = IIf(IsDBNull(mulBatch.Rows(0)("Rjc_Code")), "", mulBatch.Rows(0)("Rjc_Code"))
                    txtRejctionDescr.Value = IIf(IsDBNull(mulBatch.Rows(0)("Rjc_Reason")), "", mulBatch.Rows(0)("Rjc_Reason"))
                    txtRemarks.Text = IIf(IsDBNull(mulBatch.Rows(0)("Rcc_Remarks")), "", mulBatch.Rows(0)("Rcc_Remarks"))
                    ' Adds back what this settlement already applied, so the box shows the credit
                    ' outstanding before it. For example, credit 100, rcn_amount 250, dispute 20
                    ' and discount 30 show 400, and the paid box shows rcn_amount plus extra, 250
                    ' + 15 = 265.
                    txtCredit.InnerText = Format(TotalCredit + rcnamt + rcndispute + rdndiscount, hdnDecimal.Value)
                    txtPaidAmt.Text = Format(rcnamt + rcnextamt, hdnDecimal.Value)
                    hdnCredit.Value = Format(rcnamt + rcnextamt, hdnDecimal.Value)
                    txtWriteoff.Text = Format(rcndispute, hdnDecimal.Value)
                    txtDiscount.Text = Format(rdndiscount, hdnDecimal.Value)
                    txtRejctionAmt.InnerText = Format(rcnpendamt, hdnDecimal.Value)
                    ' RCN_PENDAMT fills the rejection and balance boxes and hidRejAmt, while
                    ' RCN_EXTAMT fills the extra box and hidExtraAmt; the save sends these boxes
                    ' back as the rejected and extra amounts.
                    txtExtraAmt.InnerText = Format(rcnextamt, hdnDecimal.Value)
                    txtBalance.InnerText = Format(rcnpendamt, hdnDecimal.Value)
                    ' Write-off and discount cannot be changed in edit mode; their loaded values
                    ' stay in hidWriteOff and hidDiscount.
                    txtWriteoff.Enabled = False
                    txtDiscount.Enabled = False
                    ' These hidden copies keep the amounts as loaded across postbacks, apart from
                    ' the editable boxes.
                    hidPaidAmt.Value = Format(rcnamt + rcnextamt, hdnDecimal.Value)
                    hidExtraAmt.Value = Format(rcnextamt, hdnDecimal.Value)
                    hidRejAmt.Value = Format(rcnpendamt, hdnDecimal.Value)
                    hidWriteOff.Value = Format(rcndispute, hdnDecimal.Value)
                    hidDiscount.Value = Format(rdndiscount, hdnDecimal.Value)

                    hidRcnAmt.Value = Format(rcnamt, hdnDecimal.Value)
                Else
                    ' For a new entry the whole outstanding credit is proposed as the paid amount,
                    ' with balance, rejection and extra all zero.
                    txtCredit.InnerText = Format(IIf(IsDBNull(dtInvoice.Rows(0)("Credit")), 0, Val(dtInvoice.Rows(0)("Credit"))), hdnDecimal.Value)
                    txtPaidAmt.Text = Format(IIf(IsDBNull(dtInvoice.Rows(0)("Credit")), 0, Val(dtInvoice.Rows(0)("Credit"))), hdnDecimal.Value)
                    hdnCredit.Value = Format(IIf(IsDBNull(dtInvoice.Rows(0)("Credit")), 0, Val(dtInvoice.Rows(0)("Credit"))), hdnDecimal.Value)
                    txtBalance.InnerText = Format(0, hdnDecimal.Value)
                    txtRejctionAmt.InnerText = Format(0, hdnDecimal.Value)
                    txtExtraAmt.InnerText = Format(0, hdnDecimal.Value)


                    ' A credit of zero or less means nothing is left to settle. Only the credit
                    ' box is cleared, so the paid box and hdnCredit keep the formatted zero.
                    If Val(txtCredit.InnerText) <= 0 Then
                        txtCredit.InnerText = ""
                        txtInvNo.Focus()
                        hidFocusElement.Value = "txtInvNo"
                        Call RunScript("ShowError('Warning','Fully settled invoice');", False)
                        Exit Sub
                    End If

                    If Not IsDBNull(dtInvoice.Rows(0)("Bmd_Date")) Then
                        txtInvocieDate.InnerText = Format(dtInvoice.Rows(0)("Bmd_Date"), "dd/MM/yyyy")
                    Else
                        txtInvocieDate.InnerText = ""
                    End If
                    txtInsurComap.InnerText = IIf(IsDBNull(dtInvoice.Rows(0)("Insurance")), "", dtInvoice.Rows(0)("Insurance"))
                    txtPatName.Text = IIf(IsDBNull(dtInvoice.Rows(0)("Ptc_Name")), "", dtInvoice.Rows(0)("Ptc_Name"))
                    ' Builds module/number, for example "OPC/" followed by Bm_No, and replaces the
                    ' typed invoice number with it.
                    hidOldInvoice.Value = hidModule.Value & "/" & IIf(IsDBNull(dtInvoice.Rows(0)("Bm_No")), "", dtInvoice.Rows(0)("Bm_No"))
                    txtInvNo.Text = hidOldInvoice.Value
                    hidModSlno.Value = IIf(IsDBNull(dtInvoice.Rows(0)("Bmc_Slno")), "", dtInvoice.Rows(0)("Bmc_Slno"))
                    ' Recording the serial and module as the backup lets the next call release
                    ' this invoice with "D" before checking another.
                    hidBackupSlno.Value = hidModSlno.Value
                    hidBackupModule.Value = hidModule.Value
                End If


            Else
                txtInvNo.Focus()
                hidFocusElement.Value = "txtInvNo"
                Call RunScript("ShowError('Warning','No such invoice found')", False)

                Exit Sub
            End If

            If EdMode <> "E" Then
                divWritDisc.Visible = False
                Dim lockcount As Integer
                Dim tb As New DataTable

                ' Mode "S" returns the LockCount for the invoice. With no rows, lockcount keeps
                ' its Integer default of 0 and the invoice counts as free.
                tb = InsuranceBLL.BackupReceiptDetails(hidModule.Value, hidModSlno.Value, "S")
                If tb.Rows.Count > 0 Then
                    lockcount = Val(IIf(IsDBNull(tb.Rows(0)("LockCount")), 0, tb.Rows(0)("LockCount")))

                End If

                ' A locked invoice clears everything just loaded, including the backup fields, so
                ' the next check does not send this invoice to BackupReceiptDetails.
                If lockcount > 0 Then
                    txtInvocieDate.InnerText = ""
                    txtInsurComap.InnerText = ""
                    txtInsuClaimId.Value = ""
                    txtCredit.InnerText = ""
                    txtPatName.Text = ""
                    txtPaidAmt.Text = ""
                    hdnCredit.Value = ""
                    txtRejctionAmt.InnerText = ""
                    txtExtraAmt.InnerText = ""
                    txtBalance.InnerText = ""
                    txtRemarks.Text = ""
                    hidModSlno.Value = ""
                    hidBackupSlno.Value = ""
                    hidModule.Value = ""
                    hidBackupModule.Value = ""
                    hidOldInvoice.Value = ""
                    txtInvNo.Focus()
                    hidFocusElement.Value = "txtInvNo"
                    Call RunScript("ShowError('Warning','Already another user using the invoice');", False)

                    Exit Sub
                End If

                ' The lock records the client IP from _genFun and Environment.UserName, which is
                ' the account of the server process, not the browser user.
                InsuranceBLL.LockBillDetails(0, hidModSlno.Value, hidModule.Value, "", _genFun.GetClientIPAddress, Environment.UserName)
            End If


        Catch ex As Exception
            ' The exception is logged with the method name, message and raw URL and is not
            ' rethrown, so the user sees no warning and fields set before the failure remain.
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodInfo.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub
    ''' <summary>
    ''' The settled amount is paid minus extra, so paid 265 with extra 15 gives 250. The pattern
    ''' comes from objDbFunctions.FormatDecimal; a non-empty erstring sends the URL-encoded message
    ''' to ErrorForm.aspx, and Response.Redirect ends the response there.
    ''' </summary>
    Sub SplitAmount()
        Dim dAmt As Double
        Dim [Decimal] As String
        dAmt = Val(txtPaidAmt.Text) - Val(txtExtraAmt.InnerText)

        [Decimal] = objDbFunctions.FormatDecimal(erstring)

        If erstring <> "" Then
            erstring = Server.UrlEncode(erstring)
            Response.Redirect("ErrorForm.aspx?ViewString=" & erstring)
        End If

        lblPaidAmount.Text = Format(Val(dAmt), [Decimal])
        ' The label keeps the pattern as is, but the hidden total drops commas. With a pattern
        ' such as #,##0.00, the label shows 1,250.00 and txtTotalAmt gets 1250.00.
        [Decimal] = Replace([Decimal], ",", "")
        txtTotalAmt.Value = Format(Val(dAmt), [Decimal])


    End Sub
    ''' <summary>
    ''' When chngTexMod is False, sets dirMode, binds categories with "D" and "S" and shows
    ''' divRejection. Otherwise it binds with "F" and "S", filtered by the code in txtRejctioncat.
    ''' </summary>
    Protected Sub imgViewrej_Click(sender As Object, e As System.EventArgs) Handles imgViewrej.Click
        divListInvoice.Visible = False
        divViewSettlement.Visible = False

        If chngTexMod = False Then
            dirMode = True
            Call BindRejectionCategory("D", "S", "")
            divRejection.Visible = True
        Else
            If chngTexMod = True Then
                Call BindRejectionCategory("F", "S", txtRejctioncat.Text)
            End If
        End If

    End Sub
    Protected Sub dgSIBill_ItemDataBound(sender As Object, e As DataGridItemEventArgs) Handles dgSIBill.ItemDataBound
        Try
            Dim i As Integer
            If e.Item.ItemIndex > -1 Then
                If Convert.ToDouble(e.Item.Cells(7).Text) > 0 Then
                    e.Item.Cells(7).Text = Format(Convert.ToDouble(e.Item.Cells(7).Text), hdnDecimal.Value)
                Else
                    e.Item.Cells(7).Text = Format(0, hdnDecimal.Value)

                End If
            End If

            e.Item.Cells(1).HorizontalAlign = HorizontalAlign.Left
            For i = 2 To 6
                e.Item.Cells(i).HorizontalAlign = HorizontalAlign.Left

            Next
            e.Item.Cells(7).HorizontalAlign = HorizontalAlign.Right

            If e.Item.ItemType <> ListItemType.Header Then
                ' Cell 8 carries a lock count: a positive value becomes "Locked" with the legend
                ' CSS classes and a tooltip, and anything else is blanked. The header is excluded
                ' so its title survives.
                If Val(e.Item.Cells(8).Text) > 0 Then
                    For i = 0 To dgSIBill.Columns.Count - 1
                        e.Item.Cells(8).Text = "Locked"
                        e.Item.Cells(8).CssClass = "Consulted Legends"
                    Next
                    e.Item.ToolTip = "Another User Using the Invoice"
                Else
                    e.Item.Cells(8).Text = ""

                End If

            End If
            ' Column 2 is hidden on every item, header included, so headings stay aligned with the
            ' data cells.
            e.Item.Cells(2).Visible = False
            If e.Item.ItemType = ListItemType.Header Then

                ' Putting the header row in TableHeader makes the grid render it inside a thead
                ' section.
                e.Item.TableSection = TableRowSection.TableHeader
            End If
        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodInfo.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try

    End Sub
    ''' <summary>
    ''' Only sets alignment, on every item including the header: column 0 and columns 4 to 6 right,
    ''' columns 1 to 3, 7 and 8 left. Each item needs at least nine cells.
    ''' </summary>
    Protected Sub dgBVBill_ItemDataBound(sender As Object, e As DataGridItemEventArgs) Handles dgBVBill.ItemDataBound
        Dim i As Integer

        e.Item.Cells(0).HorizontalAlign = HorizontalAlign.Right
        For i = 1 To 3
            e.Item.Cells(i).HorizontalAlign = HorizontalAlign.Left

        Next
        e.Item.Cells(7).HorizontalAlign = HorizontalAlign.Left
        e.Item.Cells(8).HorizontalAlign = HorizontalAlign.Left

        For i = 4 To 6
            e.Item.Cells(i).HorizontalAlign = HorizontalAlign.Right
        Next

    End Sub
    ''' <summary>
    ''' Closes the rejection dialog and its overlay on the client through RunScript and on the
    ''' server by clearing Visible.
    ''' </summary>
    Protected Sub btnRejClose_Click(sender As Object, e As EventArgs) Handles btnRejClose.Click
        Call RunScript("$('#divRejection').hide();", False)
        divRejection.Visible = False
        Call RunScript("$('#divdialogoverlay').hide();", True)
        divdialogoverlay.Visible = False
    End Sub


    ''' <summary>
    ''' Left-aligns columns 1 to 3 on every item, header included.
    ''' </summary>
    Protected Sub dgRejCategory_ItemDataBound(sender As Object, e As DataGridItemEventArgs) Handles dgRejCategory.ItemDataBound
        Dim i As Integer
        For i = 1 To 3


            e.Item.Cells(i).HorizontalAlign = HorizontalAlign.Left
        Next
    End Sub
    ''' <summary>
    ''' On data rows only, columns 8 to 13 are amounts: values above zero are formatted with
    ''' hdnDecimal, the rest show as formatted zero, and all are right-aligned, while columns 1 to 7
    ''' are left-aligned. A non-numeric amount cell throws midway; cells already formatted keep
    ''' their text, and the row gets no alignment.
    ''' </summary>
    Protected Sub dgLIBatch_ItemDataBound(sender As Object, e As DataGridItemEventArgs) Handles dgLIBatch.ItemDataBound
        Try

            If e.Item.ItemIndex > -1 Then
                For i = 8 To 13
                    If Convert.ToDouble(e.Item.Cells(i).Text) > 0 Then
                        e.Item.Cells(i).Text = Format(Convert.ToDouble(e.Item.Cells(i).Text), hdnDecimal.Value)
                    Else
                        e.Item.Cells(i).Text = Format(0, hdnDecimal.Value)
                    End If

                Next
                For i = 8 To 13
                    e.Item.Cells(i).HorizontalAlign = HorizontalAlign.Right
                Next
                For i = 1 To 7
                    e.Item.Cells(i).HorizontalAlign = HorizontalAlign.Left
                Next
            End If
        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodInfo.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub


End Class
