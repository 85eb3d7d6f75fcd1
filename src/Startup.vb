''' <summary>
''' The start of the program: connects to the database named in ApplicationSetting12.xml, makes sure
''' [DatabaseVersion] exists, reads the version it records and runs, in order, each step above it.
''' </summary>
Module Startup
    Sub Main()
        Try
            ConnectToDatabase()
            ' ConnectToDatabase has already shown why the connection did not open.
            If cnTpForms.State <> ConnectionState.Open Then Exit Sub
            CreateTableDatabaseVersion()

            ' With no row the database is new, and every step runs.
            Major = 0
            Minor = 0
            sqlCmdTPForms = New SqlClient.SqlCommand("Select [Version], [Major], [Minor] From [DatabaseVersion]", cnTpForms)
            sqlReaderTPForms = sqlCmdTPForms.ExecuteReader()
            If sqlReaderTPForms.Read() Then
                dbVersion = sqlReaderTPForms("Version")
                Major = sqlReaderTPForms("Major")
                Minor = sqlReaderTPForms("Minor")
            End If
            sqlReaderTPForms.Close()

            If IsAbove(11, 1) Then UpdateDatabaseTo11_1_0()
            If IsAbove(11, 2) Then UpdateDatabaseTo11_2_0()
            If IsAbove(11, 3) Then UpdateDatabaseTo11_3_0()
            If IsAbove(11, 4) Then UpdateDatabaseTo11_4_0()
            If IsAbove(12, 1) Then
                UpdateDatabaseTo12_1_0()
                ProductCodeData()
                UpdateCostElementNameWithSchedule()
            End If
            If IsAbove(12, 2) Then UpdateDatabaseTo12_2_0()
            If IsAbove(12, 3) Then UpdateDatabaseTo12_3_0()
            If IsAbove(13, 0) Then
                UpdateDatabaseTo13_0_0()
                RunTaxonomyScript()
            End If
            If IsAbove(15, 1) Then
                UpdateDatabaseTo15_1_0()
                ProductCodeData2015New()
                UpdateCostTaxonomy2015()
            End If
            If IsAbove(15, 2) Then UpdateDatabaseTo15_2_0()
            If IsAbove(15, 3) Then UpdateDatabaseTo15_3_0()
            If IsAbove(16, 0) Then
                UpdateDatabaseTo16_0_0()
                RunTaxonomyScript2016()
            End If
            If IsAbove(16, 1) Then UpdateDatabaseTo16_1_0()
            If IsAbove(17, 0) Then UpdateDatabaseTo17_0_0()
            If IsAbove(18, 0) Then UpdateDatabaseTo18_0_0()
            If IsAbove(19, 0) Then UpdateDatabaseTo19_0_0()
            If IsAbove(20, 0) Then UpdateDatabaseTo20_0_0()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Question)
        Finally
            cnTpForms.Close()
        End Try
    End Sub

    ' True when version StepMajor.StepMinor is above the Major.Minor read from the database.
    Private Function IsAbove(ByVal StepMajor As Integer, ByVal StepMinor As Integer) As Boolean
        IsAbove = StepMajor > Major Or (StepMajor = Major And StepMinor > Minor)
    End Function
End Module
