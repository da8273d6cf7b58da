Namespace Cylaza.Mediware.CAS.Domain
    Public Class PatientBLL
        ''' <summary>
        ''' The typed patient number in its stored form: trimmed and upper case, and a number of
        ''' digits only padded to six like bill and receipt numbers, e.g. "42" becomes "000042".
        ''' </summary>
        Public Function PatientNumberConvert(ByVal typed As String) As String
            Dim number As String = typed.Trim().ToUpperInvariant()
            If number <> "" AndAlso number.All(AddressOf Char.IsDigit) Then
                number = number.PadLeft(6, "0"c)
            End If
            Return number
        End Function
    End Class
End Namespace
