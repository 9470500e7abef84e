Imports System.Configuration
Imports Npgsql

Namespace Cylaza.Mediware.CAS.Domain
    ''' <summary>
    ''' Opens the store's PostgreSQL database named by the connection string "PharmacyStore" in web.config.
    ''' </summary>
    Friend Module Database
        ''' <summary>
        ''' Each call builds a new connection from the "PharmacyStore" connection string, so no
        ''' connection is shared between calls, and each is disposed when its Using block ends.
        ''' </summary>
        Private Function NewConnection() As NpgsqlConnection
            Return New NpgsqlConnection(ConfigurationManager.ConnectionStrings("PharmacyStore").ConnectionString)
        End Function

        ''' <summary>
        ''' The data adapter opens and closes the connection itself, which is why it is not opened
        ''' here. Parameters bind by name to the @ markers in sql. A query that matches nothing
        ''' gives a table with its columns but no rows.
        ''' </summary>
        Friend Function Fill(ByVal sql As String, ByVal ParamArray parameters As NpgsqlParameter()) As DataTable
            Dim table As New DataTable
            Using connection As NpgsqlConnection = NewConnection()
                Using command As New NpgsqlCommand(sql, connection)
                    command.Parameters.AddRange(parameters)
                    Using adapter As New NpgsqlDataAdapter(command)
                        adapter.Fill(table)
                    End Using
                End Using
            End Using
            Return table
        End Function

        ''' <summary>
        ''' Returns the number of rows the statement changed. For example, an UPDATE whose WHERE
        ''' matches nothing returns 0.
        ''' </summary>
        Friend Function Execute(ByVal sql As String, ByVal ParamArray parameters As NpgsqlParameter()) As Integer
            Using connection As NpgsqlConnection = NewConnection()
                connection.Open()
                Using command As New NpgsqlCommand(sql, connection)
                    command.Parameters.AddRange(parameters)
                    Return command.ExecuteNonQuery()
                End Using
            End Using
        End Function
    End Module
End Namespace
