Namespace Cylaza.Mediware.CAS.Core
    Public Class HospitalDto
        ' How many decimals the hospital shows amounts with.
        Public Property HospitalDecimal As Integer
    End Class
End Namespace
