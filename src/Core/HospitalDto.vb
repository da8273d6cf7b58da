Namespace Cylaza.Mediware.CAS.Core
    Public Class HospitalDto
        ''' <summary>Number of decimals shown for amounts.</summary>
        Public Property HospitalDecimal As Integer
    End Class
End Namespace
