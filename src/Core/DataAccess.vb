Imports Npgsql

Namespace Cylaza.Mediware.CAS.Core
    'Runs the BLL classes' SQL on the PostgreSQL database named by the connection string "PackageSelection".
    Friend Module DataAccess
        ''' <summary>
        ''' Each call opens a new connection from the "PackageSelection" connection string. The
        ''' caller owns it and must dispose it, as GetTable and SavePatientPackageDetails do with
        ''' Using.
        ''' </summary>
        Friend Function OpenConnection() As NpgsqlConnection
            Dim con As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("PackageSelection").ConnectionString)
            con.Open()
            Return con
        End Function

        ''' <summary>
        ''' The reader is drained into the DataTable before Using disposes the command and
        ''' connection, so the returned table stays usable after the connection closes.
        ''' </summary>
        Friend Function GetTable(ByVal sql As String, ByVal ParamArray values() As Object) As DataTable
            Dim dt As New DataTable
            Using con = OpenConnection(), cmd = NewCommand(con, sql, values)
                dt.Load(cmd.ExecuteReader())
            End Using
            Return dt
        End Function

        Friend Function NewCommand(ByVal con As NpgsqlConnection, ByVal sql As String, ByVal ParamArray values() As Object) As NpgsqlCommand
            Dim cmd As New NpgsqlCommand(sql, con)
            For i As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("p" & i, values(i))
            Next
            Return cmd
        End Function
    End Module
End Namespace
