' Stand-in for Microsoft SQL Server, which does not run here: it answers System.Data.SqlClient over
' TDS on a local port and runs the statements on an in-memory SQLite database (Mono.Data.Sqlite),
' created from the .sql scripts it is given. It takes any login, answers without encryption, sends
' every column as text, and handles the SQL that the program's own code sends: plain batches,
' parameterized commands (sp_executesql), procedures made with CREATE PROCEDURE and the key
' information a SqlCommandBuilder asks for. Start: mono SqlServer.exe PORT SCRIPT...
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

''' <summary>
''' The database lives only in this process's memory, so every start rebuilds it from the scripts
''' and all changes are lost when the process ends, unlike SQL Server, which keeps its databases on
''' disk.
''' </summary>
Module SqlServer
    Private ReadOnly Database As New SqliteConnection("Data Source=:memory:")
    Private ReadOnly Procedures As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
    Private ReadOnly Collation As Byte() = {&H9, &H4, &HD0, &H0, &H34}
    Private Const PacketSize As Integer = 4096

    Sub Main(ByVal args As String())
        Database.Open()
        For Each script As String In args.Skip(1)
            Using command As New SqliteCommand(Translate(File.ReadAllText(script)), Database)
                command.ExecuteNonQuery()
            End Using
        Next
        Dim listener As New TcpListener(IPAddress.Loopback, CInt(args(0)))
        listener.Start()
        Console.WriteLine("listening on " & args(0))
        Do
            Dim client As TcpClient = listener.AcceptTcpClient()
            Dim worker As New Threading.Thread(Sub() Serve(client)) With {.IsBackground = True}
            worker.Start()
        Loop
    End Sub

    Private Sub Serve(ByVal client As TcpClient)
        Using client
            Dim stream As NetworkStream = client.GetStream()
            Dim type As Byte
            Dim message As Byte() = ReadMessage(stream, type)
            While message IsNot Nothing
                Select Case type
                    Case &H12
                        Send(stream, PreloginResponse())
                    Case &H10
                        Send(stream, LoginResponse())
                    Case &H1
                        Dim headers As Integer = BitConverter.ToInt32(message, 0)
                        Send(stream, Execute(Encoding.Unicode.GetString(message, headers, message.Length - headers), New List(Of Object()), False))
                    Case &H3
                        Send(stream, ExecuteRpc(message))
                    Case &H6
                        Send(stream, DoneToken(&HFD, &H20, 0))
                End Select
                message = ReadMessage(stream, type)
            End While
        End Using
    End Sub

    ' Reads the packets of one message; Nothing when the client has gone.
    Private Function ReadMessage(ByVal stream As Stream, ByRef type As Byte) As Byte()
        Dim body As New MemoryStream
        Dim header(7) As Byte
        Do
            If Not ReadExactly(stream, header) Then Return Nothing
            type = header(0)
            Dim data(header(2) * 256 + header(3) - 9) As Byte
            If Not ReadExactly(stream, data) Then Return Nothing
            body.Write(data, 0, data.Length)
        Loop Until (header(1) And 1) = 1
        Return body.ToArray()
    End Function

    Private Function ReadExactly(ByVal stream As Stream, ByVal buffer As Byte()) As Boolean
        Dim done As Integer = 0
        While done < buffer.Length
            Dim count As Integer = stream.Read(buffer, done, buffer.Length - done)
            If count = 0 Then Return False
            done += count
        End While
        Return True
    End Function

    ' Sends a reply (type 4) in packets of PacketSize bytes.
    Private Sub Send(ByVal stream As Stream, ByVal payload As Byte())
        Dim offset As Integer = 0
        Dim number As Byte = 1
        Do
            Dim size As Integer = Math.Min(PacketSize - 8, payload.Length - offset)
            Dim last As Boolean = offset + size = payload.Length
            Dim length As Integer = size + 8
            stream.Write({4, CByte(If(last, 1, 0)), CByte(length >> 8), CByte(length And &HFF), 0, 0, number, 0}, 0, 8)
            stream.Write(payload, offset, size)
            offset += size
            number = CByte((number + 1) And &HFF)
        Loop Until offset = payload.Length
    End Sub

    Private Function PreloginResponse() As Byte()
        ' Options: version (6 bytes), encryption not supported, instance, thread id, MARS off.
        Dim data As Byte() = {16, 0, 0, 0, 0, 0, 2, 0, 0, 0, 0, 0, 0}
        Dim options As New MemoryStream
        Dim offset As Integer = 5 * 5 + 1
        For Each item In {({0, 6}), ({1, 1}), ({2, 1}), ({3, 4}), ({4, 1})}
            options.Write({CByte(item(0)), CByte(offset >> 8), CByte(offset And &HFF), 0, CByte(item(1))}, 0, 5)
            offset += item(1)
        Next
        options.WriteByte(&HFF)
        options.Write(data, 0, data.Length)
        Return options.ToArray()
    End Function

    Private Function LoginResponse() As Byte()
        Dim reply As New MemoryStream
        WriteEnvChange(reply, 1, BVarChar("Program"), BVarChar("master"))
        WriteEnvChange(reply, 7, {CByte(5)}.Concat(Collation).ToArray(), {0})
        WriteEnvChange(reply, 4, BVarChar(PacketSize.ToString()), BVarChar(PacketSize.ToString()))
        Dim ack As New MemoryStream
        ack.WriteByte(1)
        ack.Write({&H74, 0, 0, 4}, 0, 4)
        Dim name As Byte() = BVarChar("Microsoft SQL Server")
        ack.Write(name, 0, name.Length)
        ack.Write({16, 0, 0, 0}, 0, 4)
        reply.WriteByte(&HAD)
        WriteUInt16(reply, CInt(ack.Length))
        ack.WriteTo(reply)
        Dim done As Byte() = DoneToken(&HFD, 0, 0)
        reply.Write(done, 0, done.Length)
        Return reply.ToArray()
    End Function

    Private Sub WriteEnvChange(ByVal reply As Stream, ByVal type As Byte, ByVal newValue As Byte(), ByVal oldValue As Byte())
        reply.WriteByte(&HE3)
        WriteUInt16(reply, 1 + newValue.Length + oldValue.Length)
        reply.WriteByte(type)
        reply.Write(newValue, 0, newValue.Length)
        reply.Write(oldValue, 0, oldValue.Length)
    End Sub

    Private Function BVarChar(ByVal text As String) As Byte()
        Return {CByte(text.Length)}.Concat(Encoding.Unicode.GetBytes(text)).ToArray()
    End Function

    Private Sub WriteUInt16(ByVal stream As Stream, ByVal value As Integer)
        stream.WriteByte(CByte(value And &HFF))
        stream.WriteByte(CByte((value >> 8) And &HFF))
    End Sub

    Private Function DoneToken(ByVal token As Byte, ByVal status As Integer, ByVal count As Long) As Byte()
        Return New Byte() {token, CByte(status And &HFF), CByte(status >> 8), 0, 0}.Concat(BitConverter.GetBytes(count)).ToArray()
    End Function

    ' An RPC call: sp_executesql with the statement, the parameter declarations and the values, or
    ' a procedure by name with its parameters.
    Private Function ExecuteRpc(ByVal message As Byte()) As Byte()
        Dim reader As New BinaryReader(New MemoryStream(message), Encoding.Unicode)
        reader.ReadBytes(reader.ReadInt32() - 4)
        Dim nameLength As Integer = reader.ReadUInt16()
        Dim procedure As Integer = If(nameLength = &HFFFF, reader.ReadUInt16(), -1)
        Dim name As String = If(procedure = -1, Encoding.Unicode.GetString(reader.ReadBytes(nameLength * 2)).Replace("[", "").Replace("]", "").Split("."c).Last(), String.Empty)
        reader.ReadUInt16()
        Dim parameters As New List(Of Object())
        While reader.BaseStream.Position < reader.BaseStream.Length
            Dim parameter As String = Encoding.Unicode.GetString(reader.ReadBytes(reader.ReadByte() * 2))
            reader.ReadByte()
            parameters.Add({parameter, ReadValue(reader)})
        End While
        If procedure = 10 AndAlso parameters.Count > 0 Then Return Execute(CStr(parameters(0)(1)), parameters.Skip(2).ToList(), True)
        If Procedures.ContainsKey(name) Then Return Execute(Procedures(name), parameters, True)
        Return ErrorReply("Could not find stored procedure '" & name & "'.", True, 2812)
    End Function

    Private Function ReadValue(ByVal reader As BinaryReader) As Object
        Dim type As Byte = reader.ReadByte()
        Select Case type
            Case &H26, &H68, &H6D, &H6F
                reader.ReadByte()
                Dim length As Integer = reader.ReadByte()
                If length = 0 Then Return DBNull.Value
                Dim data As Byte() = reader.ReadBytes(length)
                Select Case type
                    Case &H26
                        Return If(length = 1, CLng(data(0)), If(length = 2, CLng(BitConverter.ToInt16(data, 0)), If(length = 4, CLng(BitConverter.ToInt32(data, 0)), BitConverter.ToInt64(data, 0))))
                    Case &H68
                        Return CLng(data(0))
                    Case &H6D
                        Return If(length = 4, CDbl(BitConverter.ToSingle(data, 0)), BitConverter.ToDouble(data, 0))
                    Case Else
                        Dim moment As Date = New Date(1900, 1, 1).AddDays(BitConverter.ToInt32(data, 0)).AddMilliseconds(BitConverter.ToUInt32(data, 4) * 10 / 3)
                        Return moment.ToString("yyyy-MM-dd HH:mm:ss.fff")
                End Select
            Case &HE7, &HA7, &HAF, &HEF, &HA5, &HAD
                Dim maxLength As Integer = reader.ReadUInt16()
                If type <> &HA5 AndAlso type <> &HAD Then reader.ReadBytes(5)
                Dim data As Byte()
                If maxLength = &HFFFF Then
                    If reader.ReadUInt64() = UInt64.MaxValue Then Return DBNull.Value
                    Dim chunks As New MemoryStream
                    Dim chunk As Integer = reader.ReadInt32()
                    While chunk > 0
                        chunks.Write(reader.ReadBytes(chunk), 0, chunk)
                        chunk = reader.ReadInt32()
                    End While
                    data = chunks.ToArray()
                Else
                    Dim length As Integer = reader.ReadUInt16()
                    If length = &HFFFF Then Return DBNull.Value
                    data = reader.ReadBytes(length)
                End If
                If type = &HA5 OrElse type = &HAD Then Return data
                Return If(type = &HE7 OrElse type = &HEF, Encoding.Unicode.GetString(data), Encoding.GetEncoding(1252).GetString(data))
            Case Else
                ' Parameters of other TDS types, such as decimal, money or uniqueidentifier, throw
                ' here, where SQL Server accepts them.
                Throw New NotSupportedException("parameter type " & type)
        End Select
    End Function

    ' T-SQL that SQLite says differently.
    Private Function Translate(ByVal sql As String) As String
        ' A BACKUP DATABASE statement becomes SQLite's VACUUM INTO, so the file written at the
        ' given path is an SQLite database, not a SQL Server backup that RESTORE could read.
        sql = Regex.Replace(sql, "(?i)BACKUP\s+DATABASE\s+\S+\s+TO\s+DISK\s*=", "VACUUM INTO")
        ' This view has only TABLE_SCHEMA, TABLE_NAME and TABLE_TYPE, with 'main' as every schema
        ' and base tables only, while SQL Server's also has TABLE_CATALOG and lists views.
        sql = sql.Replace("INFORMATION_SCHEMA.TABLES", "(SELECT 'main' AS TABLE_SCHEMA, name AS TABLE_NAME, 'BASE TABLE' AS TABLE_TYPE FROM sqlite_master WHERE type = 'table' AND name NOT LIKE 'sqlite%')")
        ' Each replacement acts on the raw text, string literals and longer names included, and
        ' any other T-SQL reaches SQLite as written.
        Return AliasColumns(sql.Replace("SCOPE_IDENTITY()", "last_insert_rowid()").Replace("(MAX)", String.Empty).Replace("IDENTITY", "PRIMARY KEY AUTOINCREMENT"))
    End Function

    ' In a SELECT's column list, name=(expression) becomes (expression) AS name.
    Private Function AliasColumns(ByVal sql As String) As String
        Dim pattern As New Regex("(?i)^(\s*select\s+(?:.*?,\s*)?)(\w+)\s*=\s*\(", RegexOptions.Singleline)
        Dim match As Match = pattern.Match(sql)
        While match.Success
            Dim start As Integer = match.Index + match.Length - 1, i As Integer = start, depth As Integer = 0
            Do
                depth += If(sql(i) = "("c, 1, If(sql(i) = ")"c, -1, 0))
                i += 1
            Loop Until depth = 0
            sql = match.Groups(1).Value & sql.Substring(start, i - start) & " AS " & match.Groups(2).Value & sql.Substring(i)
            match = pattern.Match(sql)
        End While
        Return sql
    End Function

    ' Runs the statements and answers with one result set for each that returns rows. A CREATE
    ' PROCEDURE keeps its body for later calls. The SET options that ask for key information and
    ' for metadata only are answered in the result sets.
    Private Function Execute(ByVal sql As String, ByVal parameters As List(Of Object()), ByVal isProcedure As Boolean) As Byte()
        Dim reply As New MemoryStream
        Dim created As Match = Regex.Match(sql, "(?is)^\s*CREATE\s+PROC(?:EDURE)?\s+(?:\[?dbo\]?\.)?\[?(\w+)\]?.*?\bAS\b(.*)$")
        If created.Success Then
            ' The body is only stored, not parsed, and runs later with whatever parameters the
            ' call sends, while SQL Server parses a procedure when it is created and reports
            ' syntax errors then.
            Procedures(created.Groups(1).Value) = created.Groups(2).Value
            Return DoneToken(&HFD, 0, 0)
        End If
        Dim keyInfo As Boolean = sql.Contains("NO_BROWSETABLE ON"), schemaOnly As Boolean = sql.Contains("FMTONLY ON")
        sql = Regex.Replace(sql, "(?i)SET\s+(FMTONLY|NO_BROWSETABLE)\s+(ON|OFF)\s*;?", String.Empty)
        Try
            ' All connections share this one database under one lock, so commands from different
            ' clients never run at the same time and each sees the others' changes at once.
            SyncLock Database
                Using command As New SqliteCommand(Translate(sql), Database)
                    For Each parameter As Object() In parameters
                        command.Parameters.AddWithValue(CStr(parameter(0)), parameter(1))
                    Next
                    Using reader As SqliteDataReader = command.ExecuteReader()
                        Do
                            If reader.FieldCount > 0 Then WriteResultSet(reply, reader, isProcedure, keyInfo, schemaOnly)
                        Loop While reader.NextResult()
                        Dim affected As Integer = Math.Max(reader.RecordsAffected, 0)
                        Dim done As Byte() = If(isProcedure, DoneToken(&HFF, &H10, affected).Concat(New Byte() {&H79, 0, 0, 0, 0}).Concat(DoneToken(&HFE, 0, 0)).ToArray(), DoneToken(&HFD, &H10, affected))
                        reply.Write(done, 0, done.Length)
                    End Using
                End Using
            End SyncLock
            Return reply.ToArray()
        Catch ex As Exception
            Return ErrorReply(ex.Message, isProcedure)
        End Try
    End Function

    ' Columns are NVARCHAR(MAX); with key information NVARCHAR(4000), which a command builder can
    ' compare in its WHERE clause.
    Private Sub WriteResultSet(ByVal reply As Stream, ByVal reader As SqliteDataReader, ByVal isProcedure As Boolean, ByVal keyInfo As Boolean, ByVal schemaOnly As Boolean)
        reply.WriteByte(&H81)
        WriteUInt16(reply, reader.FieldCount)
        For column As Integer = 0 To reader.FieldCount - 1
            reply.Write({0, 0, 0, 0, 9, 0, &HE7, CByte(If(keyInfo, &H40, &HFF)), CByte(If(keyInfo, &H1F, &HFF))}, 0, 9)
            reply.Write(Collation, 0, 5)
            Dim name As Byte() = BVarChar(reader.GetName(column))
            reply.Write(name, 0, name.Length)
        Next
        If keyInfo Then WriteKeyInfo(reply, reader.GetSchemaTable())
        Dim rows As Long = 0
        While Not schemaOnly AndAlso reader.Read()
            reply.WriteByte(&HD1)
            For column As Integer = 0 To reader.FieldCount - 1
                If reader.IsDBNull(column) Then
                    reply.Write(BitConverter.GetBytes(UInt64.MaxValue), 0, If(keyInfo, 2, 8))
                Else
                    Dim value As Object = reader.GetValue(column)
                    Dim text As String = If(TypeOf value Is Byte(), Convert.ToBase64String(CType(value, Byte())), Convert.ToString(value, Globalization.CultureInfo.InvariantCulture))
                    Dim data As Byte() = Encoding.Unicode.GetBytes(text)
                    If keyInfo Then
                        WriteUInt16(reply, data.Length)
                        reply.Write(data, 0, data.Length)
                        Continue For
                    End If
                    reply.Write(BitConverter.GetBytes(CLng(data.Length)), 0, 8)
                    If data.Length > 0 Then
                        reply.Write(BitConverter.GetBytes(data.Length), 0, 4)
                        reply.Write(data, 0, data.Length)
                    End If
                    reply.Write({0, 0, 0, 0}, 0, 4)
                End If
            Next
            rows += 1
        End While
        Dim done As Byte() = DoneToken(CByte(If(isProcedure, &HFF, &HFD)), &H11, rows)
        reply.Write(done, 0, done.Length)
    End Sub

    ' The tables of the columns (TABNAME) and, for each column, its table, whether it is part of the
    ' key or an expression, and its name in the table (COLINFO).
    Private Sub WriteKeyInfo(ByVal reply As Stream, ByVal schema As DataTable)
        Dim tables As List(Of String) = schema.Rows.Cast(Of DataRow)().Select(Function(row) row("BaseTableName").ToString()).Where(Function(table) table.Length > 0).Distinct().ToList()
        Dim names As New MemoryStream, columns As New MemoryStream
        For Each table As String In tables
            names.WriteByte(1)
            WriteUInt16(names, table.Length)
            names.Write(Encoding.Unicode.GetBytes(table), 0, table.Length * 2)
        Next
        For Each row As DataRow In schema.Rows
            Dim table As Integer = tables.IndexOf(row("BaseTableName").ToString()) + 1
            Dim baseName As Byte() = BVarChar(row("BaseColumnName").ToString())
            columns.Write({CByte(CInt(row("ColumnOrdinal")) + 1), CByte(table), CByte(If(table = 0, 4, If(CBool(row("IsKey")), 8, 0)) Or &H20)}, 0, 3)
            columns.Write(baseName, 0, baseName.Length)
        Next
        reply.WriteByte(&HA4)
        WriteUInt16(reply, CInt(names.Length))
        names.WriteTo(reply)
        reply.WriteByte(&HA5)
        WriteUInt16(reply, CInt(columns.Length))
        columns.WriteTo(reply)
    End Sub

    Private Function ErrorReply(ByVal text As String, ByVal isProcedure As Boolean, Optional ByVal number As Integer = 50000) As Byte()
        Dim token As New MemoryStream
        token.Write(BitConverter.GetBytes(number), 0, 4)
        token.Write({1, 16}, 0, 2)
        WriteUInt16(token, text.Length)
        Dim message As Byte() = Encoding.Unicode.GetBytes(text)
        token.Write(message, 0, message.Length)
        token.Write({0, 0}, 0, 2)
        token.Write(BitConverter.GetBytes(1), 0, 4)
        Dim reply As New MemoryStream
        reply.WriteByte(&HAA)
        WriteUInt16(reply, CInt(token.Length))
        token.WriteTo(reply)
        Dim done As Byte() = DoneToken(CByte(If(isProcedure, &HFE, &HFD)), 2, 0)
        reply.Write(done, 0, done.Length)
        Return reply.ToArray()
    End Function
End Module
