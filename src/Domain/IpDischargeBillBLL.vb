Namespace Cylaza.Mediware.CAS.Domain
    Public Class IpDischargeBillBLL
        ''' <summary>
        ''' _genFun writes the exceptions that SendRelieveRequest catches to the log file.
        ''' </summary>
        Dim _genFun As New GenFunction

        ' The discharge bills with their patient. The condition is appended as it is, so each of
        ' its fragments starts with "And".
        Public Function RelieveRequestList(whereCondition As String) As DataTable
            Dim dt As New DataTable
            ' Each column has a quoted alias so that the DataTable's column names keep this mixed
            ' case. PostgreSQL folds unquoted aliases to lower case. Where 1 = 1 lets the appended
            ' condition begin with "And", and an empty condition returns all bills. Discharge_Date
            ' comes back as dd/MM/yyyy text, so the rows are sorted on the stored date column
            ' instead.
            Dim sql As String = "Select Disbillmast.Dmc_Slno As ""Dmc_Slno"", Disbillmast.Ip_No As ""Ip_No"", Disbillmast.Pt_No As ""Pt_No"", " &
                "To_Char(Disbillmast.Dmd_Date, 'dd/MM/yyyy') As ""Discharge_Date"", Disbillmast.Dm_No As ""Dm_No"", Disbillmast.Dmc_Cacr As ""Dmc_Cacr"", " &
                "Patient.Ptc_Ptname As ""Ptc_Ptname"", Disbillmast.Dmn_Finalcredit As ""Dmn_Finalcredit"", Disbillmast.Dmn_Finalptpayable As ""Dmn_Finalptpayable"", " &
                "Disbillmast.Chrecvd As ""Chrecvd"", Disbillmast.Crrecvd As ""Crrecvd"", Disbillmast.Pass_Issue As ""Pass_Issue"" " &
                "From Disbillmast Join Patient On Patient.Pt_No = Disbillmast.Pt_No Where 1 = 1 " & whereCondition &
                " Order By Disbillmast.Dmd_Date, Disbillmast.Dm_No"
            Using con As NpgsqlConnection = DataAccess.OpenConnection(), adapter As New NpgsqlDataAdapter(sql, con)
                ' The DataTable gets one row per bill joined to its patient, ordered by discharge
                ' date and then by bill number.
                adapter.Fill(dt)
            End Using
            Return dt
        End Function

        ' Saves one relieve request per item in one transaction; False, with nothing kept, when the
        ' database refuses.
        Public Function SendRelieveRequest(requests As List(Of RelieveRequestDto)) As Boolean
            Try
                ' All inserts run in one transaction. If any ExecuteNonQuery throws, Commit is
                ' never reached, and disposing the transaction rolls back the inserts that ran
                ' before it.
                Using con As NpgsqlConnection = DataAccess.OpenConnection(), tran As NpgsqlTransaction = con.BeginTransaction()
                    For Each request As RelieveRequestDto In requests
                        Using cmd As New NpgsqlCommand("Insert Into Relieve_Request (Dmc_Slno, Pt_No, Ip_No, Remarks, User_Code, Mh_Code, Request_Time) " &
                                                       "Values (@Dmc_Slno, @Pt_No, @Ip_No, @Remarks, @User_Code, @Mh_Code, @Request_Time)", con, tran)
                            cmd.Parameters.AddWithValue("Dmc_Slno", request.Dmc_Slno)
                            cmd.Parameters.AddWithValue("Pt_No", request.Pt_No)
                            cmd.Parameters.AddWithValue("Ip_No", request.Ip_No)
                            cmd.Parameters.AddWithValue("Remarks", request.Remarks)
                            cmd.Parameters.AddWithValue("User_Code", request.UserCode)
                            cmd.Parameters.AddWithValue("Mh_Code", request.MultiHospitalCode)
                            ' Each row reads Date.Now separately, so the requests of one call can
                            ' carry slightly different times.
                            cmd.Parameters.AddWithValue("Request_Time", Date.Now)
                            cmd.ExecuteNonQuery()
                        End Using
                    Next
                    ' An empty list commits without inserting anything and returns True.
                    tran.Commit()
                End Using
                Return True
            Catch ex As Exception
                ' The method name makes the entry begin "SendRelieveRequest , Exception: ", which
                ' is the text RuleTests searches the log for. The full exception is appended to
                ' the entry.
                _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message, ex, "", "")
                Return False
            End Try
        End Function
    End Class
End Namespace
