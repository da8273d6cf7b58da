Imports Cylaza.Mediware.CAS.Domain

''' <summary>
''' Formats that depend on the hospital settings.
''' </summary>
Public Class ClassDbFunctions

    ''' <summary>
    ''' The grouped amount format for the hospital's decimals, e.g. "#,##0.00". When the settings
    ''' cannot be read, erstring gets the message and the result is empty.
    ''' </summary>
    Public Function FormatDecimal(ByRef erstring As String) As String
        Try
            Return "#,##" & New InsuranceBLL().FormatDecimal()
        Catch ex As Exception
            erstring = ex.Message
            Return ""
        End Try
    End Function
End Class
