Namespace Cylaza.Mediware.CAS.Domain
    Public Class PatientBLL
        ' The patient number in its stored form: trimmed, upper-cased, and an all-digit number
        ' padded with zeros to ten characters, so "123" is stored as "0000000123".
        Public Function PatientNumberConvert(patientNo As String) As String
            Dim converted As String = patientNo.Trim().ToUpper()
            If converted.All(AddressOf Char.IsDigit) Then converted = converted.PadLeft(10, "0"c)
            Return converted
        End Function
    End Class
End Namespace
