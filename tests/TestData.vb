' Rows that each test puts in the throw-away database that "bash site.sh test" starts. Each test
' works in a hospital of its own; hospital "A0" sorts first, so its decimals are the page's.
Friend Module TestData
    Public Const Connection As String = "Host=127.0.0.1;Port=55432;Database=cas;Username=postgres"
    Public ReadOnly LogFile As String = IO.Path.GetFullPath(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../run/error.log"))
    Private _next As Integer

    Public Function Today(Optional days As Integer = 0) As String
        Return Date.Today.AddDays(days).ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture)
    End Function

    Public Function NewHospital() As String
        _next += 1
        Dim code As String = "T" & _next.ToString("000")
        Execute("Insert Into Hospital (Mh_Code) Values (@p0)", code)
        Return code
    End Function

    ' The decimals of the first hospital, which the page shows amounts with.
    Public Sub SetDecimals(decimals As Integer)
        Execute("Insert Into Hospital (Mh_Code, Mh_Decimal) Values ('A0', @p0) On Conflict (Mh_Code) Do Update Set Mh_Decimal = @p0", decimals)
    End Sub

    ' A discharge bill of the hospital, dated today plus the given days; its Dmc_Slno.
    Public Function AddBill(hospital As String, billNo As String, Optional days As Integer = 0, Optional name As String = "Test Patient",
                            Optional patientNo As String = Nothing, Optional credit As Decimal = 0, Optional patientPay As Decimal = 100,
                            Optional cashReceived As Decimal = 0, Optional creditReceived As Decimal = 0, Optional passIssue As String = "N") As Integer
        _next += 1
        patientNo = If(patientNo, "P" & _next.ToString("000000000"))
        Execute("Insert Into Patient (Pt_No, Ptc_Ptname) Values (@p0, @p1)", patientNo, name)
        Return Scalar("Insert Into Disbillmast (Mh_Code, Dm_No, Dmd_Date, Ip_No, Pt_No, Dmc_Cacr, Dmn_Finalcredit, Dmn_Finalptpayable, Chrecvd, Crrecvd, Pass_Issue) " &
                      "Values (@p0, @p1, @p2, @p3, @p4, 'CA', @p5, @p6, @p7, @p8, @p9) Returning Dmc_Slno",
                      hospital, billNo, Date.Today.AddDays(days), "IP" & billNo, patientNo, credit, patientPay, cashReceived, creditReceived, passIssue)
    End Function

    Public Sub Execute(sql As String, ParamArray values As Object())
        Scalar(sql, values)
    End Sub

    Public Function Scalar(sql As String, ParamArray values As Object()) As Object
        Using con As New NpgsqlConnection(Connection)
            con.Open()
            Using cmd As New NpgsqlCommand(sql, con)
                For i As Integer = 0 To values.Length - 1
                    cmd.Parameters.AddWithValue("p" & i, values(i))
                Next
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    ' The log's length in characters, where the entries of a test start.
    Public Function LogLength() As Integer
        Return If(IO.File.Exists(LogFile), IO.File.ReadAllText(LogFile).Length, 0)
    End Function
End Module
