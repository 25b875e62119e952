' Reads a quote file line by line, turns each line into a HistType quote and stores it through
' saveQuote, using one of four line formats, header/footer counts and file paths chosen by
' Config.importtype. Import runs as a single pass inside Do ... Loop While 0, so each Exit Do
' jumps straight to the shared cleanup that reloads tables, closes files and ends the wait state
' begun by Start.WaitOn. ImportMode picks the target: "0" writes each line to the item focused in
' Start.GridView1, "1" matches lines to existing items by WKN, ISIN or ticker, and "2" creates a
' new depot and fills it, inserting items that are not found. Parse problems are logged per line
' and that line is skipped, while file-open, line-count and depot errors abort the whole import.
Imports System.Data.SqlClient
Imports QC3x.Subs
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraTab
Imports DevExpress.Data
Imports DevExpress.XtraCharts
Imports DevExpress.XtraPrinting
Imports System.Management
Imports DevExpress.Utils
Imports DevExpress.Skins
Imports System.Deployment.Application
Imports DevExpress.XtraBars
Imports System.ComponentModel

Namespace QC3x
Partial Public Class Configform
    Inherits DevExpress.XtraEditors.XtraForm

#Disable Warning BC42105 ' Function doesn't return a value on all code paths

#Disable Warning BC42105 ' Function doesn't return a value on all code paths


    Sub Import(ImportMode As String)

        ' One connection and one command serve both the depot creation in mode "2" and each item
        ' insert; the connection is opened just before each use and closed again in the Finally
        ' blocks.
        Dim conn As New SqlClient.SqlConnection(connectionString)
        Dim sqlcmd As New SqlClient.SqlCommand("", conn)

        Dim rsID As Integer
        Dim newID As Integer
        Dim key As String
        Dim fieldValue As String
        Dim sqlString As String = ""
        Dim errorString As String = ""

        ' Filled by format_Split with the format's tokens; the parser reads indexes 1 to
        ' numberOfSplitstrings.
        Dim splitstring(99) As String
        Start.WaitOn()
        Dim numberOfSplitstrings As Byte
        Dim header As Integer
        Dim footer As Integer

        ' Quote for the current line; it is reset at the start of each line, so nothing from a
        ' skipped line carries over.
        Dim QuoteValue As HistType
        Dim fp As Integer
        Dim PathSize As Integer
        Dim Position As Integer
        Dim DepotID As Integer
        Dim test As Object
        Dim vcolon As Integer = 0
        Dim Hour As Byte
        Dim Minute As Byte
        Dim Month As Byte
        Dim datefound As Boolean
        Dim timefound As Boolean
        Dim item As QCDataSet.ItemsRow
        Dim nocheck As Boolean
        Dim I As Integer


        Dim spos As Integer


        Dim linedata As String
        ' Starts as the temp file path so the Kill below deletes that file; the Select then
        ' replaces it with the configured import file.
        Dim file_name As String = file_Tmp

        Dim I1 As Integer
        Dim I2 As Integer
        Dim n1 As Integer
        ' Loop While 0 makes this body run exactly once; it exists so that Exit Do can leave from
        ' any failure point and still reach the cleanup after the loop.
        Do
            Try
                ' Errors are swallowed, so a missing temp file does not stop the import.
                Kill(file_name)
            Catch ex As Exception
            End Try


            sqlString = ""
            ' Each import type supplies its own format string, header and footer line counts, and
            ' file; an importtype outside 0 to 3 leaves sqlString empty and file_name at the temp
            ' path.
            Select Case Config.importtype
                Case 0
                    sqlString = Config.importformat0
                    header = Config.importHeader0
                    footer = Config.importFooter0
                    file_name = Config.importfile1
                Case 1
                    sqlString = Config.importformat1
                    header = Config.importHeader1
                    footer = Config.importFooter1
                    file_name = Config.importfile2
                Case 2
                    sqlString = Config.importformat2
                    header = Config.importHeader2
                    footer = Config.importFooter2
                    file_name = Config.importfile3
                Case 3
                    sqlString = Config.importformat3
                    header = Config.importHeader3
                    footer = Config.importFooter3
                    file_name = Config.importfile4
            End Select
            My.Application.DoEvents()

            I2 = 1
            fp = FreeFile()
            Try
                FileOpen(fp, file_name, OpenMode.Input)
            Catch ex As Exception
                LogExc(ex)
                Exit Do
            End Try

            ' This first pass only counts lines, so the number of data lines is known for the
            ' progress range and the loop bound before the file is reopened for parsing.
            PathSize = 0
            While Not EOF(fp)
                linedata = LineInput(fp)
                PathSize = PathSize + 1
            End While
            FileClose(fp)
            Log(q(257) + PathSize.ToString)
            ' Example: 12 lines with header 2 and footer 1 leave 9 data lines; a 3-line file
            ' leaves none and the import aborts.
            If PathSize <= header + footer Then
                Subs.LogErr(q(262))
                Exit Do
            End If

            ' Mode "2" creates a depot named 'Import' before any line is read; item matching below
            ' is then limited to items of this depot.
            If ImportMode = 2 Then
                Try
                    conn.Open()
                    sqlcmd.CommandText = "Select Count(DepotID) FROM Depots"
                    test = sqlcmd.ExecuteScalar
                    ' The new depot's Pos is the current depot count plus one, e.g. 4 existing
                    ' depots give Pos 5, and that Pos is used right after to read back the
                    ' generated DepotID.
                    DepotID = test + 1
                    sqlcmd.CommandText = "INSERT Depots (DepotName, Pos) VALUES ('Import', " + DepotID.ToString + ")"
                    test = sqlcmd.ExecuteNonQuery
                    sqlcmd.CommandText = "Select DepotID from Depots WHERE Pos=" & DepotID
                    DepotID = sqlcmd.ExecuteScalar
                    Log(q(3) & " Import " & q(27))
                    LogSQL(test, sqlcmd.CommandText)

                    ' Tables are reloaded so the new depot is present in Start's data set before
                    ' lines are matched against it.
                    Start.Fill_Tables()
                Catch ex As Exception
                    LogExc(ex)
                    Exit Do
                Finally
                    conn.Close()
                End Try
            End If


            fp = FreeFile()
            FileOpen(fp, file_name, OpenMode.Input)
            ' Err is the Visual Basic error object; a non-zero number here records the file name
            ' and error text in errorString and aborts the import.
            If Err.Number <> 0 Then
                errorString = file_name & " (" & Err.Description & ")"
                Exit Do
            End If

            ' Header lines are read and discarded; footer lines are never read, because the data
            ' loop stops after PathSize - header - footer lines.
            For I = 1 To header
                linedata = LineInput(fp)
            Next

            ' Tokens starting with "[&" are field placeholders; every other token is literal text
            ' that must appear at the current position in the line.
            format_Split(sqlString, splitstring, numberOfSplitstrings)
            Prog.Minimum = 1
            Prog.Maximum = PathSize - header - footer

            ' n1 counts data lines only; its value is shown through Start.BarEditItem1, and
            ' DoEvents keeps the form responsive during a long import.
            For n1 = 1 To PathSize - header - footer
                Start.BarEditItem1.EditValue = n1
                Application.DoEvents()

                linedata = LineInput(fp)
                ' Tabs become single spaces, so formats use spaces where the file has tabs.
                linedata = Replace(linedata, vbTab, " ")

                ' Every numeric field starts at -1 and the date at "00:00"; a field the format
                ' does not contain reaches saveQuote with these values.
                With QuoteValue
                    .value = -1
                    .Value_date = "00:00"
                    .volume = -1
                    .Close = -1
                    .Open = -1
                    .High = -1
                    .Low = -1
                End With


                ' Identifiers used to find or create the target item; each stays empty unless the
                ' format has its placeholder, and the matching below ignores empty values.
                Dim wkn As String = ""
                Dim isin As String = ""
                Dim ticker As String = ""
                Dim name As String = ""


                ' Fallback date parts, used only when the line has no [&Date] field; a format with
                ' no date part at all yields 1.1.2000.
                Dim day As Byte = 1
                Dim month0 As Byte = 1
                Dim Year0 As Integer = 2000

                datefound = False
                timefound = False
                ' Cleared per line so that only this line's parse error is logged at NextLine.
                errorString = ""


                ' Position is the 1-based index in linedata where the next token is expected.
                Position = 1
                For I1 = 1 To numberOfSplitstrings
                    ' A placeholder's value runs from Position to where the next token starts, so
                    ' the token after a placeholder acts as its delimiter.
                    If Mid$(splitstring(I1), 1, 2) = "[&" Then
                        If I1 < numberOfSplitstrings Then
                            ' Example: format "[&WKN];[&Quote]" and line "123456;12.5": the next
                            ' token ";" is found at 7, so [&WKN] gets characters 1 to 6, "123456";
                            ' the literal ";" then moves Position to 8 and [&Quote] takes "12.5".
                            spos = InStr(Position, linedata, splitstring(I1 + 1))
                        Else
                            ' For the last token the end is Len + 1 (I2 is 1), so Mid takes
                            ' everything from Position to the end of the line.
                            spos = Len(linedata) + I2
                        End If
                        ' When the delimiter is not found the line is skipped; errorString is
                        ' still empty here, so nothing is logged for it.
                        If spos <= 0 Then GoTo NextLine
                        key = splitstring(I1)
                        fieldValue = Mid$(linedata, Position, spos - Position)
                        ' Position now points at the delimiter, which the literal branch checks
                        ' and steps over on the next token.
                        Position = spos
                        Select Case key
                            Case "[&WKN]"
                                wkn = fieldValue

                            Case "[&ISIN]"
                                isin = fieldValue

                            Case "[&Ticker]"
                                ticker = fieldValue

                            Case "[&Name]"
                                name = fieldValue

                            ' The value is consumed only to advance Position, so a column of no
                            ' interest can be passed over.
                            Case "[&Variable]"
                                'nothing          
                            Case "[&Volume]"
                                ' Each numeric field is converted here; a conversion failure logs
                                ' the key with the raw text and skips the line. CDbl reads the
                                ' decimal separator of the current culture.
                                Try
                                    test = CDbl(fieldValue)
                                    QuoteValue.volume = test
                                Catch ex As Exception
                                    errorString = q(258) + " - " + key + ": " + fieldValue
                                    GoTo NextLine
                                End Try
                            Case "[&Quote]"
                                Try
                                    test = CDbl(fieldValue)
                                    QuoteValue.value = test
                                Catch ex As Exception
                                    errorString = q(258) + " - " + key + ": " + fieldValue
                                    GoTo NextLine
                                End Try

                            ' The .Int and .Frac forms split a number over two fields: .Int stores
                            ' the whole part and .Frac appends its digits after a decimal point.
                            Case "[&Quote.Int]"
                                Try
                                    test = CLng(fieldValue)
                                    QuoteValue.value = test
                                Catch ex As Exception
                                    errorString = q(258) + " - " + key + ": " + fieldValue
                                    GoTo NextLine
                                End Try


                            Case "[&Quote.Frac]"
                                Try
                                    test = CLng(fieldValue)
                                    ' Example: .Int "12" then .Frac "50" gives Str(12) = " 12",
                                    ' then " 12.50", which Val turns into 12.5; Str and Val always
                                    ' use a period. The CLng above only checks that the digits are
                                    ' numeric. Without an .Int field the digits are appended to
                                    ' -1, giving -1.5 for "50".
                                    QuoteValue.value = Val(Str(QuoteValue.value) + "." + fieldValue)
                                Catch ex As Exception
                                    errorString = q(258) + " - " + key + ": " + fieldValue
                                    GoTo NextLine
                                End Try

                            Case "[&Open]"
                                Try
                                    test = CDbl(fieldValue)
                                    QuoteValue.Open = test
                                Catch ex As Exception
                                    errorString = q(258) + " - " + key + ": " + fieldValue
                                    GoTo NextLine
                                End Try

                            Case "[&Open.Int]"
                                Try
                                    test = CLng(fieldValue)
                                    QuoteValue.Open = test
                                Catch ex As Exception
                                    errorString = q(258) + " - " + key + ": " + fieldValue
                                    GoTo NextLine
                                End Try

                            Case "[&Open.Frac]"
                                Try
                                    test = CLng(fieldValue)
                                    QuoteValue.Open = Val(Str(QuoteValue.Open) + "." + fieldValue)
                                Catch ex As Exception
                                    errorString = q(258) + " - " + key + ": " + fieldValue
                                    GoTo NextLine
                                End Try

                            Case "[&Close]"
                                Try
                                    test = CDbl(fieldValue)
                                    QuoteValue.Close = test
                                Catch ex As Exception
                                    errorString = q(258) + " - " + key + ": " + fieldValue
                                    GoTo NextLine
                                End Try

                            Case "[&Close.Int]"
                                Try
                                    test = CLng(fieldValue)
                                    QuoteValue.Close = test
                                Catch ex As Exception
                                    errorString = q(258) + " - " + key + ": " + fieldValue
                                    GoTo NextLine
                                End Try

                            Case "[&Close.Frac]"
                                Try
                                    test = CLng(fieldValue)
                                    QuoteValue.Close = Val(Str(QuoteValue.Close) + "." + fieldValue)
                                Catch ex As Exception
                                    errorString = q(258) + " - " + key + ": " + fieldValue
                                    GoTo NextLine
                                End Try

                            Case "[&High]"
                                Try
                                    test = CDbl(fieldValue)
                                    QuoteValue.High = test
                                Catch ex As Exception
                                    errorString = q(258) + " - " + key + ": " + fieldValue
                                    GoTo NextLine
                                End Try

                            Case "[&High.Int]"
                                Try
                                    test = CLng(fieldValue)
                                    QuoteValue.High = test
                                Catch ex As Exception
                                    errorString = q(258) + " - " + key + ": " + fieldValue
                                    GoTo NextLine
                                End Try

                            Case "[&High.Frac]"
                                Try
                                    test = CLng(fieldValue)
                                    QuoteValue.High = Val(Str(QuoteValue.High) + "." + fieldValue)
                                Catch ex As Exception
                                    errorString = q(258) + " - " + key + ": " + fieldValue
                                    GoTo NextLine
                                End Try

                            Case "[&Low]"
                                Try
                                    test = CDbl(fieldValue)
                                    QuoteValue.Low = test
                                Catch ex As Exception
                                    errorString = q(258) + " - " + key + ": " + fieldValue
                                    GoTo NextLine
                                End Try

                            Case "[&Low.Int]"
                                Try
                                    test = CLng(fieldValue)
                                    QuoteValue.Low = test
                                Catch ex As Exception
                                    errorString = q(258) + " - " + key + ": " + fieldValue
                                    GoTo NextLine
                                End Try


                            Case "[&Low.Frac]"
                                Try
                                    test = CLng(fieldValue)
                                    QuoteValue.Low = Val(Str(QuoteValue.Low) + "." + fieldValue)
                                Catch ex As Exception
                                    errorString = q(258) + " - " + key + ": " + fieldValue
                                    GoTo NextLine
                                End Try

                            ' A full [&Date] replaces the "00:00" default and sets datefound,
                            ' which makes the step after the token loop ignore the separate day,
                            ' month and year parts.
                            Case "[&Date]"
                                Try
                                    test = CDate(fieldValue)
                                    datefound = True
                                    QuoteValue.Value_date = test
                                Catch ex As Exception
                                    errorString = q(258) + " - " + key + ": " + fieldValue
                                    GoTo NextLine
                                End Try


                            Case "[&Date.Day]"
                                Try
                                    test = CByte(fieldValue)
                                    ' CByte already fails outside 0 to 255 and lands in the Catch;
                                    ' this test narrows the day to 1 to 31.
                                    If test <= 0 Or test > 31 Then
                                        errorString = q(258) + " - " + key + ": " + fieldValue
                                        GoTo NextLine
                                    End If
                                    day = test
                                Catch ex As Exception
                                    errorString = q(258) + " - " + key + ": " + fieldValue
                                    GoTo NextLine
                                End Try

                            Case "[&Date.Month]"
                                Try
                                    ' A numeric field gives the month directly and other text
                                    ' gives 0; the English names Jan to Dec below then override
                                    ' it, and anything left at 0 fails the range test that
                                    ' follows.
                                    If IsNumeric(fieldValue) Then Month = fieldValue Else Month = 0
                                Catch ex As Exception
                                    Month = 0
                                End Try
                                Select Case fieldValue
                                    Case "Jan"
                                        Month = 1
                                    Case "Feb"
                                        Month = 2
                                    Case "Mar"
                                        Month = 3
                                    Case "Apr"
                                        Month = 4
                                    Case "May"
                                        Month = 5
                                    Case "Jun"
                                        Month = 6
                                    Case "Jul"
                                        Month = 7
                                    Case "Aug"
                                        Month = 8
                                    Case "Sep"
                                        Month = 9
                                    Case "Oct"
                                        Month = 10
                                    Case "Nov"
                                        Month = 11
                                    Case "Dec"
                                        Month = 12
                                End Select
                                Try
                                    test = Month
                                    If test <= 0 Or test > 12 Then
                                        errorString = q(258) + " - " + key + ": " + fieldValue
                                        GoTo NextLine
                                    End If
                                    month0 = test
                                Catch ex As Exception
                                    errorString = q(258) + " - " + key + ": " + fieldValue
                                    GoTo NextLine
                                End Try

                            ' The year is taken as written, with no range test.
                            Case "[&Date.Year]"
                                Try
                                    test = CInt(fieldValue)
                                    Year0 = test
                                Catch ex As Exception
                                    errorString = q(258) + " - " + key + ": " + fieldValue
                                    GoTo NextLine
                                End Try


                            ' A full [&Time] is appended with a space to the current Value_date,
                            ' so [&Date] before [&Time] in the format yields date then time;
                            ' without [&Date] it follows the "00:00" default.
                            Case "[&Time]"
                                Try
                                    test = CDate(fieldValue)
                                    QuoteValue.Value_date = QuoteValue.Value_date + " " + test
                                Catch ex As Exception
                                    errorString = q(258) + " - " + key + ": " + fieldValue
                                    GoTo NextLine
                                End Try

                            ' Hour 0 to 24 is accepted. Hour and Minute keep their values across
                            ' lines, but they are used only when timefound, which is reset for
                            ' each line.
                            Case "[&Time.Hour]"
                                Try
                                    test = CByte(fieldValue)
                                    Hour = test
                                    timefound = True
                                    If test < 0 Or test > 24 Then
                                        errorString = q(258) + " - " + key + ": " + fieldValue
                                        GoTo NextLine
                                    End If
                                Catch ex As Exception
                                    errorString = q(258) + " - " + key + ": " + fieldValue
                                    GoTo NextLine
                                End Try

                            Case "[&Time.Minute]"
                                Try
                                    test = CByte(fieldValue)
                                    Minute = test
                                    timefound = True
                                    If test < 0 Or test >= 60 Then
                                        errorString = q(258) + " - " + key + ": " + fieldValue
                                        GoTo NextLine
                                    End If
                                Catch ex As Exception
                                    errorString = q(258) + " - " + key + ": " + fieldValue
                                    GoTo NextLine
                                End Try

                            ' A placeholder name not handled above makes the line fail with the
                            ' key logged.
                            Case Else
                                errorString = q(258) + " - " + key
                                GoTo NextLine
                        End Select
                    Else
                        ' Both sides are trimmed, so a literal that differs only in surrounding
                        ' spaces still matches; a mismatch logs both texts and skips the line.
                        If Trim(splitstring(I1)) <> Trim(Mid$(linedata, Position, Len(splitstring(I1)))) Then
                            errorString = q(258) + " - " + Trim(splitstring(I1)) + " <> " + Mid$(linedata, Position, Len(splitstring(I1)))
                            GoTo NextLine
                        Else
                            Position = Position + Len(splitstring(I1))
                        End If

                    End If

                Next I1
                ' Without [&Date], the value becomes the time (or the "00:00" default) followed by
                ' a date built from day.month.year, e.g. hour 9, minute 5 on day 3, month 7, year
                ' 2021 gives "09:05 " plus CDate("3.7.2021"); with [&Date], the separate hour and
                ' minute are appended after it.
                Try
                    If Not datefound Then
                        If timefound Then QuoteValue.Value_date = Format(Hour, "00") + ":" + Format(Minute, "00")
                        QuoteValue.Value_date = QuoteValue.Value_date + " " + CDate(CStr(day) + "." + CStr(month0) + "." + CStr(Year0))
                    ElseIf timefound Then
                        QuoteValue.Value_date = QuoteValue.Value_date + " " + Format(Hour, "00") + ":" + Format(Minute, "00")
                    End If

                Catch ex As Exception
                    ' A failure here, such as CDate rejecting the built date, is logged, but the
                    ' line still goes on to be saved with the Value_date built so far.
                    LogExc(ex)
                End Try

                rsID = 0
                Select Case ImportMode
                    Case CStr(0)
                        ' Mode "0" ignores the identifiers and stores each line on the item of the
                        ' focused grid row; a negative ID skips saving.
                        rsID = Start.GridView1.GetFocusedRowCellValue(Start.colID)
                        If rsID >= 0 Then saveQuote(rsID, QuoteValue)

                    Case CStr(1)
                        ' Mode "1" tests every item, per item preferring WKN over ISIN and ISIN
                        ' over ticker; each matching item receives the quote, and a line matching
                        ' no item is dropped without a log entry.
                        For Each item In Start.QCDataSet.Items
                            If wkn <> "" And wkn = item.WKN Then
                                saveQuote(item.ID, QuoteValue)
                            ElseIf isin <> "" And isin = item.ISIN Then
                                saveQuote(item.ID, QuoteValue)
                            ElseIf ticker <> "" And ticker = item.TICKER Then
                                saveQuote(item.ID, QuoteValue)
                            End If
                        Next

                    Case CStr(2)
                        nocheck = False
                        ' Same matching as mode "1", but only among items of the depot created
                        ' above; nocheck records whether any item matched.
                        For Each item In Start.QCDataSet.Items
                            If item.DepotID = DepotID Then
                                If wkn <> "" And wkn = item.WKN Then
                                    saveQuote(item.ID, QuoteValue)
                                    nocheck = True
                                ElseIf isin <> "" And isin = item.ISIN Then
                                    saveQuote(item.ID, QuoteValue)
                                    nocheck = True
                                ElseIf ticker <> "" And ticker = item.TICKER Then
                                    saveQuote(item.ID, QuoteValue)
                                    nocheck = True
                                End If
                            End If
                        Next
                        ' With no match, a new item is created in the import depot from this
                        ' line's identifiers and the quote is saved on it.
                        If Not nocheck Then
                            Try
                                conn.Open()

                                ' The row carries the placeholder name 'QCnew' until the select below has read
                                ' its ID (@@IDENTITY, this connection's insert). It is then renamed to the parsed name.
                                sqlcmd.CommandText = "Insert Items (DepotID,Item,WKN, ISIN, TICKER, CurID,Hide,Skip,ExcludeFromExport) Values (" + DepotID.ToString + ", 'QCnew', @WKN, @ISIN, @TICKER,0,0,0,0)"
                                sqlcmd.Parameters.Clear()
                                sqlcmd.Parameters.AddWithValue("@WKN", wkn)
                                sqlcmd.Parameters.AddWithValue("@ISIN", isin)
                                sqlcmd.Parameters.AddWithValue("@TICKER", ticker)
                                test = sqlcmd.ExecuteNonQuery
                                sqlcmd.Parameters.Clear()
                                sqlcmd.CommandText = "Select ID FROM Items WHERE ID=@@IDENTITY"
                                newID = sqlcmd.ExecuteScalar
                                sqlcmd.CommandText = "Update Items SET Item=@Item WHERE ID=" + newID.ToString
                                sqlcmd.Parameters.AddWithValue("@Item", name)
                                sqlcmd.ExecuteNonQuery
                                ' Reloading Items lets later lines with the same identifiers find
                                ' this item in the matching loop instead of inserting it again.
                                Start.ItemsTableAdapter.Fill(Start.QCDataSet.Items)
                            Catch ex As Exception
                                LogExc(ex)
                                ' An insert failure skips saving this line's quote; the Finally
                                ' still clears the parameters and closes the connection.
                                GoTo NextLine
                            Finally
                                sqlcmd.Parameters.Clear()
                                conn.Close()
                            End Try

                            saveQuote(newID, QuoteValue)

                        End If
                End Select

' Common target for every finished or skipped line; only parse errors set errorString, so only
' those are logged here.
NextLine:
                If errorString <> "" Then Log(errorString)

            Next n1
        Loop While 0

        ' Reached after the last line or after any Exit Do; the reload lets the form show the
        ' imported quotes.
        Start.Fill_Tables()
        Log(q(263))
        ResultClick()
        ' FileClose with no argument closes every file opened through FileOpen, including the data
        ' file the parsing loop leaves open.
        FileClose()
        ' Ends the wait state begun by Start.WaitOn at the top of Import.
        Start.WaitOff()

    End Sub

End Class
End Namespace
