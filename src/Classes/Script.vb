Namespace Passwordstate

    ''' <summary>
    ''' Reads and rewrites rows of the ScriptCommands table in the SQLite database named by the
    ''' "Database" connection string.
    ''' </summary>
    Public Class Script

        ''' <summary>
        ''' This is read once, when the class is first used; if there is no "Database" entry,
        ''' reading ConnectionString on Nothing fails the type initializer, and every call on the
        ''' class then throws.
        ''' </summary>
        Private Shared ReadOnly ConnectionString As String = ConfigurationManager.ConnectionStrings("Database").ConnectionString

        ''' <summary>
        ''' Returns the ScriptCommands rows with this ScriptCommandID: Command, WaitForOutput and Comment.
        ''' </summary>
        Public Shared Function QueryCommands(ByVal ScriptCommandID As String) As DataTable
            ' An ID that matches no row leaves this table empty, and the empty table is returned
            ' rather than Nothing.
            Dim dt As New DataTable
            Using conn As New SqliteConnection(ConnectionString), cmd As New SqliteCommand("SELECT Command, WaitForOutput, Comment FROM ScriptCommands WHERE ScriptCommandID = @ScriptCommandID", conn)
                cmd.Parameters.AddWithValue("@ScriptCommandID", ScriptCommandID)
                ' The connection was never opened here, and Fill opens and closes it itself.
                Using da As New SqliteDataAdapter(cmd)
                    da.Fill(dt)
                End Using
            End Using
            Return dt
        End Function

        ''' <summary>
        ''' Overwrites all three columns at once. An ID with no row updates nothing and raises no
        ''' error, because the affected-row count is discarded.
        ''' </summary>
        Public Shared Sub UpdateScriptCommand(ByVal ScriptCommandID As String, ByVal Command As String, ByVal WaitForOutput As String, ByVal Comment As String)
            Using conn As New SqliteConnection(ConnectionString), cmd As New SqliteCommand("UPDATE ScriptCommands SET Command = @Command, WaitForOutput = @WaitForOutput, Comment = @Comment WHERE ScriptCommandID = @ScriptCommandID", conn)
                cmd.Parameters.AddWithValue("@Command", Command)
                cmd.Parameters.AddWithValue("@WaitForOutput", WaitForOutput)
                cmd.Parameters.AddWithValue("@Comment", Comment)
                cmd.Parameters.AddWithValue("@ScriptCommandID", ScriptCommandID)
                ' Unlike Fill, ExecuteNonQuery needs an open connection.
                conn.Open()
                cmd.ExecuteNonQuery()
            End Using
        End Sub

    End Class

End Namespace
