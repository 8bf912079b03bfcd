Namespace Cylaza.Mediware.CAS.Domain
    Public Class HospitalBLL
        ' The hospital rows in code order; an empty criteria gives all of them.
        Public Function Retrieve(criteria As Criteria) As List(Of HospitalDto)
            Dim hospitals As New List(Of HospitalDto)
            ' The connection, the command and the reader are disposed in reverse order when the
            ' block ends, so the reader closes before the connection.
            Using con As NpgsqlConnection = DataAccess.OpenConnection(), cmd As New NpgsqlCommand("Select Mh_Decimal From Hospital Order By Mh_Code", con), reader As NpgsqlDataReader = cmd.ExecuteReader()
                While reader.Read()
                    ' Rows stay in Mh_Code order, so a caller that takes the first element gets
                    ' the hospital with the lowest code.
                    hospitals.Add(New HospitalDto With {.HospitalDecimal = reader.GetInt32(0)})
                End While
            End Using
            Return hospitals
        End Function
    End Class
End Namespace
