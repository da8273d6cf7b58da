Namespace Cylaza.Mediware.CAS.Core
    ''' <summary>
    ''' One settlement as the page's save paths fill it. Amounts that the page takes from text
    ''' boxes as they are are Strings; the data layer reads them with Val.
    ''' </summary>
    Public Class ReceiptBillDetailsDto
        ''' <summary>
        ''' Stored as the settlement's bill date by none of the save paths shown; the inserts and
        ''' updates read BillSLNO, Modules, the amount strings and the claim and rejection fields
        ''' instead.
        ''' </summary>
        Public Property BillDate As Date
        Public Property BillNo As String
        ''' <summary>
        ''' The bill's serial, written as bmc_slno by a new settlement, and the key that BillSql's
        ''' credit subquery and the settlement view join on.
        ''' </summary>
        Public Property BillSLNO As String
        Public Property CancelStatus As String
        Public Property ClaimNo As String
        Public Property CounterCode As String
        ''' <summary>
        ''' Only the new-entry save passes this on, as rdn_discount; edit mode "A" stores a zero
        ''' discount whatever it holds.
        ''' </summary>
        Public Property Discount As Double
        Public Property Editdate As Date
        Public Property EnterDate As Date
        ''' <summary>
        ''' Read with Val and stored as rcn_extamt, while rcn_amount gets paidamt less this, so paid
        ''' "500" with extra "50" stores 450 and 50.
        ''' </summary>
        Public Property ExtraAmount As String
        ''' <summary>
        ''' The whole amount taken from the receipt balance, extra amount included.
        ''' </summary>
        Public Property paidamt As String
        Public Property Modules As String
        Public Property MultiHospitalCode As String
        Public Property NetAmount As Double
        Public Property Order As Integer
        Public Property Oucode As String
        Public Property PatientName As String
        Public Property PatientNo As String
        ''' <summary>
        ''' Not read by the save paths shown; the receipt is picked by RecieptSlno.
        ''' </summary>
        Public Property ReciepNo As String
        Public Property RecieptDate As Date
        Public Property RecieptSlno As String
        ''' <summary>
        ''' Stored as rcn_pendamt on insert and on edit.
        ''' </summary>
        Public Property RejectedAmount As String
        Public Property Remarks As String
        ''' <summary>
        ''' Stored as rcn_disput by a new settlement; an edit takes rcn_disput from Disput instead.
        ''' </summary>
        Public Property WriteOff As String
        Public Property Disput As String
        Public Property UserCode As String
        Public Property TDSAmount As Double
        Public Property IPNo As String
        Public Property claimstatus As String
        Public Property rejreason As String
        Public Property rejcatCode As String
        Public Property modeFrom As String
        Public Property strmarking As String
        Public Property invBalanamt As String
        ''' <summary>
        ''' Settlement key for edit modes "E" and "D".
        ''' </summary>
        Public Property Rcn_Sl As String
        Public Property hidDiscount As Double
        ''' <summary>
        ''' The settlement's paid amount before the edit; mode "E" adds it back to the receipt
        ''' balance before taking off the new paid amount.
        ''' </summary>
        Public Property hidPaidamt As Double
        Public Property hidWriteOff As Double
        Public Property hidExtraAmt As Double
        Public Property hidRejAmt As Double
        Public Property hidRcnAmt As Double
        Public Property hidModSlNo As String
    End Class
End Namespace
