' Downloads a server list as text and mirrors it into the Servers table of the database at
' connectionString. If the first address yields nothing, a second one is tried. The first line of
' the list is a stamp compared with Config.LastServerUpdate, so an unchanged list causes no
' database work. Each later line that begins with a colon carries a numeric ZID and a run of
' "||"-terminated fields; Check_Servers makes sure a row with that ZID exists and then fills it
' with a single UPDATE, using parameters made by AddTextParameter. Once at least three entries
' were recognised, every stored server with a positive ZID that is missing from the list is passed
' to Remove_Server.
Imports DevExpress.Data
Imports DevExpress.Utils.Drawing

Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Deployment.Application
Imports System.Drawing.Printing

Namespace QC3x
Partial Public Class Start
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' One connection and one command are reused for every SELECT, INSERT, UPDATE and the final
    ''' reader. Each step opens the connection and closes it again before the next step opens it.
    ''' </summary>
    Private Sub Check_Servers()
        Dim cn As New System.Data.SqlClient.SqlConnection(connectionString)
        Dim cmd As SqlCommand = New SqlCommand("", cn)
        Dim indx As Integer
        Dim InxID As Integer
        Dim ende As Integer
        Dim gesh As Integer
        Dim StrZ As String
        Dim Test As String = ""

        Dim irs As SqlDataReader
        ' From here on, a failing statement is skipped and execution goes on with the next line.
        ' Failures are noticed only where Err.Number is tested, which happens after the id parse,
        ' before the UPDATE and after it.
        On Error Resume Next

        ' DL2 is handed Test to fill. Only when Test is still empty afterwards is the second
        ' address tried.
        DL2("https://servers-a.example/servers.txt", Test)
        If Test = "" Then DL2("https://servers-b.example/servers.txt", Test)
        Dim lines() As String
        ' Splitting on LF makes lines(0) the stamp and lines(1) onward the entries. An empty
        ' download yields one empty element, so the loop below does not run and the removal pass
        ' is skipped because Gefunden stays 0.
        lines = Split(Test, vbLf, -1, CompareMethod.Text)
        indx = lines.GetUpperBound(0)
        If lines(0) = Config.LastServerUpdate Then Exit Sub
        ' The stamp is saved before any entry is applied. An entry whose UPDATE fails clears it
        ' again; other entries that fail below are not retried until the header line changes.
        Config.LastServerUpdate = lines(0)
        save_Configfile()
        Dim Gefunden As Integer = 0
        Dim i As Integer
        Dim S As String
        For i = 1 To lines.GetUpperBound(0)
            S = lines(i)
            ' Only lines that start with a colon are entries. Everything else after the stamp line
            ' is ignored here and again in the removal pass.
            If Mid(S, 1, 1) = ":" Then
                ' The ZID lies between the leading colon and the second colon. For
                ' ":12:Alpha||..." InStr returns 4, so Mid(S, 2, 2) gives "12". When there is no
                ' second colon, InStr returns 0, which equals Nothing for an Integer, and the line
                ' is skipped.
                indx = InStr(2, S, ":", CompareMethod.Text)
                If indx = Nothing Then Continue For
                ' The error state is cleared before the conversion so that a non-numeric ZID can
                ' be detected on its own. Such a line is skipped without touching the database.
                Err.Clear()
                InxID = CInt(Mid(S, 2, indx - 2))
                If Err.Number <> 0 Then Continue For
                Gefunden += 1
                Dim ROW As QCDataSet.ServersRow = QCDataSet.Servers.Select("ZID=" & InxID)(0)
                cmd.CommandText = "SELECT * FROM Servers WHERE ZID=" & InxID
                cn.Open()
                ' indx is reset first so that 0 remains when the query fails. ExecuteScalar
                ' returns the first column of the first row, or Nothing when no row matches, and
                ' CInt(Nothing) is 0. In both cases the INSERT below runs.
                indx = 0
                indx = CInt(cmd.ExecuteScalar)
                cn.Close()
                If indx = 0 Then
                    ' The new row carries only its ZID. All other columns are filled by the UPDATE
                    ' built next.
                    cmd.CommandText = "INSERT Servers (ZID) VALUES (" & InxID & ")"
                    cn.Open()
                    indx = cmd.ExecuteNonQuery
                    cn.Close()
                End If

                ' Errors from the existence check are discarded here. From this point, any parse
                ' or conversion failure in the entry leaves Err.Number set, and that blocks the
                ' UPDATE at the end.
                Err.Clear()
                ' Clearing the parameters restarts their numbering at @p0 for each entry. Without
                ' it, names would keep counting up from the entry before.
                cmd.Parameters.Clear()
                cmd.CommandText = "UPDATE Servers SET "
                Dim ii As Int16 = 1
                Dim sl As Int16
                ' Parsing walks the line with two positions: ii is the start of the current field
                ' and sl is the position of the "||" that ends it. After a field is read, ii moves
                ' to sl + 2. For ":12:Alpha||", ii starts at 5, sl is 10, Mid(S, 5, 5) is "Alpha"
                ' and ii becomes 12. A missing "||" makes sl 0, so the length is negative, Mid
                ' raises an error and the UPDATE is not run.
                sl = InStr(2, S, ":", CompareMethod.Text)
                ii = sl + 1
                sl = InStr(ii, S, "||", CompareMethod.Text)
                cmd.CommandText = cmd.CommandText & "Name=" & AddTextParameter(cmd, Mid(S, ii, sl - ii)) & ","
                ' The server name is kept aside for the success log message.
                StrZ = Mid(S, ii, sl - ii)
                ii = sl + 2
                sl = InStr(ii, S, "||", CompareMethod.Text)
                cmd.CommandText = cmd.CommandText & "URL=" & AddTextParameter(cmd, Mid(S, ii, sl - ii)) & ","
                ii = sl + 2
                sl = InStr(ii, S, "||", CompareMethod.Text)
                cmd.CommandText = cmd.CommandText & "Comment=" & AddTextParameter(cmd, Mid(S, ii, sl - ii)) & ","
                ii = sl + 2
                sl = InStr(ii, S, "||", CompareMethod.Text)
                cmd.CommandText = cmd.CommandText & "Thousand=" & AddTextParameter(cmd, Mid(S, ii, sl - ii)) & ","
                ii = sl + 2
                sl = InStr(ii, S, "||", CompareMethod.Text)
                cmd.CommandText = cmd.CommandText & "Decimal=" & AddTextParameter(cmd, Mid(S, ii, sl - ii)) & ","
                ' The field between Decimal and conv is stepped over without being written to the
                ' table.
                ii = sl + 2
                sl = InStr(ii, S, "||", CompareMethod.Text)
                ii = sl + 2
                sl = InStr(ii, S, "||", CompareMethod.Text)
                ' Numeric fields go through CInt and are written into the SQL text as digits
                ' rather than as parameters. Text that is not a number raises an error and
                ' suppresses the UPDATE.
                cmd.CommandText = cmd.CommandText & "conv=" & CInt(Mid(S, ii, sl - ii)).ToString & ","
                ii = sl + 2
                sl = InStr(ii, S, "||", CompareMethod.Text)
                cmd.CommandText = cmd.CommandText & "String1=" & AddTextParameter(cmd, Mid(S, ii, sl - ii)) & ","
                ii = sl + 2
                sl = InStr(ii, S, "||", CompareMethod.Text)
                cmd.CommandText = cmd.CommandText & "String2=" & AddTextParameter(cmd, Mid(S, ii, sl - ii)) & ","
                ii = sl + 2
                sl = InStr(ii, S, "||", CompareMethod.Text)
                cmd.CommandText = cmd.CommandText & "String3=" & AddTextParameter(cmd, Mid(S, ii, sl - ii)) & ","
                If Mid(S, 1, 1) = ":" Then
                    ii = sl + 2
                    sl = InStr(ii, S, "||", CompareMethod.Text)
                    cmd.CommandText = cmd.CommandText & "String4=" & AddTextParameter(cmd, Mid(S, ii, sl - ii)) & ","
                Else
                    cmd.CommandText = cmd.CommandText & "String4='',"
                End If
                ii = sl + 2
                sl = InStr(ii, S, "||", CompareMethod.Text)
                cmd.CommandText = cmd.CommandText & "Html=" & CInt(Mid(S, ii, sl - ii)) & ","
                ii = sl + 2
                sl = InStr(ii, S, "||", CompareMethod.Text)
                cmd.CommandText = cmd.CommandText & "Number=" & CInt(Mid(S, ii, sl - ii)) & ","

                ' Datadir
                ii = sl + 2
                ' Each of the ten sections that follow (dd, dm, dy, th, tm, Vol, Open, Close,
                ' High, Low) has the same six fields as the block above: three text fields,
                ' String4, then Html and Number as integers. Together with the seven leading
                ' fields and the first six-field block, an entry holds 73 "||"-terminated fields
                ' after its ZID.
                sl = InStr(ii, S, "||", CompareMethod.Text)
                cmd.CommandText = cmd.CommandText & "dd_String1=" & AddTextParameter(cmd, Mid(S, ii, sl - ii)) & ","
                ii = sl + 2
                sl = InStr(ii, S, "||", CompareMethod.Text)
                cmd.CommandText = cmd.CommandText & "dd_String2=" & AddTextParameter(cmd, Mid(S, ii, sl - ii)) & ","
                ii = sl + 2
                sl = InStr(ii, S, "||", CompareMethod.Text)
                cmd.CommandText = cmd.CommandText & "dd_String3=" & AddTextParameter(cmd, Mid(S, ii, sl - ii)) & ","
                If Mid(S, 1, 1) = ":" Then
                    ii = sl + 2
                    sl = InStr(ii, S, "||", CompareMethod.Text)
                    cmd.CommandText = cmd.CommandText & "dd_String4=" & AddTextParameter(cmd, Mid(S, ii, sl - ii)) & ","
                Else
                    cmd.CommandText = cmd.CommandText & "dd_String4='',"
                End If
                ii = sl + 2
                sl = InStr(ii, S, "||", CompareMethod.Text)
                cmd.CommandText = cmd.CommandText & "dd_Html=" & CInt(Mid(S, ii, sl - ii)) & ","
                ii = sl + 2
                sl = InStr(ii, S, "||", CompareMethod.Text)
                cmd.CommandText = cmd.CommandText & "dd_Number=" & CInt(Mid(S, ii, sl - ii)) & ","

                ' Datamonth
                ii = sl + 2
                sl = InStr(ii, S, "||", CompareMethod.Text)
                cmd.CommandText = cmd.CommandText & "dm_String1=" & AddTextParameter(cmd, Mid(S, ii, sl - ii)) & ","
                ii = sl + 2
                sl = InStr(ii, S, "||", CompareMethod.Text)
                cmd.CommandText = cmd.CommandText & "dm_String2=" & AddTextParameter(cmd, Mid(S, ii, sl - ii)) & ","
                ii = sl + 2
                sl = InStr(ii, S, "||", CompareMethod.Text)
                cmd.CommandText = cmd.CommandText & "dm_String3=" & AddTextParameter(cmd, Mid(S, ii, sl - ii)) & ","
                If Mid(S, 1, 1) = ":" Then
                    ii = sl + 2
                    sl = InStr(ii, S, "||", CompareMethod.Text)
                    cmd.CommandText = cmd.CommandText & "dm_String4=" & AddTextParameter(cmd, Mid(S, ii, sl - ii)) & ","
                Else
                    cmd.CommandText = cmd.CommandText & "dm_String4='',"
                End If
                ii = sl + 2
                sl = InStr(ii, S, "||", CompareMethod.Text)
                cmd.CommandText = cmd.CommandText & "dm_Html=" & CInt(Mid(S, ii, sl - ii)) & ","
                ii = sl + 2
                sl = InStr(ii, S, "||", CompareMethod.Text)
                cmd.CommandText = cmd.CommandText & "dm_Number=" & CInt(Mid(S, ii, sl - ii)) & ","

                ' Datayear
                ii = sl + 2
                sl = InStr(ii, S, "||", CompareMethod.Text)
                cmd.CommandText = cmd.CommandText & "dy_String1=" & AddTextParameter(cmd, Mid(S, ii, sl - ii)) & ","
                ii = sl + 2
                sl = InStr(ii, S, "||", CompareMethod.Text)
                cmd.CommandText = cmd.CommandText & "dy_String2=" & AddTextParameter(cmd, Mid(S, ii, sl - ii)) & ","
                ii = sl + 2
                sl = InStr(ii, S, "||", CompareMethod.Text)
                cmd.CommandText = cmd.CommandText & "dy_String3=" & AddTextParameter(cmd, Mid(S, ii, sl - ii)) & ","
                If Mid(S, 1, 1) = ":" Then
                    ii = sl + 2
                    sl = InStr(ii, S, "||", CompareMethod.Text)
                    cmd.CommandText = cmd.CommandText & "dy_String4=" & AddTextParameter(cmd, Mid(S, ii, sl - ii)) & ","
                Else
                    cmd.CommandText = cmd.CommandText & "dy_String4='',"
                End If
                ii = sl + 2
                sl = InStr(ii, S, "||", CompareMethod.Text)
                cmd.CommandText = cmd.CommandText & "dy_Html=" & CInt(Mid(S, ii, sl - ii)) & ","
                ii = sl + 2
                sl = InStr(ii, S, "||", CompareMethod.Text)
                cmd.CommandText = cmd.CommandText & "dy_Number=" & CInt(Mid(S, ii, sl - ii)) & ","

                ' Thousands
                ii = sl + 2
                sl = InStr(ii, S, "||", CompareMethod.Text)
                cmd.CommandText = cmd.CommandText & "th_String1=" & AddTextParameter(cmd, Mid(S, ii, sl - ii)) & ","
                ii = sl + 2
                sl = InStr(ii, S, "||", CompareMethod.Text)
                cmd.CommandText = cmd.CommandText & "th_String2=" & AddTextParameter(cmd, Mid(S, ii, sl - ii)) & ","
                ii = sl + 2
                sl = InStr(ii, S, "||", CompareMethod.Text)
                cmd.CommandText = cmd.CommandText & "th_String3=" & AddTextParameter(cmd, Mid(S, ii, sl - ii)) & ","
                If Mid(S, 1, 1) = ":" Then
                    ii = sl + 2
                    sl = InStr(ii, S, "||", CompareMethod.Text)
                    cmd.CommandText = cmd.CommandText & "th_String4=" & AddTextParameter(cmd, Mid(S, ii, sl - ii)) & ","
                Else
                    cmd.CommandText = cmd.CommandText & "th_String4='',"
                End If
                ii = sl + 2
                sl = InStr(ii, S, "||", CompareMethod.Text)
                cmd.CommandText = cmd.CommandText & "th_Html=" & CInt(Mid(S, ii, sl - ii)) & ","
                ii = sl + 2
                sl = InStr(ii, S, "||", CompareMethod.Text)
                cmd.CommandText = cmd.CommandText & "th_Number=" & CInt(Mid(S, ii, sl - ii)) & ","

                ' Timemonth
                ii = sl + 2
                sl = InStr(ii, S, "||", CompareMethod.Text)
                cmd.CommandText = cmd.CommandText & "tm_String1=" & AddTextParameter(cmd, Mid(S, ii, sl - ii)) & ","
                ii = sl + 2
                sl = InStr(ii, S, "||", CompareMethod.Text)
                cmd.CommandText = cmd.CommandText & "tm_String2=" & AddTextParameter(cmd, Mid(S, ii, sl - ii)) & ","
                ii = sl + 2
                sl = InStr(ii, S, "||", CompareMethod.Text)
                cmd.CommandText = cmd.CommandText & "tm_String3=" & AddTextParameter(cmd, Mid(S, ii, sl - ii)) & ","
                If Mid(S, 1, 1) = ":" Then
                    ii = sl + 2
                    sl = InStr(ii, S, "||", CompareMethod.Text)
                    cmd.CommandText = cmd.CommandText & "tm_String4=" & AddTextParameter(cmd, Mid(S, ii, sl - ii)) & ","
                Else
                    cmd.CommandText = cmd.CommandText & "tm_String4='',"
                End If
                ii = sl + 2
                sl = InStr(ii, S, "||", CompareMethod.Text)
                cmd.CommandText = cmd.CommandText & "tm_Html=" & CInt(Mid(S, ii, sl - ii)) & ","
                ii = sl + 2
                sl = InStr(ii, S, "||", CompareMethod.Text)
                cmd.CommandText = cmd.CommandText & "tm_Number=" & CInt(Mid(S, ii, sl - ii)) & ","

                ' Vol/Open/Close/High/Low
                ii = sl + 2
                sl = InStr(ii, S, "||", CompareMethod.Text)
                cmd.CommandText = cmd.CommandText & "Vol_String1=" & AddTextParameter(cmd, Mid(S, ii, sl - ii)) & ","
                ii = sl + 2
                sl = InStr(ii, S, "||", CompareMethod.Text)
                cmd.CommandText = cmd.CommandText & "Vol_String2=" & AddTextParameter(cmd, Mid(S, ii, sl - ii)) & ","
                ii = sl + 2
                sl = InStr(ii, S, "||", CompareMethod.Text)
                cmd.CommandText = cmd.CommandText & "Vol_String3=" & AddTextParameter(cmd, Mid(S, ii, sl - ii)) & ","
                If Mid(S, 1, 1) = ":" Then
                    ii = sl + 2
                    sl = InStr(ii, S, "||", CompareMethod.Text)
                    cmd.CommandText = cmd.CommandText & "Vol_String4=" & AddTextParameter(cmd, Mid(S, ii, sl - ii)) & ","
                Else
                    cmd.CommandText = cmd.CommandText & "Vol_String4='',"
                End If
                ii = sl + 2
                sl = InStr(ii, S, "||", CompareMethod.Text)
                cmd.CommandText = cmd.CommandText & "Vol_Html=" & CInt(Mid(S, ii, sl - ii)) & ","
                ii = sl + 2
                sl = InStr(ii, S, "||", CompareMethod.Text)
                cmd.CommandText = cmd.CommandText & "Vol_Number=" & CInt(Mid(S, ii, sl - ii)) & ","
                ii = sl + 2
                sl = InStr(ii, S, "||", CompareMethod.Text)
                cmd.CommandText = cmd.CommandText & "Open_String1=" & AddTextParameter(cmd, Mid(S, ii, sl - ii)) & ","
                ii = sl + 2
                sl = InStr(ii, S, "||", CompareMethod.Text)
                cmd.CommandText = cmd.CommandText & "Open_string2=" & AddTextParameter(cmd, Mid(S, ii, sl - ii)) & ","
                ii = sl + 2
                sl = InStr(ii, S, "||", CompareMethod.Text)
                cmd.CommandText = cmd.CommandText & "Open_String3=" & AddTextParameter(cmd, Mid(S, ii, sl - ii)) & ","
                If Mid(S, 1, 1) = ":" Then
                    ii = sl + 2
                    sl = InStr(ii, S, "||", CompareMethod.Text)
                    cmd.CommandText = cmd.CommandText & "Open_String4=" & AddTextParameter(cmd, Mid(S, ii, sl - ii)) & ","
                Else
                    cmd.CommandText = cmd.CommandText & "Open_String4='',"
                End If
                ii = sl + 2
                sl = InStr(ii, S, "||", CompareMethod.Text)
                cmd.CommandText = cmd.CommandText & "Open_Html=" & CInt(Mid(S, ii, sl - ii)) & ","
                ii = sl + 2
                sl = InStr(ii, S, "||", CompareMethod.Text)
                cmd.CommandText = cmd.CommandText & "Open_Number=" & CInt(Mid(S, ii, sl - ii)) & ","

                ii = sl + 2
                sl = InStr(ii, S, "||", CompareMethod.Text)
                cmd.CommandText = cmd.CommandText & "Close_String1=" & AddTextParameter(cmd, Mid(S, ii, sl - ii)) & ","
                ii = sl + 2
                sl = InStr(ii, S, "||", CompareMethod.Text)
                cmd.CommandText = cmd.CommandText & "Close_String2=" & AddTextParameter(cmd, Mid(S, ii, sl - ii)) & ","
                ii = sl + 2
                sl = InStr(ii, S, "||", CompareMethod.Text)
                cmd.CommandText = cmd.CommandText & "Close_String3=" & AddTextParameter(cmd, Mid(S, ii, sl - ii)) & ","
                If Mid(S, 1, 1) = ":" Then
                    ii = sl + 2
                    sl = InStr(ii, S, "||", CompareMethod.Text)
                    cmd.CommandText = cmd.CommandText & "Close_String4=" & AddTextParameter(cmd, Mid(S, ii, sl - ii)) & ","
                Else
                    cmd.CommandText = cmd.CommandText & "Close_String4='',"
                End If
                ii = sl + 2
                sl = InStr(ii, S, "||", CompareMethod.Text)
                cmd.CommandText = cmd.CommandText & "Close_Html=" & CInt(Mid(S, ii, sl - ii)) & ","
                ii = sl + 2
                sl = InStr(ii, S, "||", CompareMethod.Text)
                cmd.CommandText = cmd.CommandText & "Close_Number=" & CInt(Mid(S, ii, sl - ii)) & ","

                ii = sl + 2
                sl = InStr(ii, S, "||", CompareMethod.Text)
                cmd.CommandText = cmd.CommandText & "High_String1=" & AddTextParameter(cmd, Mid(S, ii, sl - ii)) & ","
                ii = sl + 2
                sl = InStr(ii, S, "||", CompareMethod.Text)
                cmd.CommandText = cmd.CommandText & "High_String2=" & AddTextParameter(cmd, Mid(S, ii, sl - ii)) & ","
                ii = sl + 2
                sl = InStr(ii, S, "||", CompareMethod.Text)
                cmd.CommandText = cmd.CommandText & "High_String3=" & AddTextParameter(cmd, Mid(S, ii, sl - ii)) & ","
                If Mid(S, 1, 1) = ":" Then
                    ii = sl + 2
                    sl = InStr(ii, S, "||", CompareMethod.Text)
                    cmd.CommandText = cmd.CommandText & "High_String4=" & AddTextParameter(cmd, Mid(S, ii, sl - ii)) & ","
                Else
                    cmd.CommandText = cmd.CommandText & "High_String4='',"
                End If
                ii = sl + 2
                sl = InStr(ii, S, "||", CompareMethod.Text)
                cmd.CommandText = cmd.CommandText & "High_Html=" & CInt(Mid(S, ii, sl - ii)) & ","
                ii = sl + 2
                sl = InStr(ii, S, "||", CompareMethod.Text)
                cmd.CommandText = cmd.CommandText & "High_Number=" & CInt(Mid(S, ii, sl - ii)) & ","

                ii = sl + 2
                sl = InStr(ii, S, "||", CompareMethod.Text)
                cmd.CommandText = cmd.CommandText & "Low_String1=" & AddTextParameter(cmd, Mid(S, ii, sl - ii)) & ","
                ii = sl + 2
                sl = InStr(ii, S, "||", CompareMethod.Text)
                cmd.CommandText = cmd.CommandText & "Low_String2=" & AddTextParameter(cmd, Mid(S, ii, sl - ii)) & ","
                ii = sl + 2
                sl = InStr(ii, S, "||", CompareMethod.Text)
                cmd.CommandText = cmd.CommandText & "Low_String3=" & AddTextParameter(cmd, Mid(S, ii, sl - ii)) & ","
                If Mid(S, 1, 1) = ":" Then
                    ii = sl + 2
                    sl = InStr(ii, S, "||", CompareMethod.Text)
                    cmd.CommandText = cmd.CommandText & "Low_String4=" & AddTextParameter(cmd, Mid(S, ii, sl - ii)) & ","
                Else
                    cmd.CommandText = cmd.CommandText & "Low_String4='',"
                End If
                ii = sl + 2
                sl = InStr(ii, S, "||", CompareMethod.Text)
                cmd.CommandText = cmd.CommandText & "Low_Html=" & CInt(Mid(S, ii, sl - ii)) & ","
                ii = sl + 2
                sl = InStr(ii, S, "||", CompareMethod.Text)
                ' The last assignment ends without a comma because the WHERE clause follows it
                ' directly.
                cmd.CommandText = cmd.CommandText & "Low_Number=" & CInt(Mid(S, ii, sl - ii)) & ""
                ii = sl + 2
                ' After the final "||", the entry must end with "__". Otherwise it is logged and
                ' skipped; a row inserted above for a new ZID then keeps only its ZID.
                If Mid(S, ii, 2) <> "__" Then
                    LogErr(q(116))
                    Continue For
                End If

                ' The WHERE clause is added only after the terminator check has passed. The ZID is
                ' an Integer, so it is inlined as digits.
                cmd.CommandText = cmd.CommandText & " WHERE ZID=" & InxID
                ' Err.Number is still 0 only if every Mid, InStr and CInt since the Clear
                ' succeeded.
                If Err.Number = 0 Then
                    cn.Open()
                    indx = cmd.ExecuteNonQuery
                    cn.Close()
                End If
                ' This also catches an error raised by the UPDATE itself. Clearing and saving the
                ' stamp makes the next call process the whole list again, even when the stamp line
                ' has not changed.
                If Err.Number <> 0 Then
                    LogErr(q(116))
                    Config.LastServerUpdate = ""
                    save_Configfile()
                    Continue For
                End If
                Log(q(77) & " " & StrZ & " " & q(117))
            End If
        Next
        ' With fewer than three recognised entries the removal pass is skipped. A short or empty
        ' download therefore never deletes stored servers.
        If Gefunden < 3 Then Exit Sub
        ' Nun alle überprüfen wer nicht mehr in der List ist:
        cmd.CommandText = "Select ServerId,ZID,Name from Servers WHERE ZID>0"
        ' Only servers with ZID > 0 are compared against the list. Rows with ZID 0 or below are
        ' never handed to Remove_Server.
        cn.Open()
        irs = cmd.ExecuteReader()
        ' If ExecuteReader failed, irs is still Nothing here. The connection is closed and nothing
        ' is removed.
        If irs Is Nothing Then
            cn.Close()
            Exit Sub
        End If
        Dim Gefunden_In_Liste As Integer
        Do While irs.Read()
            Gefunden_In_Liste = 0
            StrZ = ""
            ' The columns are read by position in the order of the SELECT: ServerId, ZID, Name.
            ende = CInt(irs.GetValue(0)) ' ServerID
            InxID = CInt(irs.GetValue(1)) ' ZID
            StrZ = CStr(irs.GetValue(2)) ' Serername
            ' Every list line is scanned again for each stored server, parsing its ZID the same
            ' way as in the update loop. The work grows with stored servers times list lines.
            For i = 1 To lines.GetUpperBound(0)
                S = lines(i)
                If Mid(S, 1, 1) = ":" Then
                    indx = InStr(2, S, ":", CompareMethod.Text)
                    If indx = Nothing Then Continue For
                    gesh = CInt(Mid(S, 2, indx - 2))
                    If InxID = gesh Then Gefunden_In_Liste = InxID
                End If
            Next
            ' A stored ZID that matched no list entry leaves Gefunden_In_Liste at 0. Remove_Server
            ' then receives that ZID, the ServerId and the name.
            If Gefunden_In_Liste = 0 Then Remove_Server(InxID, ende, StrZ)
        Loop
        irs.Close()
        cn.Close()
    End Sub

    Private Function AddTextParameter(cmd As SqlCommand, value As String) As String
        Dim name As String = "@p" & cmd.Parameters.Count.ToString()
        cmd.Parameters.AddWithValue(name, If(value, String.Empty))
        Return name
    End Function

End Class
End Namespace
