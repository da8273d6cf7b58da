Imports Cylaza.Mediware.CAS.Core
Imports MySqlConnector

Namespace Cylaza.Mediware.CAS.Domain
    ''' <summary>
    ''' Receipts from insurers settled against their bills. Amounts: a receipt's amount is
    ''' cash + card + cheque + DD + bank, its balance what is left after the paid amounts
    ''' (Rcn_Amount + Rcn_Extamt) of its live settlements; a bill's credit is its amount less the
    ''' paid, write-off and discount of its live settlements.
    ''' </summary>
    Public Class InsuranceBLL

        ''' <summary>
        ''' Each receipt row with amount, the sum of its five payment columns, and settled, the
        ''' rcn_amount + rcn_extamt of its non-cancelled settlements, with COALESCE giving 0 when it
        ''' has none. It is wrapped as subquery x so that callers can filter and select on the
        ''' computed columns. Example: cash 1000 and cheque 500 give amount 1500; live settlements
        ''' 400+0 and 300+50 give settled 750.
        ''' </summary>
        Private Const ReceiptSql As String = "SELECT r.*, cu.cuc_name, r.cash + r.card + r.cheque + r.dd + r.bank AS amount," &
            " (SELECT COALESCE(SUM(s.rcn_amount + s.rcn_extamt), 0) FROM settlement s WHERE s.rcc_slno = r.rcc_slno AND s.rcn_cancel = 'N') AS settled" &
            " FROM receipt r JOIN customer cu ON cu.cn_code = r.cn_code"
        ''' <summary>
        ''' A stored rcc_balance always wins; only a NULL one falls back to amount − settled, so the
        ''' example receipt with no stored balance shows 750.
        ''' </summary>
        Private Const BalanceSql As String = "COALESCE(rcc_balance, amount - settled)"
        ''' <summary>
        ''' Credit takes off rcn_amount, rcn_disput and rdn_discount of each live settlement but not
        ''' rcn_extamt: bm_amount 1000 with a settlement of 450, write-off 100 and discount 50
        ''' leaves 400. A module code outside the five listed gives a NULL type_name.
        ''' </summary>
        Private Const BillSql As String = "SELECT b.*, c.cuc_name AS insurance," &
            " CASE b.module WHEN 'OPC' THEN 'Op' WHEN 'IPC' THEN 'Ip' WHEN 'PBL' THEN 'Pharmacy' WHEN 'BIL' THEN 'Billing' WHEN 'OPR' THEN 'Receipt' END AS type_name," &
            " b.bm_amount - (SELECT COALESCE(SUM(s.rcn_amount + s.rcn_disput + s.rdn_discount), 0) FROM settlement s WHERE s.bmc_slno = b.bmc_slno AND s.rcn_cancel = 'N') AS credit" &
            " FROM bill b JOIN customer c ON c.cn_code = b.cn_code"
        ''' <summary>
        ''' Returned as a String by AddSettlement and by edit mode "E", so callers tell a failure
        ''' from a result by its type.
        ''' </summary>
        Private Const OverPaid As String = "Paid amount should be less than or equal to receipt balance amount"

        ''' <summary>"0" followed by the hospital's decimals, e.g. "0.00".</summary>
        Public Function FormatDecimal() As String
            ' First() throws when hospital_setting has no rows; ClassDbFunctions.FormatDecimal
            ' catches this and returns "". Two decimals give "0.00", while zero or fewer give "0".
            Dim decimals As Integer = New HospitalBLL().Retrieve(New Criteria()).First().HospitalDecimal
            Return If(decimals > 0, "0." & New String("0"c, decimals), "0")
        End Function

        ''' <summary>A bill number as stored: "OPC/000123" or "123" gives "000123".</summary>
        Private Shared Function BillNumber(ByVal invNo As String) As String
            ' Keeps the text after the last slash, trims it and pads it to six digits: "OPC/ 45"
            ' gives "000045", and text longer than six characters stays as it is.
            Return invNo.Substring(invNo.LastIndexOf("/"c) + 1).Trim().PadLeft(6, "0"c)
        End Function

        ''' <summary>
        ''' The number of receipt rows, that is batches, sharing one receipt number.
        ''' </summary>
        Public Function CheckCountMultipleBatch(ByVal recNo As String) As Integer
            Return CInt(Db.Scalar("SELECT COUNT(*) FROM receipt WHERE rc_no = @no", "@no", recNo))
        End Function

        ''' <summary>
        ''' One receipt. "Rc": key is the receipt number, or "year/number"; "Rcc" and "E": key is
        ''' Rcc_Slno.
        ''' </summary>
        Public Function CheckBatchEntry(ByVal key As String, ByVal mode As String) As DataTable
            ' Each column is aliased to the name its callers read, so the same projection serves
            ' every mode.
            Dim sql As String = "SELECT " & BalanceSql & " AS Balance, rcc_chqddno AS Rcc_Chqddno, bank_no AS bankNo, amount AS Amount," &
                " cash, card, cheque, dd AS DD, bank, rcc_slno AS Rcc_Slno, rcc_finish AS Rcc_Finish, cuc_name AS Cuc_Name," &
                " rcc_finyear AS Rcc_Finyear, rc_no AS Rc_No FROM (" & ReceiptSql & ") x WHERE "
            If mode = "Rc" Then
                ' A key with exactly one slash is taken as year and number, and the number is
                ' padded to six digits, so "X/45" looks up "000045". Any other key falls through
                ' to the unpadded match below.
                Dim parts As String() = key.Split("/"c)
                If parts.Length = 2 Then
                    Return Db.Query(sql & "rcc_finyear = @year AND rc_no = @no", "@year", parts(0), "@no", parts(1).PadLeft(6, "0"c))
                End If
                ' When several batches share the number, only the one with the lowest rcc_slno
                ' comes back.
                Return Db.Query(sql & "rc_no = @no ORDER BY rcc_slno LIMIT 1", "@no", key)
            End If
            ' Every mode other than "Rc" lands here, not just "Rcc" and "E".
            Return Db.Query(sql & "rcc_slno = @slno", "@slno", key)
        End Function

        Public Sub UpdateCollectnBalnc(ByVal balance As Double, ByVal rccSlno As String)
            ' Writes the balance only and leaves rcc_finish as it was, unlike SetReceiptBalance,
            ' and runs outside any transaction.
            Db.Execute("UPDATE receipt SET rcc_balance = @balance WHERE rcc_slno = @slno", "@balance", balance, "@slno", rccSlno)
        End Sub

        ''' <summary>
        ''' "EB": the receipt's settled sum as Balance. "CE": the receipt's live settlements of one
        ''' bill (by modSlno, else module and number; only rcnSl when given). "EM": the settlement
        ''' whose Rcn_Sl is the fourth argument.
        ''' </summary>
        Public Function CheckMultipleBatch(ByVal rccSlno As String, ByVal mode As String, ByVal modSlno As String, ByVal moduleCode As String, ByVal invNo As String, ByVal rcnSl As String) As DataTable
            ' "EB" and "EM" return at once; every other mode goes on to the bill lookup below.
            Select Case mode
                Case "EB"
                    ' The Balance column here carries settled, the paid sum of the live
                    ' settlements, which is 0 when there are none.
                    Return Db.Query("SELECT settled AS Balance FROM (" & ReceiptSql & ") x WHERE rcc_slno = @slno", "@slno", rccSlno)
                Case "EM"
                    ' This lookup has no rcn_cancel filter, so a cancelled settlement is returned
                    ' as well.
                    Return Db.Query("SELECT rcn_amount, rcn_pendamt AS RCN_PENDAMT, rcn_extamt AS RCN_EXTAMT, rdn_discount AS RDN_DISCOUNT," &
                        " rcn_disput AS RCN_DISPUT, rcc_claimno AS Rcc_Claimno, rjc_code AS Rjc_Code, rjc_reason AS Rjc_Reason," &
                        " rcc_remarks AS Rcc_Remarks FROM settlement WHERE rcn_sl = @sl", "@sl", moduleCode)
            End Select
            ' Nothing arguments become "" so that the "= ''" tests switch filters off instead of
            ' comparing with NULL. A non-empty modSlno matches on the bill serial alone; otherwise
            ' the padded bill number is used, with the module only when one is given. Example:
            ' modSlno "", invNo "IPC/12" and moduleCode "" match bm_no '000012' in any module.
            Return Db.Query("SELECT s.rcn_sl AS Rcn_Sl, s.us_code AS Us_Code, s.rcd_entereddate AS Rcd_Entereddate" &
                " FROM settlement s JOIN bill b ON b.bmc_slno = s.bmc_slno WHERE s.rcc_slno = @rcc AND s.rcn_cancel = 'N'" &
                " AND (@modslno <> '' AND s.bmc_slno = @modslno OR @modslno = '' AND b.bm_no = @no AND (@module = '' OR b.module = @module))" &
                " AND (@rcnsl = '' OR s.rcn_sl = @rcnsl)",
                "@rcc", rccSlno, "@modslno", If(modSlno, ""), "@no", BillNumber(If(invNo, "")), "@module", If(moduleCode, ""), "@rcnsl", If(rcnSl, ""))
        End Function

        ''' <summary>
        ''' "B": every batch with the receipt number, for the batch grid. The other modes take
        ''' Rcc_Slno: "Pr", "S", "Sa", "EC" and "E" give the columns their callers read.
        ''' </summary>
        Public Function BatchDetails(ByVal key As String, ByVal mode As String) As DataTable
            If mode = "B" Then
                ' Batches are numbered and listed by rcc_slno, and the date comes back as
                ' day/month/year text rather than a date.
                Return Db.Query("SELECT ROW_NUMBER() OVER (ORDER BY rcc_slno) AS Sl, rcc_slno AS Rcc_Slno, rcc_finyear AS Rcc_Finyear, rc_no AS Rc_No," &
                    " DATE_FORMAT(rcd_date, '%d/%m/%Y') AS Rcd_Date, cuc_name AS Customer, rcc_chqddno AS Rcc_Chqddno, bank_no AS bankNo," &
                    " cash AS CASH, card AS CARD, cheque AS CHEQUE, bank, amount AS Amount, " & BalanceSql & " AS Balance" &
                    " FROM (" & ReceiptSql & ") x WHERE rc_no = @no ORDER BY rcc_slno", "@no", key)
            End If
            Dim columns As String
            ' Case Else covers "E" as well as any unknown mode, so an unknown mode still returns
            ' the balance, serial, number and date.
            Select Case mode
                Case "Pr"
                    columns = "rcc_slno AS Rcc_Slno, rc_no AS Rc_No, rcd_date AS Rcd_Date"
                Case "S"
                    columns = "settled AS Coll"
                Case "Sa"
                    columns = BalanceSql & " AS Balance, rcc_finish AS Rcc_Finish, amount AS cheAmount, rcc_slno AS Rcc_Slno"
                Case "EC"
                    columns = BalanceSql & " AS Balance"
                Case Else
                    columns = BalanceSql & " AS Balance, rcc_slno AS Rcc_Slno, rc_no AS Rc_No, rcd_date AS Rcd_Date"
            End Select
            ' An unknown rcc_slno gives an empty table, not an error.
            Return Db.Query("SELECT " & columns & " FROM (" & ReceiptSql & ") x WHERE rcc_slno = @slno", "@slno", key)
        End Function

        ''' <summary>
        ''' The receipt's customer code, "" when none. "F" asks it only of an unfinished receipt; ""
        ''' of any receipt (the edit paths pass "").
        ''' </summary>
        Public Function GetCustomerSettlement(ByVal rccSlno As String, ByVal flag As String) As String
            ' With flag "F", a receipt whose rcc_finish is 'Y' or NULL fails the test and gives no
            ' row; with any other flag the finish state is not checked. No row gives Nothing,
            ' which becomes "".
            Dim code As Object = Db.Scalar("SELECT cn_code FROM receipt WHERE rcc_slno = @slno AND (@flag <> 'F' OR rcc_finish <> 'Y')", "@slno", rccSlno, "@flag", flag)
            Return If(code Is Nothing, "", CStr(code))
        End Function

        ''' <summary>
        ''' "D": the category list for the grid. Otherwise the categories matching the code, where
        ''' an empty code matches all.
        ''' </summary>
        Public Function RejectionCategoryofBillsettlement(ByVal flag As String, ByVal mode As String, ByVal code As String) As DataTable
            If flag = "D" Then
                ' Rows are numbered and ordered by category code for display.
                Return Db.Query("SELECT ROW_NUMBER() OVER (ORDER BY rjc_code) AS Sl, rjc_code AS Rjc_Code, rjc_reason AS Rjc_Reason, rjc_remarks AS Rjc_Remarks FROM rejection_category ORDER BY rjc_code")
            End If
            ' A Nothing code becomes "" after trimming, so it lists every category.
            Return Db.Query("SELECT rjc_code AS Rjc_Code, rjc_reason AS Rjc_Reason FROM rejection_category WHERE @code = '' OR rjc_code = @code ORDER BY rjc_code", "@code", If(code, "").Trim())
        End Function

        Private Function Bills(ByVal columns As String, ByVal filter As String, ByVal ParamArray parameters As Object()) As DataTable
            ' Wraps BillSql as subquery x so that credit, insurance and type_name can be used in
            ' the filter. The filter text comes from the methods in this class, and values travel
            ' only as parameters.
            Return Db.Query("SELECT " & columns & " FROM (" & BillSql & ") x WHERE " & filter & " ORDER BY bmc_slno", parameters)
        End Function

        ''' <summary>The customer's bills with that number and credit left; Type is the module code.</summary>
        Public Function CheckMultipleInvoice(ByVal flag As String, ByVal billNo As String, ByVal cuCode As String) As DataTable
            ' Only bills with credit left are returned, and BillNumber makes "OPC/123" and "123"
            ' look up the same stored number.
            Return Bills("credit AS Credit, module AS Type", "cn_code = @cu AND bm_no = @no AND credit > 0", "@cu", cuCode, "@no", BillNumber(billNo))
        End Function

        Public Function LoadAllBillsIncludingSettled(ByVal flag As String, ByVal billNo As String, ByVal cuCode As String) As DataTable
            ' Same lookup without the credit test, so fully settled and overpaid bills appear too.
            Return Bills("credit AS Credit, module AS Type", "cn_code = @cu AND bm_no = @no", "@cu", cuCode, "@no", BillNumber(billNo))
        End Function

        Public Function InvoiceDetailsGrid(ByVal billNo As String, ByVal cuCode As String) As DataTable
            ' Data and LockStatus are empty columns that exist only so that the grid has them.
            Return Bills("bm_no AS Bm_No, bmc_slno AS Bmc_Slno, bmd_date AS Bmd_Date, insurance AS Insurance, ptc_name AS Ptc_Name," &
                " credit AS Balance, type_name AS Type, '' AS Data, '' AS LockStatus", "cn_code = @cu AND bm_no = @no", "@cu", cuCode, "@no", BillNumber(billNo))
        End Function

        ''' <summary>
        ''' The customer's bills with credit left in the ticked modules ("IP", "OP", "PHAR", "BIL";
        ''' "" when not ticked; OP takes OP consultations and OP receipts), with optional bill
        ''' number, patient number, patient name and bill date range (Date.MinValue: no bound).
        ''' </summary>
        Public Function SearchInvoiceDataFiltr(ByVal rccSlno As String, ByVal ip As String, ByVal op As String, ByVal ph As String, ByVal bi As String,
                                               ByVal cuCode As String, ByVal invNo As String, ByVal ptNo As String, ByVal ptName As String,
                                               ByVal fromDate As Date, ByVal toDate As Date, ByVal startsWith As Boolean) As DataTable
            Dim modules As New List(Of String)
            ' The ticked flags become module codes. IP and OP ticked give "IPC,OPC,OPR"; none
            ' ticked gives "", which FIND_IN_SET never matches, so the search returns nothing.
            If ip <> "" Then modules.Add("IPC")
            If op <> "" Then modules.AddRange({"OPC", "OPR"})
            If ph <> "" Then modules.Add("PBL")
            If bi <> "" Then modules.Add("BIL")
            ' A Nothing name is trimmed to "", and the filter is then dropped.
            Dim name As String = If(ptName, "").Trim()
            ' The bill number is compared as given, without BillNumber padding. The name pattern
            ' is "Ann%" when startsWith is set and "%Ann%" otherwise. A Date.MinValue bound
            ' becomes Nothing and then NULL, so its IS NULL test passes.
            Return Bills("ROW_NUMBER() OVER (ORDER BY bmc_slno) AS Sl, bm_no AS Bm_No, bmc_slno AS Bmc_Slno, type_name AS Type, bmd_date AS Bmd_Date," &
                " pt_no AS Pt_No, ptc_name AS Ptc_Name, insurance AS Insurance, credit AS Balance, '' AS LockStatus",
                "cn_code = @cu AND credit > 0 AND FIND_IN_SET(module, @modules) AND (@no = '' OR bm_no = @no) AND (@pt = '' OR pt_no = @pt)" &
                " AND (@name = '' OR ptc_name LIKE @name) AND (@from IS NULL OR bmd_date >= @from) AND (@to IS NULL OR bmd_date <= @to)",
                "@cu", cuCode, "@modules", String.Join(",", modules), "@no", If(invNo, ""), "@pt", If(ptNo, "").Trim(),
                "@name", If(name = "", "", If(startsWith, "", "%") & name & "%"),
                "@from", If(fromDate = Date.MinValue, Nothing, CType(fromDate, Object)), "@to", If(toDate = Date.MinValue, Nothing, CType(toDate, Object)))
        End Function

        ''' <summary>"S": LockCount, the locks on the bill. "D": removes the bill's locks.</summary>
        Public Function BackupReceiptDetails(ByVal moduleCode As String, ByVal billSlno As String, ByVal mode As String) As DataTable
            If mode = "D" Then
                ' Removes every lock on the module and bill, whoever took it; Nothing is returned,
                ' so callers must not read the result.
                Db.Execute("DELETE FROM bill_lock WHERE module = @module AND bmc_slno = @slno", "@module", moduleCode, "@slno", billSlno)
                Return Nothing
            End If
            ' Counts all locks on the bill, from any user or client.
            Return Db.Query("SELECT COUNT(*) AS LockCount FROM bill_lock WHERE module = @module AND bmc_slno = @slno", "@module", moduleCode, "@slno", billSlno)
        End Function

        Public Sub LockBillDetails(ByVal flag As Integer, ByVal billSlno As String, ByVal moduleCode As String, ByVal unused As String, ByVal clientIp As String, ByVal user As String)
            ' Each call adds another row without checking for an existing one, so repeated calls
            ' raise LockCount until mode "D" clears them all.
            Db.Execute("INSERT INTO bill_lock (module, bmc_slno, client_ip, us_code) VALUES (@module, @slno, @ip, @user)",
                       "@module", moduleCode, "@slno", billSlno, "@ip", clientIp, "@user", user)
        End Sub

        Public Function Billdata(ByVal moduleCode As String, ByVal billSlno As String, ByVal cuCode As String) As DataTable
            ' Module, serial and customer must all match; any mismatch gives an empty table.
            Return Bills("bmc_slno AS Bmc_Slno, ou_code AS Ou_Code, cn_code AS Cn_Code, pt_no AS Pt_No, ptc_name AS Ptc_Name, bm_no AS Bm_No, bmd_date AS Bmd_Date",
                         "module = @module AND bmc_slno = @slno AND cn_code = @cu", "@module", moduleCode, "@slno", billSlno, "@cu", cuCode)
        End Function

        ''' <summary>The bill by its serial when given, else by module, customer and number.</summary>
        Public Function CheckInvoiceEntry(ByVal moduleCode As String, ByVal billSlno As String, ByVal cuCode As String, ByVal invNo As String) As DataTable
            Const Columns As String = "credit AS Credit, bmd_date AS Bmd_Date, insurance AS Insurance, ptc_name AS Ptc_Name, bm_no AS Bm_No, bmc_slno AS Bmc_Slno"
            ' VB compares a Nothing string as "", so a Nothing serial also takes the lookup by
            ' module, customer and number.
            If billSlno <> "" Then
                Return Bills(Columns, "bmc_slno = @slno", "@slno", billSlno)
            End If
            Return Bills(Columns, "module = @module AND cn_code = @cu AND bm_no = @no", "@module", moduleCode, "@cu", cuCode, "@no", BillNumber(invNo))
        End Function

        Public Function InvoiceDetails(ByVal moduleCode As String, ByVal billSlno As String) As DataTable
            ' Found by serial alone; the module argument plays no part in the query.
            Return Bills("credit AS Credit, insurance AS Insurance, ptc_name AS Ptc_Name, bmd_date AS Bmd_Date", "bmc_slno = @slno", "@slno", billSlno)
        End Function

        Public Function MultipleEntryForSameBill(ByVal moduleCode As String, ByVal cuCode As String, ByVal billSlno As String) As DataTable
            ' GREATEST clamps an overpaid bill's negative credit to 0.
            Return Bills("GREATEST(credit, 0) AS Credit", "module = @module AND cn_code = @cu AND bmc_slno = @slno", "@module", moduleCode, "@cu", cuCode, "@slno", billSlno)
        End Function

        Public Function CheckProcedureMarking() As String
            ' Reads the setting row with the lowest hs_id; when there are no rows, Scalar gives
            ' Nothing and so does the result.
            Return CStr(Db.Scalar("SELECT hs_procmarking FROM hospital_setting ORDER BY hs_id LIMIT 1"))
        End Function

        Private Shared Function ReceiptBalance(ByVal connection As MySqlConnection, ByVal transaction As MySqlTransaction, ByVal rccSlno As Object) As DataTable
            ' Runs inside the caller's transaction, so it sees the settlements and balances that
            ' the transaction has already written.
            Return Db.Query(connection, transaction, "SELECT " & BalanceSql & " AS balance, rcc_finish FROM (" & ReceiptSql & ") x WHERE rcc_slno = @slno", "@slno", rccSlno)
        End Function

        ''' <summary>Stores the receipt's balance; it is finished at zero and open above it.</summary>
        Private Shared Sub SetReceiptBalance(ByVal connection As MySqlConnection, ByVal transaction As MySqlTransaction, ByVal rccSlno As Object, ByVal balance As Decimal)
            ' A balance of 0 or less marks the receipt finished, and 0.01 leaves it open. Raising
            ' the balance, as a cancellation does, therefore reopens a finished receipt.
            Db.Execute(connection, transaction, "UPDATE receipt SET rcc_balance = @balance, rcc_finish = IF(@balance <= 0, 'Y', 'N') WHERE rcc_slno = @slno",
                       "@balance", balance, "@slno", rccSlno)
        End Sub

        Private Shared Sub InsertSettlement(ByVal connection As MySqlConnection, ByVal transaction As MySqlTransaction, ByVal rccSlno As Object, ByVal dto As ReceiptBillDetailsDto, ByVal discount As Decimal)
            ' Val reads the leading number of the text, so "" gives 0 and "12abc" gives 12.
            Dim paid As Decimal = CDec(Val(dto.paidamt))
            Dim extra As Decimal = CDec(Val(dto.ExtraAmount))
            ' rcn_amount and rcn_extamt together equal the paid amount, which is exactly what
            ' ReceiptSql counts as settled. WriteOff is stored as rcn_disput, and the entry time
            ' comes from the server's NOW().
            Db.Execute(connection, transaction, "INSERT INTO settlement (rcc_slno, module, bmc_slno, rcn_amount, rcn_extamt, rcn_pendamt, rcn_disput, rdn_discount," &
                " rcc_claimno, rcc_remarks, rjc_code, rjc_reason, claim_status, us_code, rcd_entereddate) VALUES (@rcc, @module, @bill, @amount, @extra, @pend," &
                " @disput, @discount, @claim, @remarks, @rjc, @reason, @status, @user, NOW())",
                "@rcc", rccSlno, "@module", dto.Modules, "@bill", dto.BillSLNO, "@amount", paid - extra, "@extra", extra,
                "@pend", CDec(Val(dto.RejectedAmount)), "@disput", CDec(Val(dto.WriteOff)), "@discount", discount, "@claim", dto.ClaimNo,
                "@remarks", dto.Remarks, "@rjc", dto.rejcatCode, "@reason", dto.rejreason, "@status", dto.claimstatus, "@user", dto.UserCode)
        End Sub

        ''' <summary>
        ''' A new settlement (new-entry save) on the receipt dto.RecieptSlno. Returns the receipt's
        ''' new balance as Double, or the message when the receipt cannot take the paid amount.
        ''' </summary>
        Public Function InsertRecieptBillDetails(ByVal dto As ReceiptBillDetailsDto) As Object
            ' The Double discount is converted to Decimal before being stored as rdn_discount.
            Return AddSettlement(dto.RecieptSlno, dto, CDec(dto.Discount))
        End Function

        Private Shared Function AddSettlement(ByVal rccSlno As String, ByVal dto As ReceiptBillDetailsDto, ByVal discount As Decimal) As Object
            ' The read, insert and balance write share one transaction. Any early return disposes
            ' it uncommitted, and nothing has been written before those returns.
            Using connection As MySqlConnection = Db.Open(), transaction As MySqlTransaction = connection.BeginTransaction()
                Dim receipt As DataTable = ReceiptBalance(connection, transaction, rccSlno)
                If receipt.Rows.Count = 0 Then Return "No records found against the entered receipt #"
                If CStr(receipt.Rows(0)("rcc_finish")) = "Y" Then Return "Settlement finished receipt"
                ' The checks run in order: missing receipt, then finished receipt, then
                ' overpayment. A balance of 750 with paid "800" gives −50 and the OverPaid message
                ' with no insert; paid "750" gives 0 and finishes the receipt.
                Dim balance As Decimal = CDec(receipt.Rows(0)("balance")) - CDec(Val(dto.paidamt))
                If balance < 0 Then Return OverPaid
                InsertSettlement(connection, transaction, rccSlno, dto, discount)
                SetReceiptBalance(connection, transaction, rccSlno, balance)
                transaction.Commit()
                ' On success the result is a Double, and on failure the String message.
                Return CDbl(balance)
            End Using
        End Function

        ''' <summary>
        ''' Edit-mode saves. "A": a new settlement on the receipt dto.RecieptSlno for the bill
        ''' dto.BillSLNO. "E": settlement dto.Rcn_Sl takes the new amounts, and the receipt balance
        ''' moves by the difference from the old paid amount dto.hidPaidamt. "D": settlement
        ''' dto.Rcn_Sl is cancelled with dto.Remarks and its paid amount goes back to the receipt.
        ''' True when saved, else the message.
        ''' </summary>
        Public Function UpdateBillFinalDetails(ByVal dto As ReceiptBillDetailsDto, ByVal mode As String) As Object
            If mode = "A" Then
                ' Adds with a zero discount and turns a numeric balance into True, passing any
                ' message through.
                Dim result As Object = AddSettlement(dto.RecieptSlno, dto, 0D)
                Return If(TypeOf result Is String, result, True)
            End If
            Using connection As MySqlConnection = Db.Open(), transaction As MySqlTransaction = connection.BeginTransaction()
                ' Only a live settlement is found, so a cancelled or unknown Rcn_Sl gets the
                ' message and nothing changes.
                Dim row As DataTable = Db.Query(connection, transaction, "SELECT rcc_slno, rcn_amount + rcn_extamt AS paid FROM settlement WHERE rcn_sl = @sl AND rcn_cancel = 'N'", "@sl", dto.Rcn_Sl)
                If row.Rows.Count = 0 Then Return "No such settlement found"
                Dim rccSlno As Object = row.Rows(0)("rcc_slno")
                ' The balance is read before any change, from the settlement's own receipt rather
                ' than dto.RecieptSlno.
                Dim balance As Decimal = CDec(ReceiptBalance(connection, transaction, rccSlno).Rows(0)("balance"))
                If mode = "D" Then
                    Db.Execute(connection, transaction, "UPDATE settlement SET rcn_cancel = 'Y', rcn_cancelremarks = @remarks, rcd_editdate = NOW() WHERE rcn_sl = @sl",
                               "@remarks", dto.Remarks, "@sl", dto.Rcn_Sl)
                    ' Gives back the stored rcn_amount + rcn_extamt: a balance of 200 with a
                    ' 450+50 settlement becomes 700, and the receipt reopens.
                    balance += CDec(row.Rows(0)("paid"))
                Else
                    Dim paid As Decimal = CDec(Val(dto.paidamt))
                    Dim extra As Decimal = CDec(Val(dto.ExtraAmount))
                    ' The old paid amount comes from the page's hidPaidamt, not from the stored
                    ' row. With a balance of 200, hidPaidamt 500 and a new paid 600, the balance
                    ' becomes 100; a new paid 800 gives −100 and OverPaid with no update.
                    balance += CDec(dto.hidPaidamt) - paid
                    If balance < 0 Then Return OverPaid
                    ' An edit takes rcn_disput from Disput and leaves rdn_discount and
                    ' claim_status as they were.
                    Db.Execute(connection, transaction, "UPDATE settlement SET rcn_amount = @amount, rcn_extamt = @extra, rcn_pendamt = @pend, rcn_disput = @disput," &
                               " rcc_claimno = @claim, rcc_remarks = @remarks, rjc_code = @rjc, rjc_reason = @reason, rcd_editdate = NOW() WHERE rcn_sl = @sl",
                               "@amount", paid - extra, "@extra", extra, "@pend", CDec(Val(dto.RejectedAmount)), "@disput", CDec(Val(dto.Disput)),
                               "@claim", dto.ClaimNo, "@remarks", dto.Remarks, "@rjc", dto.rejcatCode, "@reason", dto.rejreason, "@sl", dto.Rcn_Sl)
                End If
                ' Both "D" and "E" write the new balance here, so the finish flag is recomputed
                ' before the commit.
                SetReceiptBalance(connection, transaction, rccSlno, balance)
                transaction.Commit()
                Return True
            End Using
        End Function

        ''' <summary>The receipt's live settlements, for the settlement view.</summary>
        Public Function BillSettlementData(ByVal rccSlno As String) As DataTable
            ' The inner joins drop any settlement whose bill or receipt row is missing, and Sl
            ' numbers follow rcn_sl.
            Return Db.Query("SELECT ROW_NUMBER() OVER (ORDER BY s.rcn_sl) AS Sl, s.module AS Modules, b.bm_no AS Billno, b.bmd_date AS Billdate," &
                " s.rcn_amount AS Rcn_Amount, s.rcn_pendamt AS Rcn_Pendamt, s.rcn_extamt AS Rcn_Extamt, s.rcc_claimno AS Rcc_Claimno," &
                " s.rcc_remarks AS Rcc_Remarks, r.rcd_date AS Rcd_Date, r.rcc_finyear AS Rcc_Finyear, r.rc_no AS Rc_No" &
                " FROM settlement s JOIN bill b ON b.bmc_slno = s.bmc_slno JOIN receipt r ON r.rcc_slno = s.rcc_slno" &
                " WHERE s.rcc_slno = @slno AND s.rcn_cancel = 'N' ORDER BY s.rcn_sl", "@slno", rccSlno)
        End Function
    End Class
End Namespace
