Imports Cylaza.Mediware.CAS.Core

Namespace Cylaza.Mediware.CAS.Domain
    ''' <summary>
    ''' Each call queries the table again; nothing is cached between calls.
    ''' </summary>
    Public Class HospitalBLL
        ''' <summary>
        ''' The hospital settings rows.
        ''' </summary>
        Public Function Retrieve(ByVal objCriteria As Criteria) As List(Of HospitalDto)
            Dim result As New List(Of HospitalDto)
            ' Ordering by hs_id makes First() in FormatDecimal pick the row with the lowest id.
            For Each row As DataRow In Db.Query("SELECT hs_decimal FROM hospital_setting ORDER BY hs_id").Rows
                result.Add(New HospitalDto With {.HospitalDecimal = CInt(row("hs_decimal"))})
            Next
            Return result
        End Function
    End Class
End Namespace
