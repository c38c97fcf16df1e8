' Stands in for Microsoft SQL Server, which can't be had here. It speaks only the part of TDS that
' Mono's SqlClient uses for this program (PRELOGIN without TLS, LOGIN7, RPC sp_executesql with
' NVARCHAR parameters) and hands each statement with its parameters to SQLite: one database file
' per Initial Catalog in the folder it is given, made from the schema file on first use.
' Usage: SqlServer <schema.sql> <folder> [port, default 1433]
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading
Imports Microsoft.Data.Sqlite

Module Program
    ReadOnly Collation As Byte() = {9, 4, &HD0, 0, &H34}
    Dim Schema, Folder As String

    Sub Main(args As String())
        Schema = File.ReadAllText(args(0))
        Folder = Directory.CreateDirectory(args(1)).FullName
        Dim listener As New TcpListener(IPAddress.Loopback, If(args.Length > 2, CInt(args(2)), 1433))
        listener.Start()
        Console.WriteLine("listening on " & listener.LocalEndpoint.ToString())
        Do
            Dim t As New Thread(AddressOf Serve) With {.IsBackground = True}
            t.Start(listener.AcceptTcpClient())
        Loop
    End Sub

    ' One connection: SqlClient pools it, so it carries many requests.
    Sub Serve(client As Object)
        Dim s = CType(client, TcpClient).GetStream()
        Dim db As SqliteConnection = Nothing
        Try
            Do
                Dim type As Byte
                Dim msg = Receive(s, type)
                Dim r As New MemoryStream
                Select Case type
                    Case &H12 ' PRELOGIN: VERSION, ENCRYPTION not supported, INSTOPT, THREADID, MARS off
                        Put(r, 0, 0, 26, 0, 6, 1, 0, 32, 0, 1, 2, 0, 33, 0, 1, 3, 0, 34, 0, 0, 4, 0, 34, 0, 1, &HFF,
                            16, 0, 0, 0, 0, 0, 2, 0, 0)
                    Case &H10 ' LOGIN7
                        db = Open(Encoding.Unicode.GetString(msg, BitConverter.ToUInt16(msg, 68), BitConverter.ToUInt16(msg, 70) * 2))
                        Put(r, &HE3, 8, 0, 7, 5) : Put(r, Collation) : Put(r, 0)
                        Dim name = Encoding.Unicode.GetBytes("SqlServer stand-in")
                        Put(r, &HAD) : Put16(r, 10 + name.Length)
                        Put(r, 1, msg(7), msg(6), msg(5), msg(4), CByte(name.Length \ 2)) : Put(r, name) : Put(r, 1, 0, 0, 0)
                        Done(r, &HFD, 0, 0)
                    Case 3 ' RPC sp_executesql: the statement, its declarations, then the named values
                        Execute(db, msg, r)
                End Select
                Send(s, r.ToArray())
            Loop
        Catch ex As EndOfStreamException
        Catch ex As IOException
        Finally
            db?.Dispose()
            s.Dispose()
        End Try
    End Sub

    Function Open(catalog As String) As SqliteConnection
        Dim path = IO.Path.Combine(Folder, catalog & ".db")
        Dim isNew = Not File.Exists(path)
        Dim db As New SqliteConnection("Data Source=" & path)
        db.Open()
        If isNew Then
            Using c = db.CreateCommand()
                c.CommandText = Schema
                c.ExecuteNonQuery()
            End Using
        End If
        Return db
    End Function

    Sub Execute(db As SqliteConnection, msg As Byte(), r As MemoryStream)
        Dim p = BitConverter.ToInt32(msg, 0) + 6 ' ALL_HEADERS, 0xFFFF, proc id, option flags
        Dim names As New List(Of String), values As New List(Of Object)
        While p < msg.Length
            names.Add(Encoding.Unicode.GetString(msg, p + 1, msg(p) * 2))
            p += 1 + msg(p) * 2 + 9 ' name, status, NVARCHAR with max length and collation
            Dim length = BitConverter.ToUInt16(msg, p)
            p += 2
            If length = &HFFFF Then
                values.Add(DBNull.Value)
            Else
                values.Add(Encoding.Unicode.GetString(msg, p, length))
                p += length
            End If
        End While
        Using c = db.CreateCommand()
            c.CommandText = values(0)
            For i = 2 To values.Count - 1
                c.Parameters.AddWithValue(names(i), values(i))
            Next
            Using rd = c.ExecuteReader()
                Dim rows As Long = rd.RecordsAffected
                If rd.FieldCount > 0 Then
                    rows = 0
                    Put(r, &H81) : Put16(r, rd.FieldCount)
                    For i = 0 To rd.FieldCount - 1
                        Put(r, 0, 0, 0, 0, 1, 0, &HE7, &H40, &H1F) : Put(r, Collation) ' nullable NVARCHAR(4000)
                        Dim name = Encoding.Unicode.GetBytes(rd.GetName(i))
                        Put(r, CByte(name.Length \ 2)) : Put(r, name)
                    Next
                    While rd.Read()
                        Put(r, &HD1)
                        For i = 0 To rd.FieldCount - 1
                            If rd.IsDBNull(i) Then
                                Put16(r, &HFFFF)
                            Else
                                Dim value = Encoding.Unicode.GetBytes(rd.GetValue(i).ToString())
                                Put16(r, value.Length) : Put(r, value)
                            End If
                        Next
                        rows += 1
                    End While
                End If
                Done(r, &HFF, &H10, rows)
            End Using
        End Using
        Put(r, &H79, 0, 0, 0, 0)
        Done(r, &HFE, 0, 0)
    End Sub

    ' A message is one or more packets, each with an 8-byte header; status bit 1 ends it.
    Function Receive(s As Stream, ByRef type As Byte) As Byte()
        Dim body As New MemoryStream, header(7) As Byte
        Do
            s.ReadExactly(header, 0, 8)
            type = header(0)
            Dim data(header(2) * 256 + header(3) - 9) As Byte
            s.ReadExactly(data, 0, data.Length)
            body.Write(data, 0, data.Length)
        Loop Until (header(1) And 1) = 1
        Return body.ToArray()
    End Function

    Sub Send(s As Stream, message As Byte())
        Const Size = 4088
        Dim id = 1
        Dim offset = 0
        Do
            Dim n = Math.Min(Size, message.Length - offset)
            Dim last = offset + n = message.Length
            Put(s, 4, If(last, 1, 0), (n + 8) >> 8, (n + 8) And 255, 0, 0, id And 255, 0)
            s.Write(message, offset, n)
            offset += n
            id += 1
        Loop Until offset = message.Length
    End Sub

    Sub Done(r As Stream, token As Byte, status As Integer, rows As Long)
        Put(r, token) : Put16(r, status) : Put16(r, 0)
        r.Write(BitConverter.GetBytes(rows), 0, 8)
    End Sub

    Sub Put(r As Stream, ParamArray bytes As Byte())
        r.Write(bytes, 0, bytes.Length)
    End Sub

    Sub Put16(r As Stream, value As Integer)
        Put(r, CByte(value And 255), CByte(value >> 8))
    End Sub
End Module
