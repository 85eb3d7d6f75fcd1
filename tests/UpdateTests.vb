''' <summary>
''' Runs the built program as README starts it, against the SQL Server stand-in; each test on catalogs
''' of its own.
''' </summary>
Public Class UpdateTests
    Implements IClassFixture(Of StandIn)

    ''' <summary>
    ''' Names of the script files the program runs when it finds them beside itself; StartProgram
    ''' takes them as alternating name and text pairs.
    ''' </summary>
    Private Const Taxonomy2015 As String = "Taxonomy2015.sql"
    Private Const Taxonomy2016 As String = "Taxonomy2016.sql"
    ''' <summary>
    ''' Each script only creates a marker table, so Exists on that table tells whether the program
    ''' ran the script.
    ''' </summary>
    Private Const Script2015 As String = "CREATE TABLE [Taxonomy2015Ran]([ID] [int] NULL)"
    Private Const Script2016 As String = "CREATE TABLE [Taxonomy2016Ran]([ID] [int] NULL)"
    ''' <summary>
    ''' Query returns the first row's columns as an array, so this compares directly to values such
    ''' as {"20.0.0", 20, 0}.
    ''' </summary>
    Private Const VersionRow As String = "Select [Version], [Major], [Minor] From [DatabaseVersion]"
    Private ReadOnly Server As StandIn

    Public Sub New(Server As StandIn)
        Me.Server = Server
    End Sub

    <Fact>
    Public Sub NewDatabaseIsBroughtTo20WithItsReferenceTables()
        ' No scripts are passed, so the folder holds only the program, its config and the
        ' rewritten settings file.
        Server.StartProgram("NewDatabase")

        Assert.Equal(New Object() {"20.0.0", 20, 0}, Server.Query("NewDatabase", VersionRow))
        Assert.Equal(1L, Server.RowCount("NewDatabase", "DatabaseVersion"))
        ' Exact row counts of the reference tables after a full run from an empty catalog.
        Assert.Equal(267L, Server.RowCount("NewDatabase", "Cost - ProductOrActivityGroupFindAnnexure"))
        Assert.Equal(503L, Server.RowCount("NewDatabase", "Cost - ElementNameWithSchedule"))
        Assert.Equal(266L, Server.RowCount("NewDatabase", "Cost - ProductOrActivityGroupFindAnnexure2015"))
        Assert.Equal(486L, Server.RowCount("NewDatabase", "Cost - Taxonomy-FY15"))
        Assert.Equal("Retail trade of chemical and pharmaceutical products", Server.Query("NewDatabase", "Select [NameOfProduct] From [Cost - ProductOrActivityGroupFindAnnexure2015] Where [GroupCode] = '9007'")(0))
        Assert.Equal("1001 to 1008; 1101 to 1109", Server.Query("NewDatabase", "Select [CETA] From [Cost - ProductOrActivityGroupFindAnnexure] Where [GroupCode] = '1015'")(0))
    End Sub

    <Fact>
    Public Sub DatabaseAt16_1GetsOnlySteps17To20()
        ' Prepare runs the program's own stamping step in this process through the shared
        ' connection globals, so the run below starts from 16.1.0.
        Server.Prepare("At16_1", AddressOf UpdateDatabaseTo16_1_0)

        Server.StartProgram("At16_1")

        Assert.Equal(New Object() {"20.0.0", 20, 0}, Server.Query("At16_1", VersionRow))
        ' These tables being absent shows that the steps creating them did not run for this
        ' catalog.
        Assert.False(Server.Exists("At16_1", "FootNote"))
        Assert.False(Server.Exists("At16_1", "Cost - Taxonomy-FY15"))
    End Sub

    <Fact>
    Public Sub TaxonomyScriptsBesideTheProgramRunAtSteps13And16()
        ' Two name and text pairs, so two script files are written beside the program.
        Server.StartProgram("Taxonomy", Taxonomy2015, Script2015, Taxonomy2016, Script2016)

        Assert.True(Server.Exists("Taxonomy", "Taxonomy2015Ran"))
        Assert.True(Server.Exists("Taxonomy", "Taxonomy2016Ran"))
        Assert.Equal(New Object() {"20.0.0", 20, 0}, Server.Query("Taxonomy", VersionRow))
    End Sub

    <Fact>
    Public Sub StepsRunOnlyAboveTheRecordedVersion()
        ' 12.3.0 starts at step 13.0, not at 12.2.
        Server.Prepare("At12_3", AddressOf UpdateDatabaseTo12_3_0)
        ' The 2015 marker must appear, since step 13.0 runs, while the table checked next must
        ' not, since step 12.2 is skipped.
        Server.StartProgram("At12_3", Taxonomy2015, Script2015)
        Assert.True(Server.Exists("At12_3", "Taxonomy2015Ran"))
        Assert.False(Server.Exists("At12_3", "NotesBorrowingFY12 - NotesDetailsOfBorrowingFY12Summary"))

        ' Each step stamps its own version.
        Server.Prepare("At12_1", AddressOf UpdateDatabaseTo12_1_0)
        ' The version is checked right after Prepare, with no program run, to show what the stamp
        ' alone writes.
        Assert.Equal(New Object() {"12.1.0", 12, 1}, Server.Query("At12_1", VersionRow))

        ' 13.0.0 does not run step 13.0 again, but runs 15.1.
        Server.Prepare("At13_0", AddressOf UpdateDatabaseTo13_0_0)
        Assert.Equal(New Object() {"13.0.0", 13, 0}, Server.Query("At13_0", VersionRow))
        Server.StartProgram("At13_0", Taxonomy2015, Script2015)
        ' The marker is absent because step 13.0 is not rerun, yet the 486 rows show a later step
        ' still ran.
        Assert.False(Server.Exists("At13_0", "Taxonomy2015Ran"))
        Assert.Equal(486L, Server.RowCount("At13_0", "Cost - Taxonomy-FY15"))

        ' 20.0.0 gets no step.
        Server.Prepare("At20_0", AddressOf UpdateDatabaseTo20_0_0)
        Server.StartProgram("At20_0", Taxonomy2015, Script2015, Taxonomy2016, Script2016)
        Assert.False(Server.Exists("At20_0", "Taxonomy2016Ran"))
        Assert.False(Server.Exists("At20_0", "Cost - Taxonomy-FY15"))
        Assert.Equal(New Object() {"20.0.0", 20, 0}, Server.Query("At20_0", VersionRow))
    End Sub

    <Fact>
    Public Sub ConnectToBackDatabaseOpensMasterInsteadOfTheCatalog()
        strConnectionString = Server.ConnectionString("TaxPro XBRL 2012")
        ' With this flag set, ConnectToDatabase opens master instead of the catalog in the
        ' connection string.
        ConnectToBackDatabase = True
        Try
            ConnectToDatabase()
            Assert.Equal("master", cnTpForms.Database)
        Finally
            ' Restores the shared globals so that later tests and Prepare start from a clean
            ' state.
            cnTpForms.Close()
            ConnectToBackDatabase = False
            strConnectionString = ""
        End Try
    End Sub

    <Fact>
    Public Sub EncryptStringShiftsEachCharacterBy127AndDecryptStringUndoesIt()
        Const Plain As String = "Data Source=127.0.0.1;Password=xbrl"

        Dim Encrypted As String = EncryptString(Plain)

        ' Compares character codes one by one, for example 'D' (68) must become 195.
        Assert.Equal(Plain.Select(Function(c) Asc(c) + 127), Encrypted.Select(Function(c) Asc(c)))
        Assert.Equal(Plain, DecryptString(Encrypted))
    End Sub
End Class
