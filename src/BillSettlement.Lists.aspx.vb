' Supports the insurance bill settlement page by handling one receipt at a time. It shows the
' bills already settled against a receipt, lists or resolves rejection categories, shows batch
' details, and checks an entered invoice against the receipt's customer before entry goes on. Each
' step pulls a DataTable from InsuranceBLL, replaces DBNull values with empty or zero defaults,
' formats dates and amounts, and binds the result to a grid. Hidden fields carry state between
' postbacks: hidRccSlno holds the resolved receipt serial and must be set before viewing or
' checking invoices, and hidModule and hidFocusElement are written here for later steps. Dialog
' panels are switched both by server-side Visible and by jQuery show/hide scripts, so the two
' states stay in step.
Imports System
Imports System.Data
Imports System.Math
Imports System.Web
Imports Cylaza.Mediware.CAS.Domain
Imports System.Web.UI
Partial Class Insurance_BillSettlement
    Inherits System.Web.UI.Page
    Implements System.Web.SessionState.IRequiresSessionState


    ''' <summary>
    ''' The guards run in a fixed order: finished receipt, then empty receipt number, then
    ''' unresolved serial. Only when all three pass is the settlement grid built, and each warning
    ''' path also calls SetDecimal on the client.
    ''' </summary>
    Protected Sub btnViewInvoice_ServerClick(sender As Object, e As System.EventArgs) Handles btnViewInvoice.Click
        If hidFinish.Value = "Y" Then
            txtRecNo.Focus()
            RunScript("ShowError('Warning','Settlement finished receipt');", False)
            RunScript("SetDecimal();", False)
        ElseIf txtRecNo.Text = "" Then
            txtRecNo.Focus()
            RunScript("ShowError('Warning','Enter receipt #');", False)
            RunScript("SetDecimal();", False)
        ElseIf hidRccSlno.Value = "" Then
            ' A receipt number without a resolved serial is cleared so that it cannot be mistaken
            ' for a valid selection.
            txtRecNo.Text = ""    'this case should not happen
            txtRecNo.Focus()
            RunScript("ShowError('Warning','Enter a vaild receipt #');", False)
            RunScript("SetDecimal();", False)
        Else
            BindSettlementViewGrid()

        End If
    End Sub
    ''' <summary>
    ''' Builds a nine-column table with no column types, so every value, including the amounts, is
    ''' stored as already-formatted text before binding to dgBVBill.
    ''' </summary>
    Sub BindSettlementViewGrid()
        hidSVMode.Value = "M"
        Dim dtView As New DataTable
        dtView.Columns.Add("Sl#")
        dtView.Columns.Add("Module")
        dtView.Columns.Add("Bill#")
        dtView.Columns.Add("Bill Date")
        dtView.Columns.Add("Paid Amt")
        dtView.Columns.Add("Rejn Amt")
        dtView.Columns.Add("Extra Amt")
        dtView.Columns.Add("Claim ID")
        dtView.Columns.Add("Remarks")

        ' Settlement rows are fetched by the receipt serial held in hidRccSlno, not by the typed
        ' receipt number.
        Dim ds As DataTable = InsuranceBLL.BillSettlementData(hidRccSlno.Value)
        If ds.Rows.Count > 0 Then
            ' The overlay is shown through both the script and the Visible flag, and
            ' btnSVClose_Click reverses both.
            divViewSettlement.Visible = True
            RunScript("$('#divdialogoverlay').show();", False)
            divdialogoverlay.Visible = True
            Dim RcDate As String
            For i As Integer = 0 To ds.Rows.Count - 1
                ' The banner is built only from the first row. For Rcc_Finyear 7 and Rc_No 000123
                ' it reads "Batch # : - 7/000123", followed by the receipt date in parentheses
                ' when Rcd_Date is not null.
                If i = 0 Then
                    If Not IsDBNull(ds.Rows(i).Item("Rcd_Date")) Then
                        RcDate = Format(ds.Rows(i).Item("Rcd_Date"), "dd/MM/yyyy")
                    End If
                    lblBanner.Text = "Details Of Bill Settlement For Batch # : - " & IIf(IsDBNull(ds.Rows(i).Item("Rcc_Finyear")), "", ds.Rows(i).Item("Rcc_Finyear")) & "/" & IIf(IsDBNull(ds.Rows(i).Item("Rc_No")), "", ds.Rows(i).Item("Rc_No")) & IIf(RcDate = "", "", " (" & RcDate & ")")
                End If
                Dim Slno As Integer
                Dim bill As String
                Dim Remark As String
                Dim ClaimID As String
                Dim PaidAmt As Double
                Dim PndAmt As Double
                Dim ExtraAmt As Double
                Dim Modules As String
                ' Each DBNull becomes 0 or an empty string. IIf evaluates both branches, which is
                ' harmless here because reading an item does not throw, and only the chosen value
                ' is converted.
                Slno = IIf(IsDBNull(ds.Rows(i).Item("Sl")), 0, ds.Rows(i).Item("Sl"))
                bill = IIf(IsDBNull(ds.Rows(i).Item("Billno")), "", ds.Rows(i).Item("Billno"))
                Remark = IIf(IsDBNull(ds.Rows(i).Item("Rcc_Remarks")), "", ds.Rows(i).Item("Rcc_Remarks"))
                ClaimID = IIf(IsDBNull(ds.Rows(i).Item("Rcc_Claimno")), "", ds.Rows(i).Item("Rcc_Claimno"))
                PaidAmt = IIf(IsDBNull(ds.Rows(i).Item("Rcn_Amount")), 0, ds.Rows(i).Item("Rcn_Amount"))
                PndAmt = IIf(IsDBNull(ds.Rows(i).Item("Rcn_Pendamt")), 0, ds.Rows(i).Item("Rcn_Pendamt"))
                ExtraAmt = IIf(IsDBNull(ds.Rows(i).Item("Rcn_Extamt")), 0, ds.Rows(i).Item("Rcn_Extamt"))
                Modules = IIf(IsDBNull(ds.Rows(i).Item("Modules")), 0, ds.Rows(i).Item("Modules"))
                Dim billDate As String = ""
                If Not IsDBNull(ds.Rows(i).Item("Billdate")) Then
                    billDate = Format(ds.Rows(i).Item("Billdate"), "dd/MM/yyyy")
                End If
                ' Stored module codes become display names. Any code not listed passes through
                ' unchanged, and BindInvoiceDetailsGrid applies the reverse mapping.
                If Modules = "OPC" Then
                    Modules = "Op"
                ElseIf Modules = "IPC" Then
                    Modules = "Ip"
                ElseIf Modules = "PBL" Then
                    Modules = "Pharmacy"
                ElseIf Modules = "BIL" Then
                    Modules = "Billing"
                ElseIf Modules = "OPR" Then
                    Modules = "Receipt"
                End If
                ' Amounts use the format string in hdnDecimal.Value. If it held "0.00", a paid
                ' amount of 12.5 would show as "12.50".
                dtView.Rows.Add(Slno, Modules, bill, billDate, Format(PaidAmt, hdnDecimal.Value), Format(PndAmt, hdnDecimal.Value), _
                                Format(ExtraAmt, hdnDecimal.Value), ClaimID, Remark)

            Next
            dgBVBill.DataSource = dtView
            dgBVBill.DataBind()

        Else
            ' Binding Nothing empties the grid, so rows from a previously viewed receipt do not
            ' remain under the warning.
            dgBVBill.DataSource = Nothing
            dgBVBill.DataBind()
            RunScript("ShowError('Warning','No records found against receipt #');", False)
            Return
        End If



    End Sub
    ''' <summary>
    ''' Flag "D" lists categories in dgRejCategory, and any other flag resolves one category into
    ''' the code and description fields. When dirMode is True the filter sent is empty; otherwise it
    ''' is the typed category code.
    ''' </summary>
    Sub BindRejectionCategory(ByVal flag As String, ByVal mode As String, Optional ByVal rejcat As String = "")
        Dim dtRejectCategory As DataTable
        Try
            If dirMode = True Then
                dtRejectCategory = InsuranceBLL.RejectionCategoryofBillsettlement(flag, mode, "")
            Else
                dtRejectCategory = InsuranceBLL.RejectionCategoryofBillsettlement(flag, mode, txtRejctioncat.Text)
            End If

            If flag = "D" Then
                If dtRejectCategory.Rows.Count > 0 Then

                    ' When chngTexMod is True, only the grid is rebound, and the banner and panels
                    ' are left as they are.
                    If chngTexMod = True Then

                    Else
                        lblBanner.Text = "Rejection Category List"
                        RunScript("$('#divRejection').show();", False)
                        RunScript("$('#divBVList').show();", False)
                        divRejection.Visible = True
                        divBVList.Visible = True
                        RunScript("$('#divdialogoverlay').show();", False)
                        divdialogoverlay.Visible = True

                    End If
                    dgRejCategory.DataSource = dtRejectCategory
                    dgRejCategory.DataBind()
                    dgRejCategory.HeaderStyle.CssClass = "grdHeader"

                End If
            Else
                If dtRejectCategory.Rows.Count > 0 Then
                    ' Only the first matching row is used, and both the code and the reason are
                    ' trimmed before display.
                    txtRejctioncat.Text = IIf(IsDBNull(dtRejectCategory.Rows(0).Item("Rjc_Code")), "", dtRejectCategory.Rows(0).Item("Rjc_Code")).Trim
                    txtRejctionDescr.InnerText = IIf(IsDBNull(dtRejectCategory.Rows(0).Item("Rjc_Reason")), "", dtRejectCategory.Rows(0).Item("Rjc_Reason")).Trim
                Else
                    ' On no match both fields are cleared, so a stale description is not left
                    ' beside an unknown code.
                    txtRejctioncat.Text = ""
                    txtRejctionDescr.InnerText = ""
                    RunScript("ShowError('Warning','No such reject category exist');", False)
                    Exit Sub
                End If
            End If
        Catch ex As Exception
            ' Exceptions are logged with the method name, message and raw request URL, then
            ' swallowed, so the page renders with whatever had been bound before the failure.
            _genFun.AddToLogFile("Method : " & _
     System.Reflection.MethodBase.GetCurrentMethod().Name() & _
     " , Exception: " & ex.Message & _
     " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")

        End Try

    End Sub
    ''' <summary>
    ''' Shows the batch rows for a receipt number with mode "B". The number is left-padded with
    ''' zeros to six characters, so "123" becomes "000123", and longer values pass unchanged.
    ''' </summary>
    Sub BindBatchDetailsGrid(ByVal recNo As String)
        Dim dtBatchDetails As DataTable            'View Batch for a recipt number
        Try

            dtBatchDetails = InsuranceBLL.BatchDetails(recNo.PadLeft(6, "0"), "B")
            If dtBatchDetails.Rows.Count > 0 Then
                RunScript("$('#divListInvoice').show();", False)
                RunScript("$('#divLIBill').show();", False)
                divListInvoice.Visible = True
                divLIBill.Visible = True


                dgLIBatch.DataSource = dtBatchDetails
                dgLIBatch.DataBind()
                ' imgViewrej is enabled only when batch rows exist. An empty result changes
                ' neither the panels nor the button.
                imgViewrej.Enabled = True


            End If
        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & _
     System.Reflection.MethodBase.GetCurrentMethod().Name() & _
     " , Exception: " & ex.Message & _
     " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")

        End Try
    End Sub
    ''' <summary>
    ''' Validation runs in order: receipt number, resolved serial, nonzero balance, then invoice
    ''' number. Val returns 0 for empty text, so a blank balance also blocks the check.
    ''' </summary>
    Sub CheckMultipleInvoice()
        Dim MdlName As String
        Dim InvCnt As Integer
        If txtRecNo.Text = "" Then
            txtRecNo.Focus()
            RunScript("ShowError('Warning','Enter the receipt #');", False)
            Return
        ElseIf hidRccSlno.Value = "" Then
            txtRecNo.Focus()
            RunScript("ShowError('Warning','Enter a valid receipt #');", False)
            Return
        ElseIf Val(txtBalanceAmt.Text) = 0 Then
            txtRecNo.Focus()
            RunScript("ShowError('Warning','Balance amount found zero,select another receipt #');", False)
            Return
        ElseIf txtInvNo.Text = "" Then
            txtInvNo.Focus()
            ' hidFocusElement records txtInvNo as the field that should hold focus after the
            ' warning.
            hidFocusElement.Value = "txtInvNo"
            RunScript("ShowError('Warning','Enter invoice #')", False)
            Return
        End If

        Dim BilNo As String
        Dim cuCode As String
        ' The invoice number is padded the same way as receipt numbers, so "45" is looked up as
        ' "000045".
        BilNo = txtInvNo.Text.PadLeft(6, "0")
        ' The customer code comes from the receipt serial with mode "F". An empty result stops the
        ' check before any invoice lookup.
        cuCode = InsuranceBLL.GetCustomerSettlement(hidRccSlno.Value, "F")
        If cuCode.Length = 0 Then
            RunScript("ShowError('Warning','Customer against receipt not found');", False)
            Return
        End If
        Dim dtMultipleInv As DataTable
        dtMultipleInv = InsuranceBLL.CheckMultipleInvoice("", BilNo, cuCode)
        ' A non-empty erstring after the call is URL-encoded and sent to ErrorForm.aspx.
        ' Response.Redirect(url) ends the response, so nothing below runs in that case.
        If erstring <> "" Then
            erstring = Server.UrlEncode(erstring)
            Response.Redirect("ErrorForm.aspx?ViewString=" & erstring)
        End If
        If dtMultipleInv.Rows.Count > 0 Then

            ' With a single match, rows with a positive Credit are counted in InvCnt, and the
            ' first such row stores its Type in hidModule.
            If dtMultipleInv.Rows.Count = 1 Then
                Dim credit As Double
                Dim found As Boolean = False
                Dim modType As String
                For r As Integer = 0 To dtMultipleInv.Rows.Count - 1
                    credit = IIf(IsDBNull(dtMultipleInv.Rows(r).Item("Credit")), 0, dtMultipleInv.Rows(r).Item("Credit"))
                    modType = IIf(IsDBNull(dtMultipleInv.Rows(r).Item("Type")), "", dtMultipleInv.Rows(r).Item("Type"))
                    If credit > 0 Then
                        InvCnt = InvCnt + 1
                        If found = True Then
                            ClearListInvoiceData()
                            divListInvoice.Visible = True
                            divSearchInvoice.Visible = False
                            divdialogoverlay.Visible = False
                            divMarking.Visible = False
                            BindInvoiceDetailsGrid(MdlName, BilNo)
                            Exit Sub
                        Else
                            found = True
                            hidModule.Value = modType
                        End If
                    End If
                Next
            Else
                ' With several matches, the search dialog opens prefilled with the padded number,
                ' and its search button is clicked on the client so the user can pick one invoice.
                InvCnt = dtMultipleInv.Rows.Count
                LoadDialogData()
                txtSIInvNo.Focus()
                txtSIInvNo.Value = BilNo
                RunScript("$('#btnSISearch').trigger('click');", False)
            End If
        Else
            ' When no open invoice is found, the settled bills are checked so that the user is
            ' told "Amount fully settled" rather than "No such invoice found".
            Dim ds As New DataTable
            ds = InsuranceBLL.LoadAllBillsIncludingSettled("", BilNo, cuCode)       'To check balance null
            If Not IsNothing(ds) Then
                If ds.Rows.Count > 0 Then
                    txtInvNo.Focus()
                    hidFocusElement.Value = "txtInvNo"
                    RunScript("ShowError('Warning','Amount fully settled');", False)
                    Exit Sub
                End If
            End If
            txtInvNo.Focus()
            hidFocusElement.Value = "txtInvNo"
            RunScript("ShowError('Warning','No such invoice found');", False)
            Exit Sub
        End If
        ' InvCnt is 0 only when the single match had no positive credit. Every other path that
        ' reaches this point goes on to CheckInvoiceEntry.
        If InvCnt = 0 Then

            txtInvNo.Focus()
            hidFocusElement.Value = "txtInvNo"
            RunScript("ShowError('Warning','No such invoice found');", False)
            Exit Sub
        Else
            CheckInvoiceEntry()
        End If

    End Sub
    ''' <summary>
    ''' Binding Nothing empties both the batch grid and the invoice grid of the list dialog.
    ''' </summary>
    Sub ClearListInvoiceData()
        dgLIBatch.DataSource = Nothing
        dgLIBatch.DataBind()
        dgLIInvoice.DataSource = Nothing
        dgLIInvoice.DataBind()
    End Sub
    ''' <summary>
    ''' Resets every invoice entry field, and also hidModSlno, hidModule and hidOldInvoice, so no
    ''' earlier selection carries into the next entry.
    ''' </summary>
    Sub ClearInvoiceData()
        txtInvNo.Text = ""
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
        hidModule.Value = ""
        hidOldInvoice.Value = ""
    End Sub
    ''' <summary>
    ''' Adds a tilde-joined Data string and a lock count to each invoice row before binding. The
    ''' fields, in order, are bill number, date, insurance, balance, patient, module code, bill
    ''' serial and lock count. The returned table must already contain Data and LockStatus columns.
    ''' </summary>
    Sub BindInvoiceDetailsGrid(ByVal cuCode As String, ByVal billNo As String)
        Dim dtInvoiceDTL As DataTable
        Dim Balance As Double
        Dim cnt As Integer
        Dim dr As DataRow
        Dim bmNo As String
        Dim bilDate As String
        Dim billSlno As String
        Dim billFrom As String
        Dim insuName As String
        Dim ptName As String
        Dim lockStatus As Integer

        dtInvoiceDTL = InsuranceBLL.InvoiceDetailsGrid(billNo, cuCode)
        Dim DecStr As String
        ' The decimal format string comes from objDbFunctions, and erstring is checked right after
        ' the call, as in CheckMultipleInvoice.
        DecStr = objDbFunctions.FormatDecimal(erstring)
        If erstring <> "" Then
            erstring = Server.UrlEncode(erstring)
            Response.Redirect("ErrorForm.aspx?ViewString=" & erstring)
        End If
        ' Commas are removed from the format string, so balances carry no grouping. If the string
        ' were "#,##0.00", it would become "###0.00".
        DecStr = Replace(DecStr, ",", "")
        For cnt = 1 To dtInvoiceDTL.Rows.Count
            dr = dtInvoiceDTL.Rows(cnt - 1)
            ' Each row is edited in place and committed with AcceptChanges, so the grid sees the
            ' added values as unchanged data.
            dr.BeginEdit()
            bmNo = IIf(IsDBNull(dtInvoiceDTL.Rows(cnt - 1).Item("Bm_No")), "", dtInvoiceDTL.Rows(cnt - 1).Item("Bm_No"))
            billSlno = IIf(IsDBNull(dtInvoiceDTL.Rows(cnt - 1).Item("Bmc_Slno")), "", dtInvoiceDTL.Rows(cnt - 1).Item("Bmc_Slno"))
            If Not IsDBNull(dtInvoiceDTL.Rows(cnt - 1).Item("Bmd_Date")) Then
                bilDate = Format(dtInvoiceDTL.Rows(cnt - 1).Item("Bmd_Date"), "dd/MM/yyyy")
            Else
                bilDate = ""
            End If
            insuName = IIf(IsDBNull(dtInvoiceDTL.Rows(cnt - 1).Item("Insurance")), "", dtInvoiceDTL.Rows(cnt - 1).Item("Insurance"))
            ptName = IIf(IsDBNull(dtInvoiceDTL.Rows(cnt - 1).Item("Ptc_Name")), "", dtInvoiceDTL.Rows(cnt - 1).Item("Ptc_Name"))
            Balance = IIf(IsDBNull(dtInvoiceDTL.Rows(cnt - 1).Item("Balance")), 0, dtInvoiceDTL.Rows(cnt - 1).Item("Balance"))
            Dim billType As String
            billType = IIf(IsDBNull(dtInvoiceDTL.Rows(cnt - 1).Item("Type")), "", dtInvoiceDTL.Rows(cnt - 1).Item("Type"))
            ' Display types are mapped back to the module codes that BackupReceiptDetails expects,
            ' the reverse of the mapping in BindSettlementViewGrid.
            If billType = "Receipt" Then
                billFrom = "OPR"
            ElseIf billType = "Op" Then
                billFrom = "OPC"
            ElseIf billType = "Ip" Then
                billFrom = "IPC"
            ElseIf billType = "Billing" Then
                billFrom = "BIL"
            ElseIf billType = "Pharmacy" Then
                billFrom = "PBL"
            End If
            Dim data As String
            Dim dtBckup As New DataTable
            ' The lock count is read from the first row of the backup details fetched with mode
            ' "S", and a null becomes 0.
            dtBckup = InsuranceBLL.BackupReceiptDetails(billFrom, bmNo, "S")
            If TypeOf (dtBckup) Is DataTable Then
                lockStatus = Val(IIf(IsDBNull(dtBckup.Rows(0).Item("LockCount")), 0, dtBckup.Rows(0).Item("LockCount")))
            End If

            ' For example, the result is "000123~dd/MM/yyyy~Insurer~150.00~Patient~OPC~7~0", with
            ' the balance formatted by DecStr.
            data = bmNo & "~" & bilDate & "~" & insuName & "~" & Format(Balance, DecStr) & "~" & ptName & "~" & billFrom & "~" & billSlno & "~" & lockStatus

            dr("Bm_No") = bmNo
            dr("Data") = data
            dr("LockStatus") = lockStatus
            dr.EndEdit()
            dtInvoiceDTL.AcceptChanges()
        Next

        ' An empty table still rebinds the grid and then shows a warning instead of rows.
        If dtInvoiceDTL.Rows.Count > 0 Then
            dgLIInvoice.DataSource = dtInvoiceDTL
            dgLIInvoice.DataBind()
        Else
            dgLIInvoice.DataBind()

            RunScript("ShowError('Warning','No data found')", False)
        End If

    End Sub

    ''' <summary>
    ''' Hides the settlement view and overlay both on the client and through Visible, undoing what
    ''' BindSettlementViewGrid showed.
    ''' </summary>
    Protected Sub btnSVClose_Click(sender As Object, e As System.EventArgs) Handles btnSVClose.Click
        RunScript("$('#divViewSettlement').hide();", False)
        divViewSettlement.Visible = False
        RunScript("$('#divdialogoverlay').hide();", False)
        divdialogoverlay.Visible = False
    End Sub
End Class
