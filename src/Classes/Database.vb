Namespace Passwordstate

    ''' <summary>
    ''' Reaches this application's PostgreSQL database through the Database connection string
    ''' in web.config.
    ''' </summary>
    Friend Module Database

        ''' <summary>The signed-in user.</summary>
        Function UserID() As String
            Return HttpContext.Current.Session("UserID")
        End Function

        ''' <summary>Runs sql with values bound in order to @p0, @p1 and so on, and returns its rows.</summary>
        Function Query(sql As String, ParamArray values As Object()) As DataTable
            Dim table As New DataTable
            Using connection As New Npgsql.NpgsqlConnection(Configuration.ConfigurationManager.ConnectionStrings("Database").ConnectionString)
                Using adapter As New Npgsql.NpgsqlDataAdapter(sql, connection)
                    For i As Integer = 0 To values.Length - 1
                        adapter.SelectCommand.Parameters.AddWithValue("p" & i, values(i))
                    Next
                    adapter.Fill(table)
                End Using
            End Using
            Return table
        End Function

    End Module

End Namespace
