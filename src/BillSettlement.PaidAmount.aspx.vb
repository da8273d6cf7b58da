' Code-behind for the insurance bill-settlement page. It opens the invoice search dialog, switches
' the page into cancel mode, returns to the settled-invoice view, and recalculates the extra,
' rejection and balance amounts from the paid amount. It also re-checks an entered invoice number.
' The handlers share their state through hidden fields: hidAction holds the mode ("A" add, "E"
' edit, "D" cancel, empty for none), hidFinish marks a finished batch, and other hidden fields
' carry amounts and invoice data between postbacks. Each handler reports problems by passing
' script text to RunScript and returning early.
Imports System.Web.UI.WebControls.Image
Imports System.IO
Imports System.Web.UI
Imports Microsoft.Reporting.WebForms
Imports System.Data.SqlClient
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls


Partial Class Insurance_BillSettlement
    Inherits System.Web.UI.Page


    ''' <summary>
    ''' Hides every detail panel and checks the batch number and its finished state. Only when both
    ''' checks pass does it clear the previous invoice view and open the search dialog with all four
    ''' type filters ticked.
    ''' </summary>
    Private Sub LoadDialogData()
        divdialogoverlay.Visible = True
        trSIDetails.Visible = False
        divListInvoice.Visible = False
        divViewSettlement.Visible = False
        divRejection.Visible = False
        RunScript("$('#trSIDetails').hide();", True)
        ' An empty batch number stops here, after the panels are hidden but before the dialog
        ' opens.
        If txtRecNo.Text.Trim = "" Then
            txtRecNo.Focus()
            RunScript("ShowError('Warning','Please enter a batch no')", False)
            Exit Sub
        ElseIf hidAction.Value <> "A" Then
            If hidFinish.Value = "Y" Then
                RunScript("ShowError('Warning','Settlement finished batch')", False)
                Exit Sub
            End If

        End If
        ClearViewInvoice()



        RunScript("$('#divSearchInvoice').show();", False)
        divSearchInvoice.Visible = True
        RunScript("$('#divdialogoverlay').show();", False)
        divdialogoverlay.Visible = True
        ' All four filters are re-ticked each time the dialog opens, so earlier filter choices are
        ' not kept.
        chkIp.Checked = True
        chkOp.Checked = True
        chkPharm.Checked = True
        chkBill.Checked = True
        txtSIInvNo.Focus()
    End Sub
    Protected Sub btnInvSearch_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnInvSearch.Click
        Try
            LoadDialogData()
        Catch ex As Exception
            ' The exception is logged with the method name and raw URL and then swallowed. The
            ' page renders with whatever visibility LoadDialogData had set before the failure.
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & Web.HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub
    Protected Sub btnClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClose.Click
        ' The redirect happens only when the query string carries Inc_No; otherwise the button
        ' does nothing. The menu ids pass through unchanged, and the receipt identifiers come from
        ' hidden fields.
        If Request.QueryString("Inc_No") <> "" Then
            Response.Redirect("SettledInvoiceView.aspx?Nsubmenuid=" & Request.QueryString("Nsubmenuid") & "&Submenuid=" & Request.QueryString("Submenuid") & "&Rc_No=" & hidRcNo.Value & "&Rcc_slno=" & hidRccSlno.Value)

        End If

    End Sub
    Protected Sub btnDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDelete.Click


        If hidAction.Value = "E" Then
            InsuranceBLL.LockBillDetails(0, hidModSlno.Value, hidModule.Value, "", "", "")
        End If

        ' Cancel mode leaves only Save visible, and the remarks box is cleared so the user must
        ' type new cancel remarks.
        hidAction.Value = "D"

        txtRemarks.Text = ""
        txtRemarks.Enabled = True
        btnSave.Visible = True
        btnAdd.Visible = False
        btnEdit.Visible = False
        btnDelete.Visible = False
        txtRemarks.Focus()
        RunScript(" ShowError('Warning','Please click save after entering cancel remarks')", False)


    End Sub

    ''' <summary>
    ''' Runs the same batch checks as LoadDialogData. It does not reset the type filters, hide the
    ''' settlement or rejection panels, or move focus.
    ''' </summary>
    Protected Sub hdnViewInv_ServerClick(ByVal sender As Object, ByVal e As EventArgs) Handles hdnViewInv.ServerClick
        trSIDetails.Visible = False
        divListInvoice.Visible = False
        RunScript("$('#trSIDetails').hide();", True)
        If txtRecNo.Text.Trim = "" Then
            txtRecNo.Focus()
            RunScript("ShowError('Warning','Please enter a batch no')", False)
            Exit Sub
        ElseIf hidAction.Value <> "A" Then
            If hidFinish.Value = "Y" Then
                RunScript("ShowError('Warning','Settlement finished batch')", False)
                Exit Sub
            End If

        End If
        ClearViewInvoice()
        RunScript("$('#divSearchInvoice').show();", False)
        RunScript("$('#divdialogoverlay').show();", False)
        divdialogoverlay.Visible = True
        divSearchInvoice.Visible = True

    End Sub
    ''' <summary>
    ''' Checks the paid amount against the receipt balance for the current mode. It then splits the
    ''' difference between the paid and credit amounts into extra, rejection and balance figures,
    ''' formatted with the decimal pattern from FormatDecimal.
    ''' </summary>
    Protected Sub hdnPaidButn_ServerClick(ByVal sender As Object, ByVal e As EventArgs) Handles hdnPaidButn.ServerClick
        Dim paidAmt As Double
        Dim formatString As String = objDbFunctions.FormatDecimal(erstring)
        txtInvocieDate.InnerText = hdnSelBillDate.Value
        txtInsurComap.InnerText = hdnSelCompanyName.Value
        If hidAction.Value = "A" Then

            ' In add mode the cap applies only while the receipt balance is positive. A zero or
            ' negative balance lets any paid amount through.
            If Val(txtBalanceAmt.Text) > 0 Then
                If Val(hdnPaidAmount.Value) > Val(txtBalanceAmt.Text) Then
                    txtPaidAmt.Focus()
                    RunScript("ShowError('Warning','Paid amount should be less than or equal to receipt balance amount')", False)

                    Exit Sub
                End If
            End If
        End If
        ' Example in edit mode: with a balance of 500, a paid amount of 600 is rejected and 300 is
        ' accepted. With a zero balance, the cap is the previously paid amount held in hidPaidAmt.
        If hidAction.Value = "E" Then
            If Val(txtBalanceAmt.Text) > 0 Then
                If Val(hdnPaidAmount.Value) > Val(txtBalanceAmt.Text) Then
                    txtPaidAmt.Focus()
                    RunScript(" ShowError('Warning','Paid amount should be less than or equal to receipt balance amount')", False)
                    Exit Sub
                Else
                    paidAmt = Val(txtBalanceAmt.Text)
                End If
            Else
                paidAmt = Val(hidPaidAmt.Value)

                If Val(hdnPaidAmount.Value) > Val(hidPaidAmt.Value) Then
                    txtPaidAmt.Focus()
                    RunScript(" ShowError('Warning','Paid amount should be less than or equal to receipt balance amount')", False)
                    Exit Sub
                End If
            End If
        End If
        ' The amounts are worked out after the cap check of either mode, add or edit, without
        ' commas, as in the blank-mode branch below: the save reads them back with Val.
        If hidAction.Value = "A" OrElse hidAction.Value = "E" Then
            formatString = Replace(formatString, ",", "")
            ' Example: credit 1000 and paid 1200 give extra 200, with everything else zero.
            If Val(hdnPaidAmount.Value) > Val(txtCredit.InnerText) Then
                txtExtraAmt.InnerText = Format(Val(hdnPaidAmount.Value) - Val(txtCredit.InnerText), formatString)
                txtRejctionAmt.InnerText = Format(0, formatString)
                txtBalance.InnerText = Format(0, formatString)
                txtWriteoff.Text = Format(0, formatString)
                txtDiscount.Text = Format(0, formatString)
            ElseIf Val(hdnPaidAmount.Value) < Val(txtCredit.InnerText) Then
                txtBalance.InnerText = Format(Val(txtCredit.InnerText) - Val(hdnPaidAmount.Value), formatString)
                txtRejctionAmt.InnerText = Format(Val(txtCredit.InnerText) - Val(hdnPaidAmount.Value), formatString)
                txtExtraAmt.InnerText = Format(0, formatString)
                txtWriteoff.Text = Format(0, formatString)
                txtDiscount.Text = Format(0, formatString)
                txtWriteoff.Enabled = True
                txtDiscount.Enabled = True
                txtWriteoff.CssClass = "Topred"
                txtDiscount.CssClass = "Topred"
                upControl = Page.FindControl("UpdatePanel1")

                txtWriteoff.Focus()

            ElseIf Val(hdnPaidAmount.Value) = Val(txtCredit.InnerText) Then

                ' When paid equals credit, both modes end with every figure at zero. In edit mode
                ' the rejection value comes from the subtraction rather than a literal.
                If hidAction.Value = "A" Then
                    txtBalance.InnerText = Format(0, formatString)
                    txtRejctionAmt.InnerText = Format(0, formatString)
                    txtExtraAmt.InnerText = Format(0, formatString)
                    txtWriteoff.Text = Format(0, formatString)
                    txtDiscount.Text = Format(0, formatString)
                ElseIf hidAction.Value = "E" Then
                    txtRejctionAmt.InnerText = Format(Val(txtCredit.InnerText) - Val(hdnPaidAmount.Value), formatString)
                    txtExtraAmt.InnerText = Format(0, formatString)
                    txtWriteoff.Text = Format(0, formatString)
                    txtDiscount.Text = Format(0, formatString)
                    txtBalance.InnerText = Format(0, formatString)
                End If

            Else
                txtBalance.InnerText = Format(0, formatString)
                txtRejctionAmt.InnerText = Format(0, formatString)
                txtExtraAmt.InnerText = Format(0, formatString)
                txtWriteoff.Text = Format(0, formatString)
                txtDiscount.Text = Format(0, formatString)
            End If

        ElseIf hidAction.Value = "" Then
            If hidFinish.Value = "Y" Then

                txtRecNo.Focus()
                RunScript(" ShowError('Warning','Settlement finished receipt')", False)
            Else
                txtRejctionAmt.InnerText = 0.0
                txtExtraAmt.InnerText = 0.0
                txtBalance.InnerText = 0.0

                Dim InvoiceDate As String
                Dim PatientName As String
                Dim InsuranceName As String
                Dim CreditAmount As Double
                Dim PaidAmount As Double
                Dim BillRemaining As Double
                ' The header values are captured here and written back to the same controls at the
                ' end of this branch.
                InvoiceDate = txtInvocieDate.InnerText
                PatientName = txtPatName.Text
                InsuranceName = txtInsurComap.InnerText
                PaidAmount = Val(hdnPaidAmount.Value)
                CreditAmount = Val(hdnCredit.Value)
                BillRemaining = Val(txtBalanceAmt.Text)
                upControl = Page.FindControl("UpdatePanel1")
                If txtRecNo.Text = "" Then
                    txtRecNo.Focus()
                    RunScript("ShowError('Warning','Enter receipt #');", False)
                    RunScript(" SetDecimal();", True)
                    Exit Sub
                End If

                If txtInvNo.Text = "" Then
                    txtInvNo.Focus()
                    hidFocusElement.Value = "txtInvNo"
                    RunScript("ShowError('Warning','Enter invoice #');", False)
                    RunScript(" SetDecimal();", True)
                    Exit Sub
                End If

                ' A zero credit on the hidden field is reported as an invoice that is already
                ' settled or already processed against this receipt.
                If Val(hdnCredit.Value) = 0 Then
                    txtInvNo.Focus()
                    hidFocusElement.Value = "txtInvNo"
                    RunScript("ShowError('Warning','Either invoice is fully settled or already processed against above receipt #');", False)
                    RunScript(" SetDecimal();", True)
                    Exit Sub
                End If
                ' Val returns 0 for an empty or non-numeric entry, so a blank paid field is
                ' rejected here. Negative values pass this check.
                If PaidAmount = 0 Then

                    txtPaidAmt.Focus()
                    RunScript("ShowError('Warning','Enter paid amount');", False)
                    RunScript(" SetDecimal();", True)
                    Exit Sub
                End If
                formatString = objDbFunctions.FormatDecimal(erstring)
                formatString = Replace(formatString, ",", "")

                ' Same split as add and edit, using the captured values. Example: credit 500 and
                ' paid 450 give balance 50 and rejection 50.
                If PaidAmount > CreditAmount Then
                    txtExtraAmt.InnerText = Format(PaidAmount - CreditAmount, formatString)
                    txtRejctionAmt.InnerText = Format(0, formatString)
                    txtBalance.InnerText = Format(0, formatString)

                ElseIf PaidAmount < CreditAmount Then
                    txtBalance.InnerText = Format(CreditAmount - PaidAmount, formatString)
                    txtRejctionAmt.InnerText = Format(CreditAmount - PaidAmount, formatString)
                    txtExtraAmt.InnerText = Format(0, formatString)

                ElseIf PaidAmount = CreditAmount Then

                    txtBalance.InnerText = Format(0, formatString)
                    txtRejctionAmt.InnerText = Format(0, formatString)
                    txtExtraAmt.InnerText = Format(0, formatString)

                Else
                    txtBalance.InnerText = Format(0, formatString)
                    txtRejctionAmt.InnerText = Format(0, formatString)
                    txtExtraAmt.InnerText = Format(0, formatString)
                End If

                upControl = Page.FindControl("UpdatePanel1")

                txtRejctioncat.Focus()

                ' The credit display is refilled from the hidden field, which the add and edit
                ' branches read back through txtCredit on later postbacks.
                txtCredit.InnerText = hdnCredit.Value

                txtInvocieDate.InnerText = InvoiceDate
                txtInsurComap.InnerText = InsuranceName
                txtPatName.Text = PatientName
            End If

        End If
        ' Runs on every path that reaches the end. The blank-mode exits call SetDecimal
        ' themselves, but the add and edit cap exits return before this line without it.
        RunScript(" SetDecimal();", True)
    End Sub

    ''' <summary>
    ''' Closes the dialogs and clears the displayed invoice details, then stops if the receipt is
    ''' finished. Otherwise it validates the invoice through one of two routines, chosen by whether
    ''' the number has changed.
    ''' </summary>
    Protected Sub btnCheckInvoice_ServerClick(ByVal sender As Object, ByVal e As EventArgs) Handles btnCheckInvoice.ServerClick
        Try
            divViewSettlement.Visible = False
            divSearchInvoice.Visible = False
            divdialogoverlay.Visible = False

            txtInvocieDate.InnerText = ""
            txtInsurComap.InnerText = ""
            txtCredit.InnerText = ""
            txtPatName.Text = ""

            txtInsuClaimId.Value = ""

            txtExtraAmt.InnerText = ""
            txtRejctionAmt.InnerText = ""
            txtBalance.InnerText = ""
            If hidFinish.Value = "Y" Then

                txtRecNo.Focus()
                RunScript("ShowError('Warning','Settlement finished receipt');", False)
                Exit Sub
            End If


            ' The trimmed invoice number is compared with hidOldInvoice. A changed number goes to
            ' CheckMultipleInvoice, and an unchanged one goes to CheckInvoiceEntry.
            If txtInvNo.Text.Trim <> hidOldInvoice.Value.Trim Then
                CheckMultipleInvoice()
            Else
                CheckInvoiceEntry()
            End If


            ' Focus moves to the paid amount after either check, ready for the paid-amount
            ' recalculation.
            txtPaidAmt.Focus()
            Exit Sub
        Catch ex As Exception
            ' Errors are logged and swallowed, so the fields cleared above stay empty on the
            ' rendered page.
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & Web.HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try

    End Sub

End Class
