Imports System.Data
Imports Cylaza.Mediware.CAS.Core
Imports Cylaza.Mediware.CAS.Domain
Imports System.Web

Partial Public Class Insurance_BillSettlement
    Inherits System.Web.UI.Page
    ''' <summary>
    ''' Runs on every request. The first request loads the decimal settings and hides every panel
    ''' and button. When the query string carries Inc_No, it also switches to edit mode, copies the
    ''' receipt and invoice identifiers into hidden fields, loads the batch and the invoice, and
    ''' locks the receipt, invoice, paid-amount and claim inputs. Postbacks only recheck the session
    ''' and hide the rejection panel, search dialog and overlay again.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        _genFun.CheckSession()
        If Page.IsPostBack = False Then
            Dim objCriteria As Criteria
            Dim HospitalDto As New HospitalDto
            Dim objHospitalBLL As New HospitalBLL()
            objCriteria = New Criteria()
            ' Takes the first hospital record returned for an empty Criteria. Its HospitalDecimal
            ' goes to hfDecimalCount, while hdnDecimal gets the format string that every Format
            ' call on this page uses for amounts.
            HospitalDto = objHospitalBLL.Retrieve(objCriteria).ElementAtOrDefault(0)
            hfDecimalCount.Value = HospitalDto.HospitalDecimal
            hdnDecimal.Value = InsuranceBLL.FormatDecimal()
            ClearViewInvoice()
            divListInvoice.Visible = False
            divInvoice.Visible = False
            divBottomSave.Visible = False
            btnAdd.Visible = False
            btnEdit.Visible = False
            btnDelete.Visible = False
            btnClose.Visible = False
            ' An absent key gives Nothing, which VB treats as equal to an empty string, so a
            ' request without Inc_No stays in entry mode and skips this block.
            If Request.QueryString("Inc_No") <> "" Then
                ' EdMode "E" makes CheckBatchEntry query with the "E" option and skip its
                ' finished, zero-total and balance checks, so an existing settlement opens even on
                ' a finished receipt.
                EdMode = "E"
                invNo = Request.QueryString("Inc_No")
                Dim recno As String = Request.QueryString("Rc_No")
                Dim rccslno As String = Request.QueryString("Rcc_slNo")
                rcnslno = Request.QueryString("rcnslno")
                Dim modslno As String = Request.QueryString("modslno")
                Dim moduleCode As String = Request.QueryString("module")
                ' hidRccSlno is filled before CheckBatchEntry runs, so that method looks the batch
                ' up by this serial instead of by the zero-padded receipt number.
                hidRccSlno.Value = rccslno
                hidrcnSL.Value = rcnslno
                hidRcNo.Value = recno
                txtRecNo.Text = recno
                CheckBatchEntry()
                hidnInvNo.Value = invNo
                hidModule.Value = moduleCode
                hidModSlno.Value = modslno
                txtInvNo.Text = moduleCode + "/" + invNo
                CheckInvoiceEntry()
                btnInvSearch.Visible = False
                imgViewrej.Visible = False
                btnViewInvoice.Visible = False
                RunScript("$('#txtPaidAmt').attr('disabled','disabled');", False)
                DivRightCloseButton.Visible = False
                txtPaidAmt.Enabled = False
                txtInsuClaimId.Disabled = True
                divBottomSave.Visible = True
                btnClose.Visible = True
                txtRecNo.Enabled = False
                txtInvNo.Enabled = False
                btnViewInvoice.Visible = False
                btnInvSearch.Visible = False

                imgViewrej.Visible = False

            End If

            txtRecNo.Focus()
            BindRejectionCategory("F", "S", "")

            RunScript("$('#divViewSettlement').hide();", True)
            RunScript("$('#divSearchInvoice').hide();", True)
            RunScript("$('#divdialogoverlay').hide();", True)
            divRejection.Visible = False
            RunScript("$('#divMarking').hide();", False)
            divViewSettlement.Visible = False
            divMarking.Visible = False
            imgViewrej.Enabled = False
        Else
            ' On postback the session is checked again and the rejection panel, invoice search
            ' dialog and overlay are hidden again, so none stays open from the previous round
            ' trip.
            _genFun.CheckSession()
            divRejection.Visible = False
            RunScript("$('#divSearchInvoice').hide();", True)
            RunScript("$('#divdialogoverlay').hide();", True)
        End If
    End Sub
#Region " Batch Entry "
    ''' <summary>
    ''' Does nothing while HMODE is "Bind". Otherwise it clears every receipt and invoice display
    ''' field before reloading, so values from the previous receipt never sit next to the new one.
    ''' </summary>
    Protected Sub txtRecNo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRecNo.TextChanged
        If HMODE.Value = "Bind" Then Exit Sub
        txtCheque.InnerText = ""
        txtChequeDD.InnerText = ""
        txtReceiptAmt.InnerText = ""
        txtCard.InnerText = ""
        txtCash.InnerText = ""
        txtbank.InnerText = ""
        txtCustomer.InnerText = ""
        txtBalanceAmt.Text = ""
        txtInvNo.Text = ""
        txtInvocieDate.InnerText = ""
        txtInsurComap.InnerText = ""
        txtCredit.InnerText = ""
        txtPatName.Text = ""
        txtInsuClaimId.Value = ""
        txtPaidAmt.Text = ""
        hdnCredit.Value = ""
        txtExtraAmt.InnerText = ""
        txtRejctionAmt.InnerText = ""
        txtBalance.InnerText = ""
        ' hidOldBatch holds the "Rcc_Finyear/Rc_No" text that CheckBatchEntry last wrote into
        ' txtRecNo. An unchanged box reloads the same batch directly, while a newly typed number
        ' first goes through the batch count.
        If Not txtRecNo.Text.Trim = hidOldBatch.Value.Trim Then '*** For multiple dates
            CheckMultipleBatch()
        Else
            CheckBatchEntry()
        End If

    End Sub
    ''' <summary>
    ''' Resolves a typed receipt number. No batch gives a warning and clears the box. More than one
    ''' opens the batch list so the user can pick one. Otherwise the single batch is loaded through
    ''' CheckBatchEntry and focus moves to the invoice number.
    ''' </summary>
    Public Sub CheckMultipleBatch()
        Dim Count As Integer
        If Not txtRecNo.Text.Trim = hidOldBatch.Value.Trim Then
            hidRccSlno.Value = hdntxtrecNo.Value
            ' Receipt numbers are sent six digits wide, so "42" becomes "000042"; longer input is
            ' sent unchanged.
            Count = InsuranceBLL.CheckCountMultipleBatch(txtRecNo.Text.Trim.PadLeft(6, "0"))
            If Count = 0 Then
                Me.RunScript("ShowError('Warning','No records found against the entered receipt #');", False)
                Me.RunScript("$('#divListInvoice').hide();", False)
                Me.RunScript("$('#divLIBill').hide();", False)
                divListInvoice.Visible = False
                divLIBill.Visible = False
                txtRecNo.Text = ""
                txtRecNo.Focus()
                Me.RunScript("SetDecimal();", False)
                Exit Sub
            ElseIf Count > 1 Then
                Me.TxtLIred.Visible = False
                Me.ClearListInvoiceData()
                divListInvoice.Visible = True
                divSearchInvoice.Visible = False
                divdialogoverlay.Visible = False
                lblBanner.Text = "Batch List"
                BindBatchDetailsGrid(txtRecNo.Text.Trim)
                Exit Sub
            Else
                CheckBatchEntry()
                txtInvNo.Focus()
                hidFocusElement.Value = "txtInvNo"
            End If
        Else
            CheckBatchEntry()
        End If
    End Sub

    ''' <summary>
    ''' Loads one receipt batch into the page. While no batch serial is known, the key is the
    ''' zero-padded receipt number with "Rc"; otherwise it is hidRccSlno with "E" in edit mode or
    ''' "Rcc". The first row fills the payment breakdown and the reference caption. Outside edit
    ''' mode, finished or zero-total receipts are rejected, and the remaining balance is worked out
    ''' and stored with UpdateCollectnBalnc. Totals are written only after the Try block succeeds.
    ''' </summary>
    Public Sub CheckBatchEntry()
        Dim BalanceAmt As Double
        Dim RefNo As String
        Dim Finish As Double
        Dim Cashamt As Double
        Dim ChequeDD As String
        Dim crdAmt As Double
        Dim chequeAmt As Double
        Dim DD As Double
        Dim BankAmt As Double
        Dim ds As New DataTable
        Dim rcslno As String
        Dim rcfinish As String
        Dim Bal As Double
        Dim GrandTotalAmt As Double
        If txtRecNo.Text = "" Then
            txtRecNo.Focus()
            Me.RunScript("ShowError('Warning','Enter the receipt #');", False)
            Me.RunScript("SetDecimal();", False)
            Exit Sub
        End If
        Try
            If hidRccSlno.Value = "" Then
                ds = InsuranceBLL.CheckBatchEntry(txtRecNo.Text.Trim.PadLeft(6, "0"), "Rc")
            Else
                If EdMode = "E" Then
                    ds = InsuranceBLL.CheckBatchEntry(hidRccSlno.Value.Trim, "E")
                Else
                    ds = InsuranceBLL.CheckBatchEntry(hidRccSlno.Value.Trim, "Rcc")
                End If

            End If

            If ds.Rows.Count > 0 Then
                ' Each column read turns a database null into 0 or an empty string, so a missing
                ' payment type shows as zero.
                BalanceAmt = IIf(IsDBNull(ds.Rows(0).Item("Balance")) = True, 0, Val(ds.Rows(0).Item("Balance")))
                ChequeDD = IIf(IsDBNull(ds.Rows(0).Item("Rcc_Chqddno")) = True, "", ds.Rows(0).Item("Rcc_Chqddno"))
                RefNo = IIf(IsDBNull(ds.Rows(0).Item("bankNo")) = True, "", ds.Rows(0).Item("bankNo"))
                GrandTotalAmt = IIf(IsDBNull(ds.Rows(0).Item("Amount")) = True, 0, Val(ds.Rows(0).Item("Amount")))
                Cashamt = IIf(IsDBNull(ds.Rows(0).Item("cash")) = True, 0, Val(ds.Rows(0).Item("cash")))
                crdAmt = IIf(IsDBNull(ds.Rows(0).Item("card")) = True, 0, Val(ds.Rows(0).Item("card")))
                chequeAmt = IIf(IsDBNull(ds.Rows(0).Item("cheque")) = True, 0, Val(ds.Rows(0).Item("cheque")))
                DD = IIf(IsDBNull(ds.Rows(0).Item("DD")) = True, 0, Val(ds.Rows(0).Item("DD")))
                BankAmt = IIf(IsDBNull(ds.Rows(0).Item("bank")) = True, 0, Val(ds.Rows(0).Item("bank")))
                rcslno = IIf(IsDBNull(ds.Rows(0).Item("Rcc_Slno")) = True, "", ds.Rows(0).Item("Rcc_Slno"))
                rcfinish = IIf(IsDBNull(ds.Rows(0).Item("Rcc_Finish")) = True, "", ds.Rows(0).Item("Rcc_Finish"))
                txtCustomer.InnerText = IIf(IsDBNull(ds.Rows(0).Item("Cuc_Name")) = True, "", ds.Rows(0).Item("Cuc_Name"))
                ' Builds the "financial year/receipt number" text and writes it back into
                ' txtRecNo, so the next TextChanged with the same text matches hidOldBatch and
                ' skips the batch count.
                hidOldBatch.Value = IIf(IsDBNull(ds.Rows(0).Item("Rcc_Finyear")) = True, "", ds.Rows(0).Item("Rcc_Finyear")) & "/" & IIf(IsDBNull(ds.Rows(0).Item("Rc_No")) = True, "", ds.Rows(0).Item("Rc_No"))
                txtRecNo.Text = hidOldBatch.Value
                If Not Cashamt = 0 Then
                    txtCash.InnerText = Format(Cashamt, hdnDecimal.Value)
                Else
                    txtCash.InnerText = Format(0, hdnDecimal.Value)
                End If
                If Not crdAmt = 0 Then
                    txtCard.InnerText = Format(crdAmt, hdnDecimal.Value)
                Else
                    txtCard.InnerText = Format(0, hdnDecimal.Value)
                End If
                If Not BankAmt = 0 Then
                    lblCheCaBank.Text = "Bank Ref No"
                    txtbank.InnerText = Format(BankAmt, hdnDecimal.Value)
                Else
                    txtbank.InnerText = Format(0, hdnDecimal.Value)
                End If
                If Not chequeAmt = 0 Then
                    txtCheque.InnerText = Format(chequeAmt, hdnDecimal.Value)
                Else
                    txtCheque.InnerText = Format(0, hdnDecimal.Value)
                End If
                ' Picks the reference caption. With a cheque, DD or card number present, a card
                ' amount wins, then a DD amount. Without a number, a bank amount gives "Bank
                ' Reference No" and otherwise the generic caption applies. The DD check below can
                ' still change it: with card 0, DD 0, cheque 500 and number "123", nothing matches
                ' here and the caption becomes "Cheque No" there.
                If ChequeDD.Length > 0 Then
                    If crdAmt > 0 Then
                        lblCheCaBank.Text = "Card No"
                    ElseIf Finish > 0 Then
                        lblCheCaBank.Text = "Cheque No"
                    ElseIf DD > 0 Then
                        lblCheCaBank.Text = "DD No"
                    End If
                    txtChequeDD.InnerText = Format(ChequeDD, hdnDecimal.Value)
                Else
                    If BankAmt <> 0 Then
                        lblCheCaBank.Text = "Bank Reference No"
                    Else
                        lblCheCaBank.Text = "Cheque/DD/Card No"
                    End If
                End If
                If Not DD = 0 Then
                    txtChequeDD.InnerText = Format(DD, hdnDecimal.Value)
                Else
                    If chequeAmt <> 0 Then lblCheCaBank.Text = "Cheque No"
                    txtChequeDD.InnerText = Format(0, hdnDecimal.Value)
                End If
                hidFinish.Value = rcfinish
                hidRccSlno.Value = rcslno
                If EdMode <> "E" Then
                    If rcfinish = "Y" Then
                        txtRecNo.Focus()
                        Me.RunScript("ShowError('Warning','Settlement finished receipt');", False)
                        Me.RunScript("SetDecimal();", False)
                        Exit Sub
                    End If
                    If GrandTotalAmt <= 0 Then 'collection total
                        txtRecNo.Focus()
                        Me.RunScript("ShowError('Warning','Balance total found zero');", False)
                        Me.RunScript("$('#divListInvoice').hide();", False)
                        Me.RunScript("$('#divLIBill').hide();", False)
                        divListInvoice.Visible = False
                        divLIBill.Visible = False
                        Me.RunScript("SetDecimal();", False)
                        Exit Sub
                    End If
                    ' A non-positive stored balance is rebuilt from the "EB" collection balance.
                    ' No row or a zero value leaves the whole total; otherwise it is the total
                    ' minus that value, so a total of 1000 with 300 returned gives 700.
                    If Val(BalanceAmt) <= 0 Then '*** If not finished in first batch
                        ds = InsuranceBLL.CheckMultipleBatch(rcslno, "EB", "", "", "", "")
                        If ds.Rows.Count > 0 Then
                            Bal = IIf(IsDBNull(ds.Rows(0).Item("Balance")) = True, 0, ds.Rows(0).Item("Balance")) 'collection balance
                            If Bal = 0 Then
                                Bal = GrandTotalAmt
                            Else
                                Bal = GrandTotalAmt - Bal
                            End If
                        Else
                            Bal = GrandTotalAmt
                        End If
                        BalanceAmt = Bal
                    End If
                    If BalanceAmt = 0 Then
                        txtRecNo.Focus()
                        Me.RunScript("ShowError('Warning','Balance total found zero');", False)
                        Me.RunScript("SetDecimal();", False)
                        Exit Sub
                    End If
                    ' The worked-out balance is saved for the batch, and the rejection view is
                    ' enabled only once a usable balance exists.
                    InsuranceBLL.UpdateCollectnBalnc(BalanceAmt, rcslno)
                    imgViewrej.Enabled = True
                End If
            Else
                hidFinish.Value = "N"
                txtRecNo.Focus()
                Me.RunScript("ShowError('Warning','No records found against the entered receipt #');", False)
                Me.RunScript("SetDecimal();", False)
                Exit Sub
            End If
            divInvoice.Visible = True
            divBottomSave.Visible = True
        Catch ex As Exception
            ' Errors are logged with the method name and URL, and the method returns before the
            ' totals below are written.
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodInfo.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            Me.RunScript("SetDecimal();", False)
            Exit Sub
        End Try
        ' Reached only after a successful load. The reference box ends up with the raw number,
        ' replacing the formatted amounts written into it above.
        txtChequeDD.InnerText = ChequeDD
        txtReceiptAmt.InnerText = Format(GrandTotalAmt, hdnDecimal.Value)
        txtBalanceAmt.Text = Format(BalanceAmt, hdnDecimal.Value)
        txtInvNo.Focus()
        hidFocusElement.Value = "txtInvNo"
    End Sub
    Public Function setalert(ByVal msg As String) As Boolean
        _genFun.RunScript(Me, "ShowError('Warning','" & msg & "')", True)
        Return (True)
    End Function
    ''' <summary>
    ''' Registers a script to run in the browser. Despite its name, addScriptTag only decides
    ''' whether the script waits for document ready; the script tags always come from the final True
    ''' argument.
    ''' </summary>
    Private Sub RunScript(ByVal Script As String, Optional ByVal addScriptTag As Boolean = False)
        If addScriptTag Then
            Script = "$(document).ready(function() {   " + Script + "});"
        End If

        ' A repeated key and type is ignored, so each registration needs its own key. The key
        ' joins the current time to the second with the next Rnd value, which lets several scripts
        ' be queued in one request.
        System.Web.UI.ScriptManager.RegisterClientScriptBlock(Me, Me.GetType(), DateTime.Now.ToString("yyyyMMddHHmmss") & Rnd(1500), Script, True)
    End Sub

#End Region
End Class
