Namespace Cylaza.Sysatro.CAS.Domain
    ''' <summary>
    ''' Connections to the EMR database named "EMR" in Web.config, and commands whose values go in as
    ''' parameters @p0, @p1, ... in the order given.
    ''' </summary>
    Friend Module Database
        Friend Function OpenConnection() As Npgsql.NpgsqlConnection
            Dim connection As New Npgsql.NpgsqlConnection(Configuration.ConfigurationManager.ConnectionStrings("EMR").ConnectionString)
            connection.Open()
            Return connection
        End Function

        Friend Function NewCommand(ByVal sql As String, ByVal connection As Npgsql.NpgsqlConnection, ByVal ParamArray values() As Object) As Npgsql.NpgsqlCommand
            Dim command As New Npgsql.NpgsqlCommand(sql, connection)
            For i As Integer = 0 To values.Length - 1
                command.Parameters.AddWithValue("p" & i, If(values(i), DBNull.Value))
            Next
            Return command
        End Function

        ''' <summary>An unset date (Nothing) is stored as NULL.</summary>
        Friend Function DateOrNull(ByVal value As Date) As Object
            Return If(value = Nothing, DBNull.Value, CObj(value))
        End Function
    End Module
End Namespace
