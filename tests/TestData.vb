' Rows that the tests put in the database that run.sh loads.
Module TestData
    Function Scalar(sql As String, ParamArray values() As Object) As Object
        Using con As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("CAS").ConnectionString)
            con.Open()
            Dim cmd As New NpgsqlCommand(sql, con)
            For i = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("p" & i, values(i))
            Next
            Return cmd.ExecuteScalar()
        End Using
    End Function

    Function NewCode() As String
        Return Guid.NewGuid().ToString("N").Substring(0, 12)
    End Function

    ' A new patient with an admission (advance 1000, settled 300, refund 200) and a pending booking; returns its db_slno.
    Function Book(Outlet As String, Day As Date, Optional Stopped As String = "N") As Integer
        Dim ip = NewCode()
        Scalar("INSERT INTO patient (pt_no, ptc_ptname) VALUES (@p0, 'Patient ' || @p0);" &
               " INSERT INTO admission VALUES (@p0, @p0, 'B1', @p1, 1000, 300, 200)", ip, Outlet)
        Return Scalar("INSERT INTO dietbooking (ip_no, dbd_date, outlet_code, dbc_stop) VALUES (@p0, @p1, @p2, @p3) RETURNING db_slno",
                      ip, Day, Outlet, Stopped)
    End Function

    ' Two item rows for the booking: one of diet group G1 (an extra item, stopped), one without a group.
    Sub AddItems(Dbsno As Integer)
        Scalar("INSERT INTO dietgroup VALUES ('G1', 'Diabetic') ON CONFLICT DO NOTHING;" &
               " INSERT INTO supplytime VALUES ('S1', 'Breakfast') ON CONFLICT DO NOTHING;" &
               " INSERT INTO diettype VALUES ('T1', 'Soft') ON CONFLICT DO NOTHING;" &
               " INSERT INTO fooditem VALUES ('F1', 'Idli & Sambar') ON CONFLICT DO NOTHING;" &
               " INSERT INTO dietbookingdetail (db_slno, dg_code, cs_code, dt_code, fi_code, extra_item, dbc_stop, dcn_qty)" &
               " VALUES (@p0, 'G1', 'S1', 'T1', 'F1', 'Y', 'Y', 2), (@p0, NULL, 'S1', 'T1', 'F1', 'N', 'N', 1)", Dbsno)
    End Sub

    Function Flags(Dbsno As Integer) As String
        Return Scalar("SELECT dbc_approved || dbc_cancel || dbc_autorepeat FROM dietbooking WHERE db_slno = @p0", Dbsno)
    End Function
End Module
