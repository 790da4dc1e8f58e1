Namespace Cylaza.Mediware.CAS.Core

    ' The pharmacy-store database, named by the connection string "PharmacyStore".
    Friend Module DataAccess

        ''' <summary>
        ''' Returns an opened connection that the caller owns and must dispose.
        ''' </summary>
        Friend Function OpenConnection() As NpgsqlConnection
            Dim connection As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("PharmacyStore").ConnectionString)
            connection.Open()
            Return connection
        End Function

        ''' <summary>
        ''' The connection closes when the Using ends, but the filled table lives in memory and
        ''' stays usable afterwards. Called with no parameters, the array is empty.
        ''' </summary>
        Friend Function GetDataTable(ByVal sql As String, ByVal ParamArray parameters() As NpgsqlParameter) As DataTable
            Using connection As NpgsqlConnection = OpenConnection(), adapter As New NpgsqlDataAdapter(sql, connection)
                adapter.SelectCommand.Parameters.AddRange(parameters)
                Dim table As New DataTable
                adapter.Fill(table)
                Return table
            End Using
        End Function

        ' Date.MinValue stands for no date.
        Friend Function DateOrNull(ByVal value As Date) As Object
            ' A real date is boxed, so either branch gives an Object that a command parameter
            ' accepts.
            Return If(value = Date.MinValue, DBNull.Value, CObj(value))
        End Function

    End Module

End Namespace
