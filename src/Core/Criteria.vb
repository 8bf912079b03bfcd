Namespace Cylaza.Mediware.CAS.Core
    ' What a Retrieve takes; an empty criteria means all rows.
    Public Class Criteria
    End Class
End Namespace
