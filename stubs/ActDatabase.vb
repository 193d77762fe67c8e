' Stand-in for ActDatabase, the maker's data library, which cannot be had. It runs the program's
' SQL for real: RemoteDatabase on MariaDB through MySql.Data, LocalDatabase on the SQLite settings
' file through Mono.Data.Sqlite.
Imports System.Data.Common

Namespace ActDatabase

    Public MustInherit Class Database
        ''' <summary>Where the data lives: a connection string or a file path.</summary>
        Public Property Location As String = ""

        Protected MustOverride Function CreateConnection() As DbConnection

        ''' <summary>
        ''' Runs sql. A read fills table with exactly its result; hasil becomes "SUKSES" or the
        ''' error's message, and nothing is thrown.
        ''' </summary>
        Public Sub GetExecute(ByVal sql As String, ByRef hasil As String, Optional ByRef table As DataTable = Nothing)
            GetExecute(sql, Nothing, hasil, table)
        End Sub

        ''' <summary>The same, with the values that sql names as @name parameters.</summary>
        Public Sub GetExecute(ByVal sql As String, ByVal parameters As Dictionary(Of String, Object), _
                              ByRef hasil As String, Optional ByRef table As DataTable = Nothing)
            If table IsNot Nothing Then table.Reset()
            Try
                Using conn As DbConnection = CreateConnection()
                    conn.Open()
                    Using cmd As DbCommand = conn.CreateCommand()
                        cmd.CommandText = sql
                        If parameters IsNot Nothing Then
                            For Each pair In parameters
                                Dim param As DbParameter = cmd.CreateParameter()
                                param.ParameterName = pair.Key
                                param.Value = If(pair.Value, DBNull.Value)
                                cmd.Parameters.Add(param)
                            Next
                        End If
                        If table Is Nothing Then
                            cmd.ExecuteNonQuery()
                        Else
                            Using reader As DbDataReader = cmd.ExecuteReader()
                                table.Load(reader)
                            End Using
                        End If
                    End Using
                End Using
                hasil = "SUKSES"
            Catch ex As Exception
                hasil = ex.Message
            End Try
        End Sub
    End Class

    Public Class RemoteDatabase
        Inherits Database

        Protected Overrides Function CreateConnection() As DbConnection
            Return New MySql.Data.MySqlClient.MySqlConnection(Location)
        End Function
    End Class

    Public Class LocalDatabase
        Inherits Database

        Protected Overrides Function CreateConnection() As DbConnection
            Return New Mono.Data.Sqlite.SqliteConnection("Data Source=" & Location)
        End Function
    End Class

End Namespace
