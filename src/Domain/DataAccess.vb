Imports System.Configuration
Imports Npgsql

Namespace Cylaza.Sysatro.CAS.Domain

    ''' <summary>
    ''' Runs parameterised SQL against the store named by the "CAS" connection string.
    ''' Parameters are given in order as @p0, @p1, ...
    ''' </summary>
    Friend NotInheritable Class DataAccess

        ''' <summary>
        ''' Private, so no instance can be made; only the shared members are used.
        ''' </summary>
        Private Sub New()
        End Sub

        ''' <summary>
        ''' Each call opens a new connection that the caller owns and must dispose, as Query, Scalar
        ''' and the BLL transactions do with Using.
        ''' </summary>
        Friend Shared Function Open() As NpgsqlConnection
            Dim connection As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("CAS").ConnectionString)
            connection.Open()
            Return connection
        End Function

        Friend Shared Function Command(ByVal connection As NpgsqlConnection, ByVal sql As String, ByVal values() As Object) As NpgsqlCommand
            Dim cmd As New NpgsqlCommand(sql, connection)
            For i As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("p" & i, If(values(i), DBNull.Value))
            Next
            Return cmd
        End Function

        Friend Shared Function Query(ByVal sql As String, ByVal ParamArray values() As Object) As DataTable
            Dim table As New DataTable
            ' Load reads every row before End Using disposes the reader and the connection.
            Using connection As NpgsqlConnection = Open(), reader As NpgsqlDataReader = Command(connection, sql, values).ExecuteReader()
                table.Load(reader)
            End Using
            Return table
        End Function

        ''' <summary>
        ''' Gives Nothing when the query returns no row, which NurseStationBLL and RefuseSecondChart
        ''' test for.
        ''' </summary>
        Friend Shared Function Scalar(ByVal sql As String, ByVal ParamArray values() As Object) As Object
            Using connection As NpgsqlConnection = Open()
                Return Command(connection, sql, values).ExecuteScalar()
            End Using
        End Function

    End Class

End Namespace
