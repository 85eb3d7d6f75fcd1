' Opens a shared SQL Server connection using a connection string read from an XML settings file in
' the startup folder, and offers a pair of character-shift string transforms. ConnectToDatabase
' reads the file only when strConnectionString is still empty, so a value the caller set
' beforehand is kept. When ConnectToBackDatabase is True, the catalog is switched to master before
' cnTpForms is opened.
Imports System.Data.SqlClient
Partial Module DBPatches
    Public sqlReaderTPForms As SqlDataReader
    Public cnTpForms As New SqlConnection()
    Public sqlCmdTPForms As New SqlCommand
    Public dbVersion As String
    Public TaxProITTables As String
    Public DBUpdateCommand As New SqlCommand
    Public strSQL, DBUpdatestring As String
    Public strConnectionString As String
    Public ConnectToBackDatabase As Boolean
    Public Major As Integer
    Public Minor As Integer
    Sub ConnectToDatabase()
        Try
            Dim res As Object
            Dim ds As New DataSet
            Dim Setting_FilePath As String
            ' If the settings file is absent, the DataSet has no tables, so the lookup below
            ' raises an error that the Catch reports.
            If Dir(Application.StartupPath & "\ApplicationSetting12.xml") <> "" Then
                Setting_FilePath = Application.StartupPath & "\ApplicationSetting12.xml"
                ds.ReadXml(Setting_FilePath)
            End If
            If strConnectionString = "" Then
                ' The first settings row whose KeyName matches supplies the KeyValue.
                If ds.Tables(0).Select("KeyName ='SQLConnectionString'").Length > 0 Then
                    strConnectionString = ds.Tables(0).Select("KeyName ='SQLConnectionString'")(0)("KeyValue")
                End If
            End If
            ' End stops the whole application, not just this method.
            If strConnectionString = "" Then
                End
            End If
            If Trim(strConnectionString) <> "" Then
                If ConnectToBackDatabase = True Then
                    ' Splits the string into its key=value parts.
                    res = Split(strConnectionString, ";")
                    Dim i As Integer
                    For i = 0 To res.length - 1
                        ' The key and the value are each trimmed and matched ignoring case, so any
                        ' spacing around "=" matches.
                        If UCase(Trim(Split(res(i), "=")(0)) & "=" & Trim(Mid(res(i), InStr(res(i), "=") + 1))) = UCase("Initial Catalog=TaxPro XBRL 2012") Then
                            res(i) = "Initial Catalog = master "
                            Exit For
                        End If
                    Next
                    ' Rejoins the parts with ";", so "Server=s;Initial Catalog=TaxPro XBRL 2012"
                    ' becomes "Server=s;Initial Catalog = master ".
                    strConnectionString = ""
                    For i = 0 To res.length - 1
                        If strConnectionString = "" Then
                            strConnectionString = res(i)
                        Else
                            strConnectionString = strConnectionString + ";" + res(i)
                        End If
                    Next
                End If
                If Trim(strConnectionString) = "" Then
                    End
                End If
                cnTpForms = New SqlConnection(strConnectionString)
                cnTpForms.Open()
            Else
                MsgBox("Can not connect to Database Server.", MsgBoxStyle.Information)
            End If
        Catch ex As Exception
            ' The error is shown but not rethrown, so callers carry on without an open connection.
            MsgBox(ex.Message, MsgBoxStyle.Question)
        End Try
    End Sub
    Public Function EncryptString(ByVal strIn As String) As String

        Dim intPos As Integer
        Dim sTmp As String
        sTmp = ""

        For intPos = 1 To Len(strIn)
            ' Each character code is raised by 127, so "A" (65) becomes Chr(192).
            sTmp = sTmp & Chr(Asc(Mid(strIn, intPos, 1)) + 127)
        Next

        EncryptString = sTmp

    End Function

    Public Function DecryptString(strIn As String) As String

        Dim intPos As Integer
        Dim sTmp As String
        sTmp = ""

        For intPos = 1 To Len(strIn)
            ' Subtracts the same 127 that EncryptString adds.
            sTmp = sTmp & Chr(Asc(Mid(strIn, intPos, 1)) - 127)
        Next

        DecryptString = sTmp

    End Function
End Module
