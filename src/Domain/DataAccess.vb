Namespace Cylaza.Mediware.CAS.Domain
    ' Opens a connection to the database that web.config's "CAS" connection string names.
    Friend Class DataAccess
        Friend Shared Function OpenConnection() As NpgsqlConnection
            Dim con As New NpgsqlConnection(Configuration.ConfigurationManager.ConnectionStrings("CAS").ConnectionString)
            con.Open()
            Return con
        End Function
    End Class
End Namespace
