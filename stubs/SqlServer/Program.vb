' Stands in for SQL Server, which can't be had on these machines. It speaks the part of the TDS
' protocol that the program's SqlClient uses with a SQL login and Encrypt off, and keeps each catalog
' named in a login in its own SQLite file, <catalog>.db, in the folder given on its command line.
' Start it with: dotnet SqlServer.dll [port, 1433 when none] [folder, the current one when none]
Module Program
    Sub Main(args As String())
        Dim Port As Integer = 1433
        If args.Length > 0 Then Port = CInt(args(0))
        Dim DataFolder As String = Path.GetFullPath(If(args.Length > 1, args(1), "."))
        Directory.CreateDirectory(DataFolder)
        Dim Listener As New TcpListener(IPAddress.Loopback, Port)
        Listener.Start()
        Console.WriteLine("SQL Server stand-in on 127.0.0.1:" & Port & ", catalogs in " & DataFolder)
        Do
            Dim Client As New Session(Listener.AcceptTcpClient(), DataFolder)
            Dim Worker As New Thread(AddressOf Client.Run)
            Worker.IsBackground = True
            Worker.Start()
        Loop
    End Sub
End Module

' One client connection: reads its messages, answers PRELOGIN and LOGIN7 and runs SQL batches.
Class Session
    ' PRELOGIN reply: version 15.0, encryption not supported (so no TLS follows), no instance, no MARS.
    Private Shared ReadOnly PreLoginReply As Byte() = {0, 0, 21, 0, 6, 1, 0, 27, 0, 1, 2, 0, 28, 0, 1, 4, 0, 29, 0, 1, &HFF,
                                                       15, 0, 0, 0, 0, 0, 2, 0, 0}
    Private ReadOnly Client As TcpClient
    Private ReadOnly Net As NetworkStream
    Private ReadOnly DataFolder As String
    Private PacketSize As Integer = 4096
    Private PacketId As Integer
    Private Db As SqliteConnection

    Sub New(Client As TcpClient, DataFolder As String)
        Me.Client = Client
        Net = Client.GetStream()
        Me.DataFolder = DataFolder
    End Sub

    Sub Run()
        Try
            Dim Type, Status As Byte
            Dim Message As Byte() = ReadMessage(Type, Status)
            Do While Message IsNot Nothing
                Dim Reply As New TdsWriter()
                ' A pooled connection taken again asks for a reset, which is acknowledged.
                If (Status And &H18) <> 0 Then Reply.EnvChange(18, "", "")
                Select Case Type
                    Case &H12 : Reply.Raw(PreLoginReply)
                    Case &H10 : Login(Message, Reply)
                    Case &H1 : TSql.RunBatch(Db, Encoding.Unicode.GetString(Message, BitConverter.ToInt32(Message, 0), Message.Length - BitConverter.ToInt32(Message, 0)), Reply)
                    Case &H6 : Reply.Done(&H20, 0)
                    Case Else
                        Reply.Error("Requests of type " & Type & " are not supported.")
                        Reply.Done(2, 0)
                End Select
                Send(Reply.ToArray())
                Message = ReadMessage(Type, Status)
            Loop
        Catch ex As IOException
        Finally
            If Db IsNot Nothing Then Db.Dispose()
            Client.Dispose()
        End Try
    End Sub

    ' LOGIN7: any user and password; the catalog names the SQLite file.
    Private Sub Login(Message As Byte(), Reply As TdsWriter)
        If BitConverter.ToInt32(Message, 8) > 0 Then PacketSize = BitConverter.ToInt32(Message, 8)
        Dim Catalog As String = Encoding.Unicode.GetString(Message, BitConverter.ToUInt16(Message, 68), 2 * BitConverter.ToUInt16(Message, 70))
        If Catalog = "" Then Catalog = "master"
        Db = New SqliteConnection(New SqliteConnectionStringBuilder With {.DataSource = Path.Combine(DataFolder, Catalog & ".db")}.ToString())
        Db.Open()
        Reply.EnvChange(1, Catalog, "master")
        Reply.EnvChange(4, PacketSize.ToString(), PacketSize.ToString())
        Reply.LoginAck()
        Reply.Done(0, 0)
    End Sub

    ' A message is one or more packets; the last has bit 1 of its status set.
    Private Function ReadMessage(ByRef Type As Byte, ByRef Status As Byte) As Byte()
        Dim Body As New MemoryStream()
        Dim Header(7) As Byte
        Do
            If Net.ReadAtLeast(Header, 8, False) < 8 Then Return Nothing
            If Body.Length = 0 Then Type = Header(0) : Status = Header(1)
            Dim Data(Header(2) * 256 + Header(3) - 9) As Byte
            If Net.ReadAtLeast(Data, Data.Length, False) < Data.Length Then Return Nothing
            Body.Write(Data, 0, Data.Length)
        Loop Until (Header(1) And 1) = 1
        Return Body.ToArray()
    End Function

    ' Splits a reply into packets of the negotiated size.
    Private Sub Send(Body As Byte())
        Dim Offset As Integer = 0
        Do
            Dim Size As Integer = Math.Min(PacketSize - 8, Body.Length - Offset)
            Dim Packet(Size + 7) As Byte
            PacketId = (PacketId + 1) Mod 256
            Packet(0) = 4
            Packet(1) = If(Offset + Size = Body.Length, 1, 0)
            Packet(2) = (Size + 8) \ 256
            Packet(3) = (Size + 8) Mod 256
            Packet(6) = PacketId
            Array.Copy(Body, Offset, Packet, 8, Size)
            Net.Write(Packet, 0, Packet.Length)
            Offset += Size
        Loop Until Offset = Body.Length
    End Sub
End Class

' Builds the tokens of one reply.
Class TdsWriter
    ' SQL_Latin1_General_CP1_CI_AS
    Private Shared ReadOnly Collation As Byte() = {9, 4, &HD0, 0, &H34}
    Private ReadOnly Buffer As New MemoryStream()
    Private ReadOnly Out As New BinaryWriter(Buffer)

    Function ToArray() As Byte()
        Return Buffer.ToArray()
    End Function

    Sub Raw(Bytes As Byte())
        Out.Write(Bytes)
    End Sub

    Private Sub ShortText(Text As String)
        Out.Write(CByte(Text.Length))
        Out.Write(Encoding.Unicode.GetBytes(Text))
    End Sub

    Sub EnvChange(Type As Byte, NewValue As String, OldValue As String)
        Out.Write(CByte(&HE3))
        Out.Write(CUShort(3 + 2 * (NewValue.Length + OldValue.Length)))
        Out.Write(Type)
        ShortText(NewValue)
        ShortText(OldValue)
    End Sub

    ' TDS 7.4
    Sub LoginAck()
        Const Name As String = "SQL Server stand-in"
        Out.Write(CByte(&HAD))
        Out.Write(CUShort(10 + 2 * Name.Length))
        Out.Write(New Byte() {1, &H74, 0, 0, 4})
        ShortText(Name)
        Out.Write(New Byte() {15, 0, 0, 0})
    End Sub

    ' Status: 1 more follows, 2 error, &H10 the count is valid, &H20 attention acknowledged.
    Sub Done(Status As Integer, Count As Long)
        Out.Write(CByte(&HFD))
        Out.Write(CUShort(Status))
        Out.Write(CUShort(0))
        Out.Write(Count)
    End Sub

    ' Class 16, so that SqlClient raises SqlException with this message.
    Sub [Error](Message As String)
        Const Server As String = "stand-in"
        If Message.Length > 2000 Then Message = Message.Substring(0, 2000)
        Out.Write(CByte(&HAA))
        Out.Write(CUShort(14 + 2 * (Message.Length + Server.Length)))
        Out.Write(50000)
        Out.Write(New Byte() {1, 16})
        Out.Write(CUShort(Message.Length))
        Out.Write(Encoding.Unicode.GetBytes(Message))
        ShortText(Server)
        ShortText("")
        Out.Write(1)
    End Sub

    ' Kinds: I int, B bigint, F float, N nvarchar(max).
    Sub Columns(Names As String(), Kinds As Char())
        Out.Write(CByte(&H81))
        Out.Write(CUShort(Names.Length))
        For i As Integer = 0 To Names.Length - 1
            Out.Write(0)
            Out.Write(CUShort(1))
            Select Case Kinds(i)
                Case "I"c : Out.Write(New Byte() {&H26, 4})
                Case "B"c : Out.Write(New Byte() {&H26, 8})
                Case "F"c : Out.Write(New Byte() {&H6D, 8})
                Case Else
                    Out.Write(CByte(&HE7))
                    Out.Write(UShort.MaxValue)
                    Out.Write(Collation)
            End Select
            ShortText(Names(i))
        Next
    End Sub

    Sub Row(Values As Object(), Kinds As Char())
        Out.Write(CByte(&HD1))
        For i As Integer = 0 To Values.Length - 1
            If Kinds(i) = "N"c Then
                If Values(i) Is DBNull.Value Then
                    Out.Write(ULong.MaxValue)
                Else
                    Dim Bytes As Byte() = Encoding.Unicode.GetBytes(Convert.ToString(Values(i), Globalization.CultureInfo.InvariantCulture))
                    Out.Write(CULng(Bytes.Length))
                    If Bytes.Length > 0 Then Out.Write(Bytes.Length) : Out.Write(Bytes)
                    Out.Write(0)
                End If
            ElseIf Values(i) Is DBNull.Value Then
                Out.Write(CByte(0))
            ElseIf Kinds(i) = "I"c Then
                Out.Write(CByte(4))
                Out.Write(CInt(Values(i)))
            ElseIf Kinds(i) = "B"c Then
                Out.Write(CByte(8))
                Out.Write(CLng(Values(i)))
            Else
                Out.Write(CByte(8))
                Out.Write(CDbl(Values(i)))
            End If
        Next
    End Sub
End Class
