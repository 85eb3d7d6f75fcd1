''' <summary>
''' Starts the SQL Server stand-in from stubs/ on a free port and a fresh folder for the tests, and runs
''' the built program against it, each start from a folder of its own with an ApplicationSetting12.xml
''' made from the shipped one.
''' </summary>
Public Class StandIn
    Implements IDisposable

    Private ReadOnly Port As Integer
    Private ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly Server As Process

    Public Sub New()
        Dim Probe As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        Probe.Start()
        Port = CType(Probe.LocalEndpoint, Net.IPEndPoint).Port
        Probe.Stop()
        Dim Dll As String = GetType(StandIn).Assembly.GetCustomAttributes(GetType(Reflection.AssemblyMetadataAttribute), False).Cast(Of Reflection.AssemblyMetadataAttribute)().First(Function(a) a.Key = "StandIn").Value
        Server = Process.Start(New ProcessStartInfo("dotnet", """" & Dll & """ " & Port & " """ & Folder & """") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        ' It prints its first line once it listens.
        Server.StandardOutput.ReadLine()
    End Sub

    Public Function ConnectionString(Catalog As String) As String
        Return "Data Source=127.0.0.1," & Port & ";Initial Catalog=" & Catalog & ";User ID=xbrl;Password=xbrl"
    End Function

    ''' <summary>Runs the built program on Catalog, with each of Scripts (name, text) beside it.</summary>
    Public Sub StartProgram(Catalog As String, ParamArray Scripts As String())
        Dim ProgramFolder As String = Path.Combine(Folder, Path.GetRandomFileName())
        Directory.CreateDirectory(ProgramFolder)
        For Each Name As String In {"XBRLDatabseUpdate.exe", "XBRLDatabseUpdate.exe.config"}
            File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, Name), Path.Combine(ProgramFolder, Name))
        Next
        Dim Settings As String = File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ApplicationSetting12.xml"))
        Settings = System.Text.RegularExpressions.Regex.Replace(Settings, "Data Source=[^;]*;Initial Catalog=[^;]*", "Data Source=127.0.0.1," & Port & ";Initial Catalog=" & Catalog)
        File.WriteAllText(Path.Combine(ProgramFolder, "ApplicationSetting12.xml"), Settings)
        For i As Integer = 0 To Scripts.Length - 1 Step 2
            File.WriteAllText(Path.Combine(ProgramFolder, Scripts(i)), Scripts(i + 1))
        Next
        Dim Start As New ProcessStartInfo("mono", """" & Path.Combine(ProgramFolder, "XBRLDatabseUpdate.exe") & """") With {.UseShellExecute = False}
        Start.EnvironmentVariables("MONO_IOMAP") = "all"
        ' With no display a message box fails the run instead of waiting for a click.
        Start.EnvironmentVariables.Remove("DISPLAY")
        Using Run As Process = Process.Start(Start)
            Assert.True(Run.WaitForExit(300000), "the program did not end")
            Assert.Equal(0, Run.ExitCode)
        End Using
    End Sub

    ''' <summary>Brings Catalog to a version by the program's own step that stamps it.</summary>
    Public Sub Prepare(Catalog As String, StampVersion As Action)
        strConnectionString = ConnectionString(Catalog)
        ConnectToDatabase()
        CreateTableDatabaseVersion()
        StampVersion()
        cnTpForms.Close()
        strConnectionString = ""
    End Sub

    Public Function Query(Catalog As String, Sql As String) As Object()
        Using Connection As New SqlConnection(ConnectionString(Catalog)), Command As New SqlCommand(Sql, Connection)
            Connection.Open()
            Using Reader As SqlDataReader = Command.ExecuteReader()
                Assert.True(Reader.Read())
                Dim Values(Reader.FieldCount - 1) As Object
                Reader.GetValues(Values)
                Return Values
            End Using
        End Using
    End Function

    Public Function RowCount(Catalog As String, Table As String) As Long
        Return Query(Catalog, "Select Count(*) From [" & Table & "]")(0)
    End Function

    Public Function Exists(Catalog As String, Table As String) As Boolean
        Try
            RowCount(Catalog, Table)
            Return True
        Catch ex As SqlException
            Return False
        End Try
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Server.Kill()
        Server.WaitForExit()
        Directory.Delete(Folder, True)
    End Sub
End Class
