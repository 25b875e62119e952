' Stands in for SQL Server LocalDB: listens on 127.0.0.1 and speaks TDS 7.4 as far as SqlClient
' needs it (no encryption, SQL login, batches, sp_executesql). Any login is accepted.
' Usage: SqlServer <port> [data folder for master's catalog, default: the program's folder]

Module Program
    ReadOnly Coll As Byte() = {9, 4, &HD0, 0, &H34} ' SQL_Latin1_General_CP1_CI_AS

    Sub Main(args As String())
        Encoding.RegisterProvider(CodePagesEncodingProvider.Instance)
        Folder = Path.GetFullPath(If(args.Length > 1, args(1), AppContext.BaseDirectory))
        Directory.CreateDirectory(Folder)
        LoadCatalog()
        Dim l As New TcpListener(IPAddress.Loopback, CInt(args(0)))
        l.Start()
        Console.WriteLine($"SQL Server stand-in on 127.0.0.1,{args(0)}; catalog in {Folder}")
        Do
            Dim c = l.AcceptTcpClient()
            Dim t As New Thread(Sub() Serve(c)) With {.IsBackground = True}
            t.Start()
        Loop
    End Sub

    Sub Serve(cl As TcpClient)
        cl.NoDelay = True
        Dim st = cl.GetStream(), s As New Session, size = 4096
        Try
            Do
                Dim typ As Byte, m = Receive(st, typ)
                If m Is Nothing Then Exit Do
                Dim w As New Tokens
                Select Case typ
                    Case &H12 ' PRELOGIN: version 16.0, encryption not supported, no MARS
                        Send(st, New Byte() {0, 0, 21, 0, 6, 1, 0, 27, 0, 1, 2, 0, 28, 0, 1, 4, 0, 29, 0, 1, &HFF, 16, 0, 0, 0, 0, 0, 2, 0, 0}, size)
                        Continue Do
                    Case &H10 : Login(m, s, w, size)
                    Case 1 : Batch(s, Encoding.Unicode.GetString(m, BitConverter.ToInt32(m, 0), m.Length - BitConverter.ToInt32(m, 0)), Nothing, w, False)
                    Case 3 : Rpc(m, s, w)
                    Case 6 : w.Done(&HFD, &H20, 0, 0) ' attention acknowledged
                    Case Else : w.Done(&HFD, 0, 0, 0)
                End Select
                Send(st, w.ToArray(), size)
            Loop
        Catch ex As Exception
            If Not TypeOf ex Is IOException Then Console.WriteLine(ex)
        Finally
            SyncLock Gate
                s.Close()
                Sessions.Remove(s)
            End SyncLock
            cl.Close()
        End Try
    End Sub

    Function Receive(st As Stream, ByRef typ As Byte) As Byte()
        Dim ms As New MemoryStream, h(7) As Byte
        Do
            If Not Fill(st, h) Then Return Nothing
            ' Only the type byte and the end-of-message status bit of each packet header are used;
            ' the reset-connection status bit, which SqlClient sets when it reuses a pooled
            ' connection, is ignored in this stub, while SQL Server resets the session's state
            ' when it sees it.
            typ = h(0)
            Dim body(h(2) * 256 + h(3) - 9) As Byte
            If Not Fill(st, body) Then Return Nothing
            ms.Write(body, 0, body.Length)
        Loop Until (h(1) And 1) = 1
        Return ms.ToArray()
    End Function

    Function Fill(st As Stream, buf As Byte()) As Boolean
        Dim o = 0
        While o < buf.Length
            Dim n = st.Read(buf, o, buf.Length - o)
            If n = 0 Then Return False
            o += n
        End While
        Return True
    End Function

    Sub Send(st As Stream, data As Byte(), size As Integer)
        Dim o = 0, id = 1
        Do
            Dim n = Math.Min(size - 8, data.Length - o)
            ' Bytes 4 and 5 of every packet header, the SPID, stay 0 in this stub, whereas SQL
            ' Server fills them with the session's process ID.
            st.Write(New Byte() {4, If(o + n >= data.Length, 1, 0), (n + 8) >> 8, (n + 8) And 255, 0, 0, id And 255, 0}.Concat(data.Skip(o).Take(n)).ToArray())
            o += n : id += 1
        Loop Until o >= data.Length
    End Sub

    ' LOGIN7: database and AttachDbFilename; the reply sets database, collation and packet size.
    Sub Login(m As Byte(), s As Session, w As Tokens, ByRef size As Integer)
        Dim f = Function(o As Integer) Encoding.Unicode.GetString(m, BitConverter.ToUInt16(m, o), BitConverter.ToUInt16(m, o + 2) * 2)
        Try
            SyncLock Gate
                Engine.Login(s, f(68), f(82))
            End SyncLock
        Catch ex As SqlError
            w.Err(ex)
            w.Done(&HFD, 2, 0, 0)
            Return
        End Try
        Dim req = BitConverter.ToInt32(m, 8)
        If req >= 512 AndAlso req <= 32767 Then size = req
        w.Env(1, s.Db, "master")
        w.B(&HE3) : w.U16(8) : w.B(7) : w.B(5) : w.Bytes(Coll) : w.B(0)
        w.Env(4, CStr(size), "4096")
        Const Prog = "Microsoft SQL Server"
        w.B(&HAD) : w.U16(10 + Prog.Length * 2) : w.B(1) : w.Bytes({&H74, 0, 0, 4}) : w.BVar(Prog) : w.Bytes({16, 0, 0, 0})
        w.Done(&HFD, 0, 0, 0)
    End Sub

    ' Runs a batch and writes its result sets and row counts; an error ends the batch.
    Sub Batch(s As Session, sql As String, prm As Dictionary(Of String, Object), w As Tokens, rpc As Boolean)
        Dim er As SqlError = Nothing, res As List(Of Result)
        SyncLock Gate
            res = RunBatch(s, sql, prm, er)
        End SyncLock
        For Each r In res
            If r.Names IsNot Nothing Then
                w.Meta(r)
                For Each row In r.Rows
                    w.Row(r, row)
                Next
            End If
            w.Done(If(rpc, &HFF, &HFD), &H11, r.Cmd, r.Count)
        Next
        If er IsNot Nothing Then w.Err(er)
        If rpc Then w.B(&H79) : w.I32(0)
        w.Done(If(rpc, &HFE, &HFD), If(er Is Nothing, 0, 2), 0, 0)
    End Sub

    ' RPC: sp_executesql (statement, declarations, then the typed parameters).
    Sub Rpc(m As Byte(), s As Session, w As Tokens)
        Dim r As New BinaryReader(New MemoryStream(m)), vals As New List(Of Object), prm As New Dictionary(Of String, Object), proc As String
        Try
            r.BaseStream.Position = BitConverter.ToInt32(m, 0)
            Dim nl = r.ReadUInt16()
            proc = If(nl = &HFFFF, "#" & r.ReadUInt16(), Encoding.Unicode.GetString(r.ReadBytes(nl * 2)))
            r.ReadUInt16()
            While r.BaseStream.Position < m.Length
                Dim n = Encoding.Unicode.GetString(r.ReadBytes(r.ReadByte() * 2)).ToLowerInvariant()
                r.ReadByte()
                Dim v = Param(r)
                vals.Add(v)
                If n <> "" Then prm(n) = v
            End While
            ' Only sp_executesql, by name or as procedure ID 10, is run; any other stored
            ' procedure gives error 2812 in this stub, while SQL Server runs any procedure that
            ' exists.
            If proc <> "#10" AndAlso Not proc.EndsWith("sp_executesql", StringComparison.OrdinalIgnoreCase) Then Throw New SqlError(2812, $"Could not find stored procedure '{proc}'.")
        Catch ex As SqlError
            w.Err(ex)
            w.Done(&HFE, 2, 0, 0)
            Return
        End Try
        Batch(s, CStr(vals(0)), prm, w, True)
    End Sub

    ' One parameter value, made ready for SQLite (datetimes as stored text, bits as 0/1).
    Function Param(r As BinaryReader) As Object
        Dim t = r.ReadByte()
        Select Case t
            Case &H26, &H68, &H6D, &H6F, &H6E ' INTN BITN FLTN DATETIMN MONEYN
                r.ReadByte()
                Dim n = r.ReadByte()
                If n = 0 Then Return Nothing
                Dim b = r.ReadBytes(n)
                Select Case t
                    Case &H26 : Return If(n = 1, CLng(b(0)), If(n = 2, CLng(BitConverter.ToInt16(b, 0)), If(n = 4, CLng(BitConverter.ToInt32(b, 0)), BitConverter.ToInt64(b, 0))))
                    Case &H68 : Return CLng(b(0))
                    Case &H6D : Return If(n = 4, CDbl(BitConverter.ToSingle(b, 0)), BitConverter.ToDouble(b, 0))
                    Case &H6E : Return If(n = 4, BitConverter.ToInt32(b, 0), (CLng(BitConverter.ToInt32(b, 0)) << 32) Or BitConverter.ToUInt32(b, 4)) / 10000.0
                End Select
                Dim d = New Date(1900, 1, 1)
                d = If(n = 4, d.AddDays(BitConverter.ToUInt16(b, 0)).AddMinutes(BitConverter.ToUInt16(b, 2)), d.AddDays(BitConverter.ToInt32(b, 0)).AddMilliseconds(Math.Round(BitConverter.ToUInt32(b, 4) / 0.3)))
                Return d.ToString(DtFmt, Inv)
            Case &H6A, &H6C ' DECIMALN NUMERICN
                r.ReadByte() : r.ReadByte()
                Dim sc = r.ReadByte(), n = r.ReadByte()
                If n = 0 Then Return Nothing
                Dim neg = r.ReadByte() = 0
                Return CDbl(New BigInteger(r.ReadBytes(n - 1).Append(CByte(0)).ToArray())) / Math.Pow(10, sc) * If(neg, -1, 1)
            Case &HE7, &HEF, &HA7, &HAF, &HA5, &HAD ' (N)VARCHAR (N)CHAR VARBINARY BINARY, PLP for max
                Dim max = r.ReadUInt16()
                If t <> &HA5 AndAlso t <> &HAD Then r.ReadBytes(5)
                If max = &HFFFF Then Return Txt(t, Plp(r))
                Dim n = r.ReadUInt16()
                Return Txt(t, If(n = &HFFFF, Nothing, r.ReadBytes(n)))
            Case &H22, &H23, &H63 ' IMAGE TEXT NTEXT
                r.ReadInt32()
                If t <> &H22 Then r.ReadBytes(5)
                Dim n = r.ReadInt32()
                Return Txt(t, If(n = -1, Nothing, r.ReadBytes(n)))
        End Select
        ' Parameter types outside the cases above, such as uniqueidentifier, date or datetime2,
        ' end the call with error 8016 in this stub; SQL Server accepts them.
        Throw New SqlError(8016, $"The parameter type 0x{t:X2} is not supported.")
    End Function

    Function Plp(r As BinaryReader) As Byte()
        If r.ReadUInt64() = UInt64.MaxValue Then Return Nothing
        Dim ms As New MemoryStream
        Do
            Dim n = r.ReadInt32()
            If n = 0 Then Return ms.ToArray()
            ms.Write(r.ReadBytes(n))
        Loop
    End Function

    Function Txt(t As Byte, b As Byte()) As Object
        If b Is Nothing Then Return Nothing
        If t = &HE7 OrElse t = &HEF OrElse t = &H63 Then Return Encoding.Unicode.GetString(b)
        If t = &HA7 OrElse t = &HAF OrElse t = &H23 Then Return Win1252().GetString(b)
        Return b
    End Function
End Module

' The token stream of one reply.
Class Tokens
    ReadOnly ms As New MemoryStream
    ReadOnly w As New BinaryWriter(ms)

    Function ToArray() As Byte()
        Return ms.ToArray()
    End Function
    Sub B(x As Byte)
        w.Write(x)
    End Sub
    Sub U16(x As Integer)
        w.Write(CUShort(x))
    End Sub
    Sub I32(x As Integer)
        w.Write(x)
    End Sub
    Sub Bytes(x As Byte())
        w.Write(x)
    End Sub
    Sub BVar(s As String)
        B(CByte(s.Length)) : Bytes(Encoding.Unicode.GetBytes(s))
    End Sub

    Sub Done(tok As Byte, status As Integer, cmd As Integer, count As Long)
        B(tok) : U16(status) : U16(Math.Max(cmd, 0)) : w.Write(Math.Max(count, 0))
    End Sub

    Sub Env(type As Byte, nv As String, ov As String)
        B(&HE3) : U16(3 + 2 * (nv.Length + ov.Length)) : B(type) : BVar(nv) : BVar(ov)
    End Sub

    Sub Err(e As SqlError)
        Const Srv = "QC"
        B(&HAA) : U16(4 + 1 + 1 + 2 + 2 * e.Message.Length + 1 + 2 * Srv.Length + 1 + 4)
        ' The error's state and line number are always 1 and the server name is fixed here, while
        ' SQL Server reports the real state, line and instance name.
        I32(e.Number) : B(1) : B(e.Cls) : U16(e.Message.Length) : Bytes(Encoding.Unicode.GetBytes(e.Message)) : BVar(Srv) : BVar("") : I32(1)
    End Sub

    Sub Meta(r As Result)
        B(&H81) : U16(r.Names.Length)
        For k = 0 To r.Names.Length - 1
            ' Every column gets user type 0 and only the nullable flag, and strings and binaries
            ' are always described as nvarchar(max) and varbinary(max), whatever the column's
            ' declared type; SQL Server reports the declared type, length and flags.
            I32(0) : U16(1)
            Select Case r.Types(k)
                Case "i1", "i2", "i4", "i8" : B(&H26) : B(CByte(r.Types(k).Substring(1)))
                Case "bit" : B(&H68) : B(1)
                Case "f" : B(&H6D) : B(8)
                Case "dt" : B(&H6F) : B(8)
                Case "s" : B(&HE7) : U16(&HFFFF) : Bytes({9, 4, &HD0, 0, &H34})
                Case Else : B(&HA5) : U16(&HFFFF)
            End Select
            BVar(r.Names(k))
        Next
    End Sub

    Sub Row(r As Result, row As Object())
        B(&HD1)
        For k = 0 To row.Length - 1
            Dim t = r.Types(k), v = row(k)
            If t = "s" OrElse t = "b" Then
                If v Is Nothing Then w.Write(ULong.MaxValue) : Continue For
                Dim d As Byte() = If(t = "b", ToBin(v), Encoding.Unicode.GetBytes(If(TypeOf v Is Byte(), Win1252().GetString(CType(v, Byte())), Convert.ToString(v, Inv))))
                w.Write(CLng(d.Length))
                If d.Length > 0 Then I32(d.Length) : Bytes(d)
                I32(0)
            ElseIf v Is Nothing Then
                B(0)
            ElseIf t = "f" Then
                B(8) : w.Write(Convert.ToDouble(v, Inv))
            ElseIf t = "dt" Then
                Dim d = ToDate(v).Value, days = (d.Date - New Date(1900, 1, 1)).Days, ticks = CLng(Math.Round(d.TimeOfDay.Ticks / 10000.0 * 0.3))
                If ticks >= 25920000 Then days += 1 : ticks = 0
                B(8) : I32(days) : I32(CInt(ticks))
            ElseIf t = "bit" Then
                B(1) : B(If(Convert.ToInt64(v, Inv) <> 0, 1, 0))
            Else
                Dim n = CInt(t.Substring(1)), x = Convert.ToInt64(v, Inv)
                B(n)
                If n = 1 Then B(CByte(x)) Else If n = 2 Then w.Write(CShort(x)) Else If n = 4 Then I32(CInt(x)) Else w.Write(x)
            End If
        Next
    End Sub
End Class
