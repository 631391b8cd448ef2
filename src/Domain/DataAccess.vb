Namespace Cylaza.Sysatro.CAS.Domain
    ' Runs parameterised statements against the database named by the "PortalDb" connection string.
    Friend Module DataAccess
        Private Function Command(ByVal connection As MySqlConnection, ByVal sql As String, ByVal parameters As Object()) As MySqlCommand
            Dim cmd As New MySqlCommand(sql, connection)
            For i As Integer = 0 To parameters.Length - 1 Step 2
                cmd.Parameters.AddWithValue(CStr(parameters(i)), parameters(i + 1))
            Next
            Return cmd
        End Function

        ''' <summary>
        ''' Every query opens its own connection from the PortalDb connection string. The caller
        ''' owns that connection and closes it through Using.
        ''' </summary>
        Private Function Open() As MySqlConnection
            Dim connection As New MySqlConnection(ConfigurationManager.ConnectionStrings("PortalDb").ConnectionString)
            connection.Open()
            Return connection
        End Function

        ' parameters: name, value, name, value, ...
        Public Function GetTable(ByVal sql As String, ByVal ParamArray parameters As Object()) As DataTable
            ' The table is filled through table.Load before the reader and then the connection are
            ' disposed. That way the DataTable returned still holds every row after the connection
            ' has closed.
            Using connection As MySqlConnection = Open()
                Dim table As New DataTable()
                Using reader As MySqlDataReader = Command(connection, sql, parameters).ExecuteReader()
                    table.Load(reader)
                End Using
                Return table
            End Using
        End Function

        ' Returns the number of rows the statement matched.
        Public Function Execute(ByVal sql As String, ByVal ParamArray parameters As Object()) As Integer
            ' The connection closes as soon as the count is returned. UpdatePortalInsurance relies
            ' on a count of 0 to mean that no row matched.
            Using connection As MySqlConnection = Open()
                Return Command(connection, sql, parameters).ExecuteNonQuery()
            End Using
        End Function
    End Module
End Namespace
