''' <summary>
''' Starts the site with the README's start script on a free port, and writes the rows that the
''' tests use into its database; stops the site and removes those rows at the end.
''' </summary>
Public Class Site
    Implements IDisposable

    Public ReadOnly Root As String
    Public ReadOnly Address As String
    Private ReadOnly Server As Process
    ''' <summary>
    ''' These are the IDs from AddRow, which Dispose deletes.
    ''' </summary>
    Private ReadOnly RowIDs As New List(Of Long)

    Public Sub New()
        Me.New(FindRoot())
    End Sub

    Protected Sub New(ByVal Root As String)
        Me.Root = Root
        ' Binding port 0 lets the OS pick an unused port, which is then released for the server to
        ' take.
        Dim listener As New Sockets.TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        Dim port As Integer = CType(listener.LocalEndpoint, IPEndPoint).Port
        listener.Stop()
        Address = "http://127.0.0.1:" & port
        Dim start As New ProcessStartInfo("bash", IO.Path.Combine(Root, "start.sh"))
        start.Environment("PORT") = port.ToString()
        start.RedirectStandardOutput = True
        Server = Process.Start(start)
        Using client As New HttpClient()
            ' Polls a static image up to 120 times, one second apart, and stops early if the
            ' server process has exited; any exception, including a non-success status, counts as
            ' not ready.
            For attempt As Integer = 1 To 120
                If Server.HasExited Then Exit For
                Try
                    client.GetAsync(Address & "/images/black-powershell-16.png").Result.EnsureSuccessStatusCode()
                    Return
                Catch ex As Exception
                    Threading.Thread.Sleep(1000)
                End Try
            Next
        End Using
        ' This is reached after every attempt has failed or the process has exited.
        Throw New TimeoutException("The site did not start at " & Address)
    End Sub

    Protected Shared Function FindRoot() As String
        Dim dir As String = AppContext.BaseDirectory
        ' Walks up from the test binaries until a folder holds start.sh; trimming the trailing
        ' slash makes GetDirectoryName return the parent rather than the same folder.
        Do Until IO.File.Exists(IO.Path.Combine(dir, "start.sh"))
            dir = IO.Path.GetDirectoryName(dir.TrimEnd("/"c))
        Loop
        Return dir
    End Function

    ''' <summary>
    ''' Opens src/App_Data/App.db under Root directly, binding the values by position as $0, $1 and
    ''' so on.
    ''' </summary>
    Private Function Execute(ByVal Sql As String, ByVal ParamArray Values() As Object) As DataTable
        Using conn As New SqliteConnection("Data Source=" & IO.Path.Combine(Root, "src", "App_Data", "App.db")), cmd As New SqliteCommand(Sql, conn)
            For i As Integer = 0 To Values.Length - 1
                cmd.Parameters.AddWithValue("$" & i, Values(i))
            Next
            conn.Open()
            Dim dt As New DataTable
            ' Load drains the reader: an INSERT with RETURNING yields the new ID, and a DELETE
            ' yields an empty table.
            dt.Load(cmd.ExecuteReader())
            Return dt
        End Using
    End Function

    Public Function AddRow(ByVal Command As String, ByVal WaitForOutput As String, ByVal Comment As String) As Long
        ' RETURNING hands back the generated ID in the same statement, and recording it lets
        ' Dispose remove the row.
        Dim id As Long = CLng(Execute("INSERT INTO ScriptCommands (Command, WaitForOutput, Comment) VALUES ($0, $1, $2) RETURNING ScriptCommandID", Command, WaitForOutput, Comment).Rows(0)(0))
        RowIDs.Add(id)
        Return id
    End Function

    Public Function ReadRow(ByVal ScriptCommandID As Long) As DataRow
        ' Rows(0) throws if no row has this ID.
        Return Execute("SELECT Command, WaitForOutput, Comment FROM ScriptCommands WHERE ScriptCommandID = $0", ScriptCommandID).Rows(0)
    End Function

    ''' <summary>
    ''' Overridable so that PassiveSite can delete its copy afterwards. The rows are deleted first,
    ''' then the whole process tree that start.sh began is killed.
    ''' </summary>
    Public Overridable Sub Dispose() Implements IDisposable.Dispose
        For Each id As Long In RowIDs
            Execute("DELETE FROM ScriptCommands WHERE ScriptCommandID = $0", id)
        Next
        Server.Kill(True)
        Server.WaitForExit()
    End Sub

End Class

''' <summary>
''' The site started from a copy of the project whose web.config says that the node is passive.
''' </summary>
Public Class PassiveSite
    Inherits Site

    Public Sub New()
        ' Root becomes the copy, so AddRow and ReadRow work on the copy's own database.
        MyBase.New(CopyWithPassiveNode())
    End Sub

    Private Shared Function CopyWithPassiveNode() As String
        Dim copy As String = IO.Directory.CreateTempSubdirectory().FullName
        ' The script's $0 is the copy's path. Removing App.db and the build folders makes the copy
        ' start fresh, and sed flips only the exact text "PassiveNode" value="False".
        Process.Start(New ProcessStartInfo("bash", {"-c", "cp -r start.sh nginx.conf src stubs ""$0"" && cd ""$0"" && rm -rf src/App_Data/App.db src/bin src/obj stubs/*/bin stubs/*/obj && " &
            "sed -i 's/""PassiveNode"" value=""False""/""PassiveNode"" value=""True""/' src/web.config", copy}) With {.WorkingDirectory = FindRoot()}).WaitForExit()
        Return copy
    End Function

    Public Overrides Sub Dispose()
        MyBase.Dispose()
        ' The copy is removed only after the base Dispose has stopped its server.
        IO.Directory.Delete(Root, True)
    End Sub

End Class
