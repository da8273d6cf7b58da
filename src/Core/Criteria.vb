Namespace Cylaza.Mediware.CAS.Core
    ''' <summary>
    ''' Selection for a Retrieve call; the page sets nothing on it, so it selects every row.
    ''' </summary>
    Public Class Criteria
    End Class
End Namespace
