Namespace Cylaza.Mediware.CAS.Domain
    ' Runs the data layer's SQL on PostgreSQL through the connection string "CAS" of the config; values go in as @p0, @p1, ...
    Friend Module Db
        Function Connect() As NpgsqlConnection
            Dim con As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("CAS").ConnectionString)
            con.Open()
            Return con
        End Function

        Function Command(con As NpgsqlConnection, sql As String, ParamArray values() As Object) As NpgsqlCommand
            Dim cmd As New NpgsqlCommand(sql, con)
            For i = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("p" & i, values(i))
            Next
            Return cmd
        End Function

        Function Query(sql As String, ParamArray values() As Object) As DataTable
            Dim dt As New DataTable
            Using con = Connect(), adapter As New NpgsqlDataAdapter(Command(con, sql, values))
                adapter.Fill(dt)
            End Using
            Return dt
        End Function
    End Module
End Namespace
