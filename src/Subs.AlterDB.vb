Imports DevExpress.Utils

Namespace QC3x
Partial Module Subs
    ''' <summary>
    ''' Brings the database schema up to the version in DBversion. The single Version value in
    ''' DBstatus says which steps have already run. Every block below whose number is greater than
    ''' that value runs, in ascending order, and the target version is written only at the end.
    ''' Example: stored 30 and DBversion 52 runs blocks 31 to 52 once each. A new upgrade goes at
    ''' the end as "If DBversion1 &lt; N" with N equal to the raised DBversion. No block may be
    ''' renumbered, because databases already at a higher version would skip it.
    ''' </summary>
    Sub ALTERDB()
        ' One connection and one command carry every statement below. CommandText is replaced
        ' before each execution, and each statement runs under the command's default 30-second
        ' timeout.
        Dim myConnection As New SqlClient.SqlConnection(connectionString)
        ' The command is bound to myConnection when it is created, but nothing can run on it until
        ' the Open inside the Try. Its Parameters collection is never filled anywhere in this
        ' method. Every value that reaches the server is written into CommandText itself: small
        ' integers, bracket-quoted names with "]" doubled, fixed literals, and DBversion in the
        ' closing UPDATE. Each step replaces CommandText before it executes, so no statement
        ' depends on the text left by an earlier one.
        Dim myCommand As New SqlClient.SqlCommand("", myConnection)
        ' x takes several roles in turn: first the result of the existence check, then the loop
        ' index in step 4, then the deleted-row count in step 12.
        Dim x As Object

        ' Assigned only in step 4. It is not held in a Using block, so that step closes it by hand
        ' before the UPDATE statements go out on the same connection. In every other step it stays
        ' Nothing and is never touched.
        Dim reader As SqlClient.SqlDataReader
        ' Used only by step 4 to hold the DepotIDs read before they are renumbered.
        Dim IDlist As New List(Of Integer)
        ' Clears the pools of every connection string in this process. Pooled connections that are
        ' in use are discarded when they close.
        SqlClient.SqlConnection.ClearAllPools()        'To free memory and to make sure all connections are closed

        ' Everything from the Open to the final version update runs inside this Try. Both Catch
        ' clauses below only log. An exception that escapes a step's own Try therefore ends the
        ' method quietly: the caller gets no exception, Finally closes the connection, and
        ' DBstatus keeps the version it had before this run, even though the steps before the
        ' failure have already changed the schema.
        Try
            ' The Open sits inside the Try. An unreachable server or a wrong connectionString
            ' therefore produces one logged exception, and ALTERDB returns without running any
            ' step or touching the schema.
            myConnection.Open()
            ' Matches any object named DBstatus in sysobjects, whatever its type. ExecuteScalar
            ' returns Nothing only when no row matches, and only then is the table created.
            myCommand.CommandText = "select * from sysobjects where name = 'DBstatus'" 'seleted name exists or not
            ' x receives the first column of the first matching row as an Object, or Nothing when
            ' no row matches. Only the Is Nothing test on the next statement uses it, and the
            ' value itself is never read.
            x = myCommand.ExecuteScalar
            If x Is Nothing Then
                ' The CREATE and the INSERT go to the server as one batch. IDENTITY gives the
                ' inserted row ID 1, and later SQL depends on that value: the triggers and QCview
                ' read MinMax with "WHERE Id=1". Starting at version 0 makes a freshly created
                ' status table run every block, step 1 included.
                myCommand.CommandText = "CREATE TABLE DBstatus (" &
                                        "ID Int NOT NULL PRIMARY KEY IDENTITY " &
                                        ",Version BIGINT NOT NULL, " &
                                        "Created datetime NOT NULL DEFAULT GETDATE())" &
                                        " INSERT DBstatus (Version) Values (" & 0 & ")"
                ' This batch has no Try of its own. If the CREATE fails, the outer Catch logs it
                ' and the version query below never runs, so no upgrade step is tried on a
                ' database whose status table could not be made.
                myCommand.ExecuteNonQuery()
            End If
            ' There is no WHERE clause, so ExecuteScalar returns the Version of whichever row
            ' comes first. With the single row created below, that is the only row. If DBstatus is
            ' empty, ExecuteScalar returns Nothing, which converts to 0 as a Long, and every step
            ' runs.
            myCommand.CommandText = "SELECT Version from DBstatus"
            ' Conversion from Object to Long is implicit here and relies on Option Strict being
            ' off. Version is declared NOT NULL, so a DBNull cannot arrive from an existing row.
            Dim DBversion1 As Long = myCommand.ExecuteScalar         'Get current version from DB
            ' Written before any change, so the log shows the starting and required versions even
            ' when a later statement aborts the run. Example: a stored 30 against a DBversion of
            ' 52 logs "DB Version: 30. Required: 52". A run that completes then adds the closing
            ' "upgraded from 30 upto 52" entry.
            Log("DB Version: " & DBversion1 & ". Required: " & DBversion)
            ' A stored version equal to or above the target skips everything, including the final
            ' update. A database written by a build with a higher DBversion is left as it is;
            ' nothing is ever downgraded.
            If DBversion1 < DBversion Then
                ' Loop counter for the feed URL list in step 23.
                Dim i As Integer
                ' Step 1 rewrites both Hist triggers and turns the listed Items and Servers
                ' columns into NOT NULL columns with defaults.
                If DBversion1 < 1 Then
                    ' Rewrites the body of an existing trigger. ALTER TRIGGER fails when
                    ' Hist1_Trigger does not exist, and this call has no Try of its own, so such a
                    ' failure ends the whole upgrade at the outer Catch. The trigger fills the
                    ' cached Items columns from Hist after each insert or update. Every "(SELECT
                    ' ID FROM inserted)" is a scalar subquery, so one statement may touch rows of
                    ' only one ID. Rows for two IDs in one statement raise "subquery returned more
                    ' than 1 value", and the Hist write is rolled back with the trigger. Last is
                    ' the quote on the newest date before the newest date. Lastx is the quote on
                    ' the newest date that lies before today. Example: quotes on Monday and
                    ' Tuesday, run on Wednesday, give Last = Monday and Lastx = Tuesday. W52High
                    ' and W52Low use the rows newer than one year before now. Volatility is STDEVP
                    ' of that year divided by Quote times 100. Inside a SET list, Quote reads the
                    ' Items value from before this UPDATE. Example: STDEVP 2 and an old Quote of
                    ' 50 give 4.
                    myCommand.CommandText = "ALTER TRIGGER Hist1_Trigger " &
                                        "ON Hist " &
                                        "AFTER INSERT,UPDATE " &
                                        "AS UPDATE Items " &
                                        "Set Min=(SELECT MIN(Quote) FROM Hist WHERE ID=(SELECT ID FROM inserted)), " &
                                        "W52High=(SELECT Max(Quote) FROM Hist WHERE ID=(SELECT ID FROM inserted) AND QuoteDate > DateAdd(YYYY,-1,Getdate())), " &
                                        "W52Low=(SELECT Min(Quote) FROM Hist WHERE ID=(SELECT ID FROM inserted) AND QuoteDate > DateAdd(YYYY,-1,Getdate())), " &
                                        "Quote=(SELECT Quote FROM Hist WHERE ID=(SELECT ID FROM inserted) AND QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM inserted))), " &
                                        "Last=(SELECT Quote FROM Hist WHERE(ID = (SELECT ID FROM inserted)) AND (QuoteDate=(SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_1 WHERE (ID = (SELECT ID FROM inserted)) AND (QuoteDate < (SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_2 WHERE (ID = (SELECT ID FROM inserted))))))),Lastx=(SELECT Quote FROM Hist WHERE(ID = (SELECT ID FROM inserted)) AND (QuoteDate=(SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_1 WHERE (ID = (SELECT ID FROM inserted)) AND (DATEDIFF(day, QuoteDate, GETDATE())>0)))), " &
                                        "QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM inserted) ), " &
                                        "Volume=(SELECT Volume FROM Hist WHERE ID=(SELECT ID FROM inserted) AND QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM inserted))), " &
                                        "Low=(SELECT Low FROM Hist WHERE ID=(SELECT ID FROM inserted) AND QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM inserted))), " &
                                        "High=(SELECT High FROM Hist WHERE ID=(SELECT ID FROM inserted) AND QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM inserted))), " &
                                        "Open1=(SELECT Open1 FROM Hist WHERE ID=(SELECT ID FROM inserted) AND QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM inserted))), " &
                                        "Close1=(SELECT Close1 FROM Hist WHERE ID=(SELECT ID FROM inserted) AND QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM inserted))), " &
                                        "Max=(SELECT MAX(Quote) FROM Hist WHERE ID=(SELECT ID FROM inserted)), " &
                                        "Volatility=(SELECT STDEVP(Quote) FROM Hist WHERE ID=(SELECT ID FROM inserted) AND QuoteDate > DateAdd(YYYY,-1,Getdate()))/Quote*100 " &
                                        "WHERE ID=(SELECT ID FROM inserted) " 'Update Trigger
                    ' This is the first statement of step 1, so it decides whether any of step 1
                    ' runs. When it throws, none of the Items or Servers column conversions below
                    ' are tried. Because the stored version is then still 0, the next start tries
                    ' again from this same statement.
                    myCommand.ExecuteNonQuery()
                    ' The DELETE counterpart of Hist1_Trigger. It recalculates the same Items
                    ' columns from the Hist rows that remain, keyed by the ID found in deleted,
                    ' and the same one-ID-per-statement rule applies. When the last Hist row of an
                    ' ID is deleted, every subquery finds nothing and the cached columns become
                    ' NULL. It is not in a Try either, so a missing Hist2_Trigger ends the
                    ' upgrade.
                    myCommand.CommandText = "ALTER TRIGGER Hist2_Trigger " &
                                            "ON Hist " &
                                            "AFTER DELETE " &
                                            "AS UPDATE Items " &
                                            "Set Min=(SELECT MIN(Quote) FROM Hist WHERE ID=(SELECT ID FROM deleted)), " &
                                            "W52High=(SELECT Max(Quote) FROM Hist WHERE ID=(SELECT ID FROM deleted) AND QuoteDate > DateAdd(YYYY,-1,Getdate())), " &
                                            "W52Low=(SELECT Min(Quote) FROM Hist WHERE ID=(SELECT ID FROM deleted) AND QuoteDate > DateAdd(YYYY,-1,Getdate())), " &
                                            "Quote=(SELECT Quote FROM Hist WHERE ID=(SELECT ID FROM deleted) AND QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM deleted))), " &
                                            "Last=(SELECT Quote FROM Hist WHERE(ID = (SELECT ID FROM deleted)) AND (QuoteDate=(SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_1 WHERE (ID = (SELECT ID FROM deleted)) AND (QuoteDate < (SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_2 WHERE (ID = (SELECT ID FROM deleted))))))),Lastx=(SELECT Quote FROM Hist WHERE(ID = (SELECT ID FROM deleted)) AND (QuoteDate=(SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_1 WHERE (ID = (SELECT ID FROM deleted)) AND (DATEDIFF(day, QuoteDate, GETDATE())>0)))), " &
                                            "QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM deleted) ), " &
                                            "Volume=(SELECT Volume FROM Hist WHERE ID=(SELECT ID FROM deleted) AND QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM deleted))), " &
                                            "Low=(SELECT Low FROM Hist WHERE ID=(SELECT ID FROM deleted) AND QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM deleted))), " &
                                            "High=(SELECT High FROM Hist WHERE ID=(SELECT ID FROM deleted) AND QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM deleted))), " &
                                            "Open1=(SELECT Open1 FROM Hist WHERE ID=(SELECT ID FROM deleted) AND QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM deleted))), " &
                                            "Close1=(SELECT Close1 FROM Hist WHERE ID=(SELECT ID FROM deleted) AND QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM deleted))), " &
                                            "Max=(SELECT MAX(Quote) FROM Hist WHERE ID=(SELECT ID FROM deleted)), " &
                                            "Volatility=(SELECT STDEVP(Quote) FROM Hist WHERE ID=(SELECT ID FROM deleted) AND QuoteDate > DateAdd(YYYY,-1,Getdate()))/Quote*100 " &
                                            "WHERE ID=(SELECT ID FROM deleted) " 'Update Trigger
                    ' The two ALTERs go to the server as separate batches. If this one throws,
                    ' Hist1_Trigger has already been rewritten and the column work below is
                    ' skipped. A later start then rewrites both triggers again from the top of
                    ' step 1.
                    myCommand.ExecuteNonQuery()

                    ' The same three-step pattern is used for every column below. First NULLs are
                    ' replaced, then the column is made NOT NULL, then a default is added. The
                    ' order matters, because ALTER COLUMN ... NOT NULL fails while any NULL is
                    ' left. Shrinking to NVarChar(64) also fails when a stored value is longer
                    ' than 64 characters, because the data would be truncated. Neither ALTER is in
                    ' a Try, so such a failure aborts the upgrade without writing the version.
                    myCommand.CommandText = "UPDATE Items SET Item = '' WHERE Item IS NULL"
                    ' Export_Line fills [&Name] from Trim(r.Item), so an item whose name was NULL
                    ' now exports an empty name field. Rows that already hold text are left alone
                    ' because of the WHERE clause, and ExecuteNonQuery's count of changed rows is
                    ' not used.
                    myCommand.ExecuteNonQuery()
                    ' From here on the server rejects a longer name with a truncation error on
                    ' insert or update. Any code that writes Item has to stay within 64
                    ' characters.
                    myCommand.CommandText = "ALTER TABLE Items ALTER COLUMN Item NVarChar(64) Not Null"
                    myCommand.ExecuteNonQuery()
                    ' A column holds at most one default constraint. Adding a second one raises an
                    ' error, for example on a rerun or when a default already exists. The Try
                    ' swallows that error so the remaining columns are still converted.
                    Try
                        ' No constraint name is given, so the server generates one. Such generated
                        ' names differ from one database to the next, which is why step 30 looks a
                        ' default's name up in the catalog before it can drop it. The same holds
                        ' for every unnamed default added in this step.
                        myCommand.CommandText = "ALTER TABLE Items ADD DEFAULT '' FOR Item"
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try

                    ' WKN, ISIN and Ticker are cut to 16 characters. Longer stored values make the
                    ' ALTER fail and stop the upgrade.
                    myCommand.CommandText = "UPDATE Items SET WKN = '' WHERE WKN IS NULL"
                    ' Parse puts Trim(WKN) in place of [&wkn] when it searches a page.
                    ' ExportQuotePortfolio names a separate export file by Trim(WKN) and uses the
                    ' item ID when that is empty. With NULL replaced by an empty string, an item
                    ' without a WKN always takes the ID route. Example: ID 12 with no WKN exports
                    ' to name_12.ext.
                    myCommand.ExecuteNonQuery()
                    myCommand.CommandText = "ALTER TABLE Items ALTER COLUMN WKN NVarChar(16) Not Null"
                    myCommand.ExecuteNonQuery()
                    Try
                        myCommand.CommandText = "ALTER TABLE Items ADD DEFAULT '' FOR WKN"
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try

                    ' Export_Line uses the first two characters of Trim(r.ISIN) as [&CountryCode],
                    ' and Parse puts Trim(ISIN) in place of [&isin]. Example: an ISIN that begins
                    ' with DE yields DE as the country code token. After this UPDATE, items that
                    ' had no ISIN carry an empty string in both places.
                    myCommand.CommandText = "UPDATE Items SET ISIN = '' WHERE ISIN IS NULL"
                    myCommand.ExecuteNonQuery()
                    myCommand.CommandText = "ALTER TABLE Items ALTER COLUMN ISIN NVarChar(16) Not Null"
                    myCommand.ExecuteNonQuery()
                    Try
                        myCommand.CommandText = "ALTER TABLE Items ADD DEFAULT '' FOR ISIN"
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try

                    ' Parse puts Trim(TICKER) in place of [&ticker], and Export_Line fills
                    ' [&Ticker] the same way. Step 42 later widens this column to 32 characters
                    ' and keeps it NOT NULL, so the empty-string rule set here stays in force.
                    myCommand.CommandText = "UPDATE Items SET Ticker = '' WHERE Ticker IS NULL"
                    myCommand.ExecuteNonQuery()
                    myCommand.CommandText = "ALTER TABLE Items ALTER COLUMN Ticker NVarChar(16) Not Null"
                    myCommand.ExecuteNonQuery()
                    Try
                        myCommand.CommandText = "ALTER TABLE Items ADD DEFAULT '' FOR Ticker"
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try

                    ' Comments is free text. Only its NULL rows have to be rewritten before the
                    ' conversion below.
                    myCommand.CommandText = "UPDATE Items SET Comments = '' WHERE Comments IS NULL"
                    myCommand.ExecuteNonQuery()
                    ' NVarChar(max) has no length limit, so only NULLs can stop this conversion.
                    ' The same holds for Error further down.
                    myCommand.CommandText = "ALTER TABLE Items ALTER COLUMN Comments NVarChar(max) Not Null"
                    myCommand.ExecuteNonQuery()
                    Try
                        myCommand.CommandText = "ALTER TABLE Items ADD DEFAULT '' FOR Comments"
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try

                    ' Error is made NOT NULL here and dropped in step 11, after the view stops
                    ' selecting it. A run that starts below version 1 does both.
                    myCommand.CommandText = "UPDATE Items SET Error = '' WHERE Error IS NULL"
                    myCommand.ExecuteNonQuery()
                    myCommand.CommandText = "ALTER TABLE Items ALTER COLUMN Error NVarChar(max) Not Null"
                    myCommand.ExecuteNonQuery()
                    Try
                        myCommand.CommandText = "ALTER TABLE Items ADD DEFAULT '' FOR Error"
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try

                    ' Hide, Skip and ExcludeFromExport become bit columns that default to 0. NULLs
                    ' count as 0 from here on.
                    myCommand.CommandText = "UPDATE Items SET Hide = 0 WHERE Hide IS NULL"
                    ' valcalc in the value chart keeps an item only when Hide = 0, unless hidden
                    ' items are requested. A NULL Hide never satisfies Hide = 0, so after this
                    ' UPDATE those items start to appear in the chart's default view.
                    myCommand.ExecuteNonQuery()
                    myCommand.CommandText = "ALTER TABLE Items ALTER COLUMN Hide bit Not Null"
                    myCommand.ExecuteNonQuery()
                    Try
                        myCommand.CommandText = "ALTER TABLE Items ADD DEFAULT 0 FOR Hide"
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try
                    ' Update_View reads the Skip cell through CBool and downloads only rows where
                    ' it is False. Once every NULL is 0, those rows are included in each download
                    ' run, and the progress count covers them either way.
                    myCommand.CommandText = "UPDATE Items SET Skip = 0 WHERE Skip IS NULL"
                    myCommand.ExecuteNonQuery()
                    myCommand.CommandText = "ALTER TABLE Items ALTER COLUMN Skip bit Not Null"
                    myCommand.ExecuteNonQuery()
                    Try
                        myCommand.CommandText = "ALTER TABLE Items ADD DEFAULT 0 FOR Skip"
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try
                    ' ExportQuotePortfolio leaves a row out when ExcludeFromExport is True. Items
                    ' that had NULL here are therefore exported from now on.
                    myCommand.CommandText = "UPDATE Items SET ExcludeFromExport = 0 WHERE ExcludeFromExport IS NULL"
                    myCommand.ExecuteNonQuery()
                    myCommand.CommandText = "ALTER TABLE Items ALTER COLUMN ExcludeFromExport bit Not Null"
                    myCommand.ExecuteNonQuery()
                    Try
                        myCommand.CommandText = "ALTER TABLE Items ADD DEFAULT 0 FOR ExcludeFromExport"
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try
                    'Servers
                    myCommand.CommandText = "UPDATE Servers SET URL = '' WHERE URL IS NULL"
                    ' Servers follows the same three-step pattern as Items. URL gets room for 512
                    ' characters, and a longer value written later is rejected by the server.
                    myCommand.ExecuteNonQuery()
                    myCommand.CommandText = "ALTER TABLE Servers ALTER COLUMN URL NVarChar(512) Not Null"
                    myCommand.ExecuteNonQuery()
                    Try
                        myCommand.CommandText = "ALTER TABLE Servers ADD DEFAULT '' FOR URL"
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try

                    ' Name and Comment below get the same treatment with widths of 128 and 1024
                    ' characters.
                    myCommand.CommandText = "UPDATE Servers SET Name = '' WHERE Name IS NULL"
                    myCommand.ExecuteNonQuery()
                    myCommand.CommandText = "ALTER TABLE Servers ALTER COLUMN Name NVarChar(128) Not Null"
                    myCommand.ExecuteNonQuery()
                    Try
                        myCommand.CommandText = "ALTER TABLE Servers ADD DEFAULT '' FOR Name"
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try

                    myCommand.CommandText = "UPDATE Servers SET Comment = '' WHERE Comment IS NULL"
                    myCommand.ExecuteNonQuery()
                    myCommand.CommandText = "ALTER TABLE Servers ALTER COLUMN Comment NVarChar(1024) Not Null"
                    myCommand.ExecuteNonQuery()
                    Try
                        myCommand.CommandText = "ALTER TABLE Servers ADD DEFAULT '' FOR Comment"
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try

                    ' Thousand and Decimal hold exactly one character. Rows that were NULL receive
                    ' an empty string. The '.' and ',' defaults added below apply only to rows
                    ' inserted later without a value.
                    myCommand.CommandText = "UPDATE Servers SET Thousand = '' WHERE Thousand IS NULL"
                    ' Update_item removes S.Thousand from the page text before it reads prices,
                    ' and then turns S._Decimal into ".". Example: Thousand "." and Decimal ","
                    ' turn "1.234,5" into "1234,5" and then into "1234.5". These two columns hold
                    ' a single character each.
                    myCommand.ExecuteNonQuery()
                    myCommand.CommandText = "ALTER TABLE Servers ALTER COLUMN Thousand NVarChar(1) Not Null"
                    myCommand.ExecuteNonQuery()
                    Try
                        myCommand.CommandText = "ALTER TABLE Servers ADD DEFAULT '.' FOR Thousand"
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try

                    ' The order in Update_item matters: the thousands mark is removed before the
                    ' decimal mark is replaced. In the opposite order, with "." as the thousands
                    ' mark, the "." just produced from "," would be removed too, and "1.234,5"
                    ' would read as 12345. Date and time parts are read from the page before
                    ' either replacement.
                    myCommand.CommandText = "UPDATE Servers SET Decimal = '' WHERE Decimal IS NULL"
                    myCommand.ExecuteNonQuery()
                    myCommand.CommandText = "ALTER TABLE Servers ALTER COLUMN Decimal NVarChar(1) Not Null"
                    myCommand.ExecuteNonQuery()
                    Try
                        myCommand.CommandText = "ALTER TABLE Servers ADD DEFAULT ',' FOR Decimal"
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try

                    ' Every String and prefixed String column below is cut to 30 characters. A
                    ' longer stored value makes its ALTER fail and ends the upgrade there.
                    myCommand.CommandText = "UPDATE Servers SET String1 = '' WHERE String1 IS NULL"
                    ' Update_item reads String1 to String4 with an empty prefix for the quote
                    ' itself and with the prefixes below for the other parts. Parse searches for
                    ' each non-empty string in turn and skips empty ones, so an empty string marks
                    ' a string as unused. Placeholders count toward the 30 characters as stored.
                    ' Example: [&isin] takes 7, leaving 23 for the text around it.
                    myCommand.ExecuteNonQuery()
                    myCommand.CommandText = "ALTER TABLE Servers ALTER COLUMN String1 NVarChar(30) Not Null"
                    myCommand.ExecuteNonQuery()
                    Try
                        myCommand.CommandText = "ALTER TABLE Servers ADD DEFAULT '' FOR String1"
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try

                    ' Parse starts the search for String2 just after the end of the String1 match,
                    ' so the anchors must appear in the page in this order. Example: String1
                    ' "Price:" found at position 100 moves the search start to 106. An anchor that
                    ' is not found comes back quoted in Parse's message.
                    myCommand.CommandText = "UPDATE Servers SET String2 = '' WHERE String2 IS NULL"
                    myCommand.ExecuteNonQuery()
                    myCommand.CommandText = "ALTER TABLE Servers ALTER COLUMN String2 NVarChar(30) Not Null"
                    myCommand.ExecuteNonQuery()
                    Try
                        myCommand.CommandText = "ALTER TABLE Servers ADD DEFAULT '' FOR String2"
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try

                    ' String3 continues the same chain. When it is empty it is skipped, and
                    ' String4 is then searched for from the end of the String2 match.
                    myCommand.CommandText = "UPDATE Servers SET String3 = '' WHERE String3 IS NULL"
                    myCommand.ExecuteNonQuery()
                    myCommand.CommandText = "ALTER TABLE Servers ALTER COLUMN String3 NVarChar(30) Not Null"
                    myCommand.ExecuteNonQuery()
                    Try
                        myCommand.CommandText = "ALTER TABLE Servers ADD DEFAULT '' FOR String3"
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try

                    ' String4 is the last text anchor. After it, Parse skips Html ">" characters
                    ' and then counts Number numbers. Both counts come from the integer columns
                    ' converted further down.
                    myCommand.CommandText = "UPDATE Servers SET String4 = '' WHERE String4 IS NULL"
                    myCommand.ExecuteNonQuery()
                    myCommand.CommandText = "ALTER TABLE Servers ALTER COLUMN String4 NVarChar(30) Not Null"
                    myCommand.ExecuteNonQuery()
                    Try
                        myCommand.CommandText = "ALTER TABLE Servers ADD DEFAULT '' FOR String4"
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try

                    ' The dd_, dm_, dy_, th_ and tm_ groups describe day, month, year, hour and
                    ' minute. Update_item reads them from the page as downloaded, without the
                    ' separator replacement used for prices. When a group's String1 is empty, it
                    ' takes that part from the current time.
                    myCommand.CommandText = "UPDATE Servers SET dd_String1 = '' WHERE dd_String1 IS NULL"
                    myCommand.ExecuteNonQuery()
                    myCommand.CommandText = "ALTER TABLE Servers ALTER COLUMN dd_String1 NVarChar(30) Not Null"
                    myCommand.ExecuteNonQuery()
                    Try
                        myCommand.CommandText = "ALTER TABLE Servers ADD DEFAULT '' FOR dd_String1"
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try


                    ' Each date and time group keeps the same four anchors as the quote, so Parse
                    ' treats every part by the same rules. Only the source text and the separators
                    ' passed to it differ.
                    myCommand.CommandText = "UPDATE Servers SET dd_String2 = '' WHERE dd_String2 IS NULL"
                    myCommand.ExecuteNonQuery()
                    myCommand.CommandText = "ALTER TABLE Servers ALTER COLUMN dd_String2 NVarChar(30) Not Null"
                    myCommand.ExecuteNonQuery()
                    Try
                        myCommand.CommandText = "ALTER TABLE Servers ADD DEFAULT '' FOR dd_String2"
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try

                    myCommand.CommandText = "UPDATE Servers SET dd_String3 = '' WHERE dd_String3 IS NULL"
                    myCommand.ExecuteNonQuery()
                    myCommand.CommandText = "ALTER TABLE Servers ALTER COLUMN dd_String3 NVarChar(30) Not Null"
                    myCommand.ExecuteNonQuery()
                    Try
                        myCommand.CommandText = "ALTER TABLE Servers ADD DEFAULT '' FOR dd_String3"
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try

                    ' The last anchor of the day group. The day's own Html and Number follow as
                    ' dd_Html and dd_Number in the integer section below.
                    myCommand.CommandText = "UPDATE Servers SET dd_String4 = '' WHERE dd_String4 IS NULL"
                    myCommand.ExecuteNonQuery()
                    myCommand.CommandText = "ALTER TABLE Servers ALTER COLUMN dd_String4 NVarChar(30) Not Null"
                    myCommand.ExecuteNonQuery()
                    Try
                        myCommand.CommandText = "ALTER TABLE Servers ADD DEFAULT '' FOR dd_String4"
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try

                    ' Month: Update_item takes the absolute value of the parsed number. A month
                    ' outside 1 to 12 makes the Date constructor throw. That item's update is then
                    ' reported with the date error text and nothing is written to Hist.
                    myCommand.CommandText = "UPDATE Servers SET dm_String1 = '' WHERE dm_String1 IS NULL"
                    myCommand.ExecuteNonQuery()
                    myCommand.CommandText = "ALTER TABLE Servers ALTER COLUMN dm_String1 NVarChar(30) Not Null"
                    myCommand.ExecuteNonQuery()
                    Try
                        myCommand.CommandText = "ALTER TABLE Servers ADD DEFAULT '' FOR dm_String1"
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try


                    myCommand.CommandText = "UPDATE Servers SET dm_String2 = '' WHERE dm_String2 IS NULL"
                    myCommand.ExecuteNonQuery()
                    myCommand.CommandText = "ALTER TABLE Servers ALTER COLUMN dm_String2 NVarChar(30) Not Null"
                    myCommand.ExecuteNonQuery()
                    Try
                        myCommand.CommandText = "ALTER TABLE Servers ADD DEFAULT '' FOR dm_String2"
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try

                    myCommand.CommandText = "UPDATE Servers SET dm_String3 = '' WHERE dm_String3 IS NULL"
                    myCommand.ExecuteNonQuery()
                    myCommand.CommandText = "ALTER TABLE Servers ALTER COLUMN dm_String3 NVarChar(30) Not Null"
                    myCommand.ExecuteNonQuery()
                    Try
                        myCommand.CommandText = "ALTER TABLE Servers ADD DEFAULT '' FOR dm_String3"
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try

                    myCommand.CommandText = "UPDATE Servers SET dm_String4 = '' WHERE dm_String4 IS NULL"
                    myCommand.ExecuteNonQuery()
                    myCommand.CommandText = "ALTER TABLE Servers ALTER COLUMN dm_String4 NVarChar(30) Not Null"
                    myCommand.ExecuteNonQuery()
                    Try
                        myCommand.CommandText = "ALTER TABLE Servers ADD DEFAULT '' FOR dm_String4"
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try

                    ' Year: Update_item adds 2000 to a parsed value below 100 before it builds the
                    ' date, so a page that shows two-digit years still yields four-digit ones.
                    myCommand.CommandText = "UPDATE Servers SET dy_String1 = '' WHERE dy_String1 IS NULL"
                    myCommand.ExecuteNonQuery()
                    myCommand.CommandText = "ALTER TABLE Servers ALTER COLUMN dy_String1 NVarChar(30) Not Null"
                    myCommand.ExecuteNonQuery()
                    Try
                        myCommand.CommandText = "ALTER TABLE Servers ADD DEFAULT '' FOR dy_String1"
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try


                    ' A dy_String2 that is defined but not found makes Parse fail. Update_item
                    ' then returns an error for the whole item, unless the page shows "N/A" where
                    ' the search stopped. In that case the year is taken from the current date.
                    myCommand.CommandText = "UPDATE Servers SET dy_String2 = '' WHERE dy_String2 IS NULL"
                    myCommand.ExecuteNonQuery()
                    myCommand.CommandText = "ALTER TABLE Servers ALTER COLUMN dy_String2 NVarChar(30) Not Null"
                    myCommand.ExecuteNonQuery()
                    Try
                        myCommand.CommandText = "ALTER TABLE Servers ADD DEFAULT '' FOR dy_String2"
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try

                    myCommand.CommandText = "UPDATE Servers SET dy_String3 = '' WHERE dy_String3 IS NULL"
                    myCommand.ExecuteNonQuery()
                    myCommand.CommandText = "ALTER TABLE Servers ALTER COLUMN dy_String3 NVarChar(30) Not Null"
                    myCommand.ExecuteNonQuery()
                    Try
                        myCommand.CommandText = "ALTER TABLE Servers ADD DEFAULT '' FOR dy_String3"
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try

                    myCommand.CommandText = "UPDATE Servers SET dy_String4 = '' WHERE dy_String4 IS NULL"
                    myCommand.ExecuteNonQuery()
                    myCommand.CommandText = "ALTER TABLE Servers ALTER COLUMN dy_String4 NVarChar(30) Not Null"
                    myCommand.ExecuteNonQuery()
                    Try
                        myCommand.CommandText = "ALTER TABLE Servers ADD DEFAULT '' FOR dy_String4"
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try

                    ' Hour: as soon as an hour or a minute is defined, Update_item starts from
                    ' today's midnight, so an undefined minute becomes 0 rather than the current
                    ' minute. Example: hour 15 with no minute group stores 15:00:00, and the
                    ' seconds are always 0 in that case.
                    myCommand.CommandText = "UPDATE Servers SET th_String1 = '' WHERE th_String1 IS NULL"
                    myCommand.ExecuteNonQuery()
                    myCommand.CommandText = "ALTER TABLE Servers ALTER COLUMN th_String1 NVarChar(30) Not Null"
                    myCommand.ExecuteNonQuery()
                    Try
                        myCommand.CommandText = "ALTER TABLE Servers ADD DEFAULT '' FOR th_String1"
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try


                    myCommand.CommandText = "UPDATE Servers SET th_String2 = '' WHERE th_String2 IS NULL"
                    myCommand.ExecuteNonQuery()
                    myCommand.CommandText = "ALTER TABLE Servers ALTER COLUMN th_String2 NVarChar(30) Not Null"
                    myCommand.ExecuteNonQuery()
                    Try
                        myCommand.CommandText = "ALTER TABLE Servers ADD DEFAULT '' FOR th_String2"
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try

                    myCommand.CommandText = "UPDATE Servers SET th_String3 = '' WHERE th_String3 IS NULL"
                    myCommand.ExecuteNonQuery()
                    myCommand.CommandText = "ALTER TABLE Servers ALTER COLUMN th_String3 NVarChar(30) Not Null"
                    myCommand.ExecuteNonQuery()
                    Try
                        myCommand.CommandText = "ALTER TABLE Servers ADD DEFAULT '' FOR th_String3"
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try

                    myCommand.CommandText = "UPDATE Servers SET th_String4 = '' WHERE th_String4 IS NULL"
                    myCommand.ExecuteNonQuery()
                    myCommand.CommandText = "ALTER TABLE Servers ALTER COLUMN th_String4 NVarChar(30) Not Null"
                    myCommand.ExecuteNonQuery()
                    Try
                        myCommand.CommandText = "ALTER TABLE Servers ADD DEFAULT '' FOR th_String4"
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try

                    ' Minute: read with Math.Abs like the other date parts. A value of 60 or more
                    ' makes the Date constructor throw, and that item's update ends with the date
                    ' error.
                    myCommand.CommandText = "UPDATE Servers SET tm_String1 = '' WHERE tm_String1 IS NULL"
                    myCommand.ExecuteNonQuery()
                    myCommand.CommandText = "ALTER TABLE Servers ALTER COLUMN tm_String1 NVarChar(30) Not Null"
                    myCommand.ExecuteNonQuery()
                    Try
                        myCommand.CommandText = "ALTER TABLE Servers ADD DEFAULT '' FOR tm_String1"
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try


                    myCommand.CommandText = "UPDATE Servers SET tm_String2 = '' WHERE tm_String2 IS NULL"
                    myCommand.ExecuteNonQuery()
                    myCommand.CommandText = "ALTER TABLE Servers ALTER COLUMN tm_String2 NVarChar(30) Not Null"
                    myCommand.ExecuteNonQuery()
                    Try
                        myCommand.CommandText = "ALTER TABLE Servers ADD DEFAULT '' FOR tm_String2"
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try

                    myCommand.CommandText = "UPDATE Servers SET tm_String3 = '' WHERE tm_String3 IS NULL"
                    myCommand.ExecuteNonQuery()
                    myCommand.CommandText = "ALTER TABLE Servers ALTER COLUMN tm_String3 NVarChar(30) Not Null"
                    myCommand.ExecuteNonQuery()
                    Try
                        myCommand.CommandText = "ALTER TABLE Servers ADD DEFAULT '' FOR tm_String3"
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try

                    myCommand.CommandText = "UPDATE Servers SET tm_String4 = '' WHERE tm_String4 IS NULL"
                    myCommand.ExecuteNonQuery()
                    myCommand.CommandText = "ALTER TABLE Servers ALTER COLUMN tm_String4 NVarChar(30) Not Null"
                    myCommand.ExecuteNonQuery()
                    Try
                        myCommand.CommandText = "ALTER TABLE Servers ADD DEFAULT '' FOR tm_String4"
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try


                    ' Volume group, index 1 in Update_item. Its number is read from the
                    ' separator-normalised text and handed to Write_Hist as a Long. Write_Hist
                    ' stores it as BigInt, or NULL while the group is undefined.
                    myCommand.CommandText = "UPDATE Servers SET Vol_String1 = '' WHERE Vol_String1 IS NULL"
                    myCommand.ExecuteNonQuery()
                    myCommand.CommandText = "ALTER TABLE Servers ALTER COLUMN Vol_String1 NVarChar(30) Not Null"
                    myCommand.ExecuteNonQuery()
                    Try
                        myCommand.CommandText = "ALTER TABLE Servers ADD DEFAULT '' FOR Vol_String1"
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try


                    ' Update_item keeps the parsed number as a Double, and handing it to
                    ' Write_Hist's Long parameter rounds it. Example: 1234.6 is stored as 1235.
                    myCommand.CommandText = "UPDATE Servers SET Vol_String2 = '' WHERE Vol_String2 IS NULL"
                    myCommand.ExecuteNonQuery()
                    myCommand.CommandText = "ALTER TABLE Servers ALTER COLUMN Vol_String2 NVarChar(30) Not Null"
                    myCommand.ExecuteNonQuery()
                    Try
                        myCommand.CommandText = "ALTER TABLE Servers ADD DEFAULT '' FOR Vol_String2"
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try

                    myCommand.CommandText = "UPDATE Servers SET Vol_String3 = '' WHERE Vol_String3 IS NULL"
                    myCommand.ExecuteNonQuery()
                    myCommand.CommandText = "ALTER TABLE Servers ALTER COLUMN Vol_String3 NVarChar(30) Not Null"
                    myCommand.ExecuteNonQuery()
                    Try
                        myCommand.CommandText = "ALTER TABLE Servers ADD DEFAULT '' FOR Vol_String3"
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try

                    myCommand.CommandText = "UPDATE Servers SET Vol_String4 = '' WHERE Vol_String4 IS NULL"
                    myCommand.ExecuteNonQuery()
                    myCommand.CommandText = "ALTER TABLE Servers ALTER COLUMN Vol_String4 NVarChar(30) Not Null"
                    myCommand.ExecuteNonQuery()
                    Try
                        myCommand.CommandText = "ALTER TABLE Servers ADD DEFAULT '' FOR Vol_String4"
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try

                    ' Open, Close, Low and High follow as indexes 2 to 5. For any part other than
                    ' the quote, a Parse failure where the page shows "N/A" at the stop position
                    ' leaves the part undefined instead of failing the whole item.
                    myCommand.CommandText = "UPDATE Servers SET Open_String1 = '' WHERE Open_String1 IS NULL"
                    myCommand.ExecuteNonQuery()
                    myCommand.CommandText = "ALTER TABLE Servers ALTER COLUMN Open_String1 NVarChar(30) Not Null"
                    myCommand.ExecuteNonQuery()
                    Try
                        myCommand.CommandText = "ALTER TABLE Servers ADD DEFAULT '' FOR Open_String1"
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try


                    myCommand.CommandText = "UPDATE Servers SET Open_String2 = '' WHERE Open_String2 IS NULL"
                    myCommand.ExecuteNonQuery()
                    myCommand.CommandText = "ALTER TABLE Servers ALTER COLUMN Open_String2 NVarChar(30) Not Null"
                    myCommand.ExecuteNonQuery()
                    Try
                        myCommand.CommandText = "ALTER TABLE Servers ADD DEFAULT '' FOR Open_String2"
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try

                    myCommand.CommandText = "UPDATE Servers SET Open_String3 = '' WHERE Open_String3 IS NULL"
                    myCommand.ExecuteNonQuery()
                    myCommand.CommandText = "ALTER TABLE Servers ALTER COLUMN Open_String3 NVarChar(30) Not Null"
                    myCommand.ExecuteNonQuery()
                    Try
                        myCommand.CommandText = "ALTER TABLE Servers ADD DEFAULT '' FOR Open_String3"
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try

                    myCommand.CommandText = "UPDATE Servers SET Open_String4 = '' WHERE Open_String4 IS NULL"
                    myCommand.ExecuteNonQuery()
                    myCommand.CommandText = "ALTER TABLE Servers ALTER COLUMN Open_String4 NVarChar(30) Not Null"
                    myCommand.ExecuteNonQuery()
                    Try
                        myCommand.CommandText = "ALTER TABLE Servers ADD DEFAULT '' FOR Open_String4"
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try

                    ' Close feeds Write_Hist's Close1 parameter. Like the other prices, it is
                    ' multiplied by the item's QuoteFactor before it is stored.
                    myCommand.CommandText = "UPDATE Servers SET Close_String1 = '' WHERE Close_String1 IS NULL"
                    myCommand.ExecuteNonQuery()
                    myCommand.CommandText = "ALTER TABLE Servers ALTER COLUMN Close_String1 NVarChar(30) Not Null"
                    myCommand.ExecuteNonQuery()
                    Try
                        myCommand.CommandText = "ALTER TABLE Servers ADD DEFAULT '' FOR Close_String1"
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try


                    myCommand.CommandText = "UPDATE Servers SET Close_String2 = '' WHERE Close_String2 IS NULL"
                    myCommand.ExecuteNonQuery()
                    myCommand.CommandText = "ALTER TABLE Servers ALTER COLUMN Close_String2 NVarChar(30) Not Null"
                    myCommand.ExecuteNonQuery()
                    Try
                        myCommand.CommandText = "ALTER TABLE Servers ADD DEFAULT '' FOR Close_String2"
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try

                    myCommand.CommandText = "UPDATE Servers SET Close_String3 = '' WHERE Close_String3 IS NULL"
                    myCommand.ExecuteNonQuery()
                    myCommand.CommandText = "ALTER TABLE Servers ALTER COLUMN Close_String3 NVarChar(30) Not Null"
                    myCommand.ExecuteNonQuery()
                    Try
                        myCommand.CommandText = "ALTER TABLE Servers ADD DEFAULT '' FOR Close_String3"
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try

                    myCommand.CommandText = "UPDATE Servers SET Close_String4 = '' WHERE Close_String4 IS NULL"
                    myCommand.ExecuteNonQuery()
                    myCommand.CommandText = "ALTER TABLE Servers ALTER COLUMN Close_String4 NVarChar(30) Not Null"
                    myCommand.ExecuteNonQuery()
                    Try
                        myCommand.CommandText = "ALTER TABLE Servers ADD DEFAULT '' FOR Close_String4"
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try

                    ' Low and High arrive at Write_Hist in the Hist column order open, close, low,
                    ' high.
                    myCommand.CommandText = "UPDATE Servers SET Low_String1 = '' WHERE Low_String1 IS NULL"
                    myCommand.ExecuteNonQuery()
                    myCommand.CommandText = "ALTER TABLE Servers ALTER COLUMN Low_String1 NVarChar(30) Not Null"
                    myCommand.ExecuteNonQuery()
                    Try
                        myCommand.CommandText = "ALTER TABLE Servers ADD DEFAULT '' FOR Low_String1"
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try


                    myCommand.CommandText = "UPDATE Servers SET Low_String2 = '' WHERE Low_String2 IS NULL"
                    myCommand.ExecuteNonQuery()
                    myCommand.CommandText = "ALTER TABLE Servers ALTER COLUMN Low_String2 NVarChar(30) Not Null"
                    myCommand.ExecuteNonQuery()
                    Try
                        myCommand.CommandText = "ALTER TABLE Servers ADD DEFAULT '' FOR Low_String2"
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try

                    myCommand.CommandText = "UPDATE Servers SET Low_String3 = '' WHERE Low_String3 IS NULL"
                    myCommand.ExecuteNonQuery()
                    myCommand.CommandText = "ALTER TABLE Servers ALTER COLUMN Low_String3 NVarChar(30) Not Null"
                    myCommand.ExecuteNonQuery()
                    Try
                        myCommand.CommandText = "ALTER TABLE Servers ADD DEFAULT '' FOR Low_String3"
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try

                    myCommand.CommandText = "UPDATE Servers SET Low_String4 = '' WHERE Low_String4 IS NULL"
                    myCommand.ExecuteNonQuery()
                    myCommand.CommandText = "ALTER TABLE Servers ALTER COLUMN Low_String4 NVarChar(30) Not Null"
                    myCommand.ExecuteNonQuery()
                    Try
                        myCommand.CommandText = "ALTER TABLE Servers ADD DEFAULT '' FOR Low_String4"
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try

                    ' An empty High_String1 makes Update_item skip the part, so High keeps the
                    ' not-defined marker and Write_Hist stores NULL in Hist.High for that quote.
                    myCommand.CommandText = "UPDATE Servers SET High_String1 = '' WHERE High_String1 IS NULL"
                    myCommand.ExecuteNonQuery()
                    myCommand.CommandText = "ALTER TABLE Servers ALTER COLUMN High_String1 NVarChar(30) Not Null"
                    myCommand.ExecuteNonQuery()
                    Try
                        myCommand.CommandText = "ALTER TABLE Servers ADD DEFAULT '' FOR High_String1"
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try


                    myCommand.CommandText = "UPDATE Servers SET High_String2 = '' WHERE High_String2 IS NULL"
                    myCommand.ExecuteNonQuery()
                    myCommand.CommandText = "ALTER TABLE Servers ALTER COLUMN High_String2 NVarChar(30) Not Null"
                    myCommand.ExecuteNonQuery()
                    Try
                        myCommand.CommandText = "ALTER TABLE Servers ADD DEFAULT '' FOR High_String2"
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try

                    myCommand.CommandText = "UPDATE Servers SET High_String3 = '' WHERE High_String3 IS NULL"
                    myCommand.ExecuteNonQuery()
                    myCommand.CommandText = "ALTER TABLE Servers ALTER COLUMN High_String3 NVarChar(30) Not Null"
                    myCommand.ExecuteNonQuery()
                    Try
                        myCommand.CommandText = "ALTER TABLE Servers ADD DEFAULT '' FOR High_String3"
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try

                    myCommand.CommandText = "UPDATE Servers SET High_String4 = '' WHERE High_String4 IS NULL"
                    myCommand.ExecuteNonQuery()
                    myCommand.CommandText = "ALTER TABLE Servers ALTER COLUMN High_String4 NVarChar(30) Not Null"
                    myCommand.ExecuteNonQuery()
                    Try
                        myCommand.CommandText = "ALTER TABLE Servers ADD DEFAULT '' FOR High_String4"
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try

                    'Integer
                    myCommand.CommandText = "UPDATE Servers SET Html = 0 WHERE Html IS NULL"
                    ' Parse steps past this many ">" characters after the last anchor. Example:
                    ' Html 2 on "<td><b>12,5" passes "<td>" and "<b>", so the number search starts
                    ' at "12,5". The default 0 skips none, and a missing ">" makes Parse fail with
                    ' its count in the message.
                    myCommand.ExecuteNonQuery()
                    myCommand.CommandText = "ALTER TABLE Servers ALTER COLUMN Html Int Not Null"
                    myCommand.ExecuteNonQuery()
                    Try
                        myCommand.CommandText = "ALTER TABLE Servers ADD DEFAULT 0 FOR Html"
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try

                    ' Parse reads Math.Max(Number, 0) + 1 numbers in turn and returns the last
                    ' one. So 0 means the first number after the anchors, 2 means the third, and a
                    ' negative value behaves like 0.
                    myCommand.CommandText = "UPDATE Servers SET Number = 0 WHERE Number IS NULL"
                    myCommand.ExecuteNonQuery()
                    myCommand.CommandText = "ALTER TABLE Servers ALTER COLUMN Number Int Not Null"
                    myCommand.ExecuteNonQuery()
                    Try
                        myCommand.CommandText = "ALTER TABLE Servers ADD DEFAULT 0 FOR Number"
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try

                    ' Each date and time group carries the same pair: dd_Html and dd_Number place
                    ' the day number exactly as Html and Number place the quote. The remaining
                    ' pairs down to tm_Number do the same for month, year, hour and minute.
                    myCommand.CommandText = "UPDATE Servers SET dd_Html = 0 WHERE dd_Html IS NULL"
                    myCommand.ExecuteNonQuery()
                    myCommand.CommandText = "ALTER TABLE Servers ALTER COLUMN dd_Html Int Not Null"
                    myCommand.ExecuteNonQuery()
                    Try
                        myCommand.CommandText = "ALTER TABLE Servers ADD DEFAULT 0 FOR dd_Html"
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try

                    myCommand.CommandText = "UPDATE Servers SET dd_Number = 0 WHERE dd_Number IS NULL"
                    myCommand.ExecuteNonQuery()
                    myCommand.CommandText = "ALTER TABLE Servers ALTER COLUMN dd_Number Int Not Null"
                    myCommand.ExecuteNonQuery()
                    Try
                        myCommand.CommandText = "ALTER TABLE Servers ADD DEFAULT 0 FOR dd_Number"
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try

                    myCommand.CommandText = "UPDATE Servers SET dm_Html = 0 WHERE dm_Html IS NULL"
                    myCommand.ExecuteNonQuery()
                    myCommand.CommandText = "ALTER TABLE Servers ALTER COLUMN dm_Html Int Not Null"
                    myCommand.ExecuteNonQuery()
                    Try
                        myCommand.CommandText = "ALTER TABLE Servers ADD DEFAULT 0 FOR dm_Html"
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try

                    myCommand.CommandText = "UPDATE Servers SET dm_Number = 0 WHERE dm_Number IS NULL"
                    myCommand.ExecuteNonQuery()
                    myCommand.CommandText = "ALTER TABLE Servers ALTER COLUMN dm_Number Int Not Null"
                    myCommand.ExecuteNonQuery()
                    Try
                        myCommand.CommandText = "ALTER TABLE Servers ADD DEFAULT 0 FOR dm_Number"
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try

                    myCommand.CommandText = "UPDATE Servers SET dy_Html = 0 WHERE dy_Html IS NULL"
                    myCommand.ExecuteNonQuery()
                    myCommand.CommandText = "ALTER TABLE Servers ALTER COLUMN dy_Html Int Not Null"
                    myCommand.ExecuteNonQuery()
                    Try
                        myCommand.CommandText = "ALTER TABLE Servers ADD DEFAULT 0 FOR dy_Html"
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try

                    myCommand.CommandText = "UPDATE Servers SET dy_Number = 0 WHERE dy_Number IS NULL"
                    myCommand.ExecuteNonQuery()
                    myCommand.CommandText = "ALTER TABLE Servers ALTER COLUMN dy_Number Int Not Null"
                    myCommand.ExecuteNonQuery()
                    Try
                        myCommand.CommandText = "ALTER TABLE Servers ADD DEFAULT 0 FOR dy_Number"
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try

                    myCommand.CommandText = "UPDATE Servers SET th_Html = 0 WHERE th_Html IS NULL"
                    myCommand.ExecuteNonQuery()
                    myCommand.CommandText = "ALTER TABLE Servers ALTER COLUMN th_Html Int Not Null"
                    myCommand.ExecuteNonQuery()
                    Try
                        myCommand.CommandText = "ALTER TABLE Servers ADD DEFAULT 0 FOR th_Html"
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try

                    myCommand.CommandText = "UPDATE Servers SET th_Number = 0 WHERE th_Number IS NULL"
                    myCommand.ExecuteNonQuery()
                    myCommand.CommandText = "ALTER TABLE Servers ALTER COLUMN th_Number Int Not Null"
                    myCommand.ExecuteNonQuery()
                    Try
                        myCommand.CommandText = "ALTER TABLE Servers ADD DEFAULT 0 FOR th_Number"
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try

                    myCommand.CommandText = "UPDATE Servers SET tm_Html = 0 WHERE tm_Html IS NULL"
                    myCommand.ExecuteNonQuery()
                    myCommand.CommandText = "ALTER TABLE Servers ALTER COLUMN tm_Html Int Not Null"
                    myCommand.ExecuteNonQuery()
                    Try
                        myCommand.CommandText = "ALTER TABLE Servers ADD DEFAULT 0 FOR tm_Html"
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try

                    myCommand.CommandText = "UPDATE Servers SET tm_Number = 0 WHERE tm_Number IS NULL"
                    myCommand.ExecuteNonQuery()
                    myCommand.CommandText = "ALTER TABLE Servers ALTER COLUMN tm_Number Int Not Null"
                    myCommand.ExecuteNonQuery()
                    Try
                        myCommand.CommandText = "ALTER TABLE Servers ADD DEFAULT 0 FOR tm_Number"
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try
                    ' Volume and the four prices each get their own Html and Number, so every part
                    ' is located in the page independently of the quote.
                    myCommand.CommandText = "UPDATE Servers SET Vol_Html = 0 WHERE Vol_Html IS NULL"
                    myCommand.ExecuteNonQuery()
                    myCommand.CommandText = "ALTER TABLE Servers ALTER COLUMN Vol_Html Int Not Null"
                    myCommand.ExecuteNonQuery()
                    Try
                        myCommand.CommandText = "ALTER TABLE Servers ADD DEFAULT 0 FOR Vol_Html"
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try

                    myCommand.CommandText = "UPDATE Servers SET Vol_Number = 0 WHERE Vol_Number IS NULL"
                    myCommand.ExecuteNonQuery()
                    myCommand.CommandText = "ALTER TABLE Servers ALTER COLUMN Vol_Number Int Not Null"
                    myCommand.ExecuteNonQuery()
                    Try
                        myCommand.CommandText = "ALTER TABLE Servers ADD DEFAULT 0 FOR Vol_Number"
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try

                    myCommand.CommandText = "UPDATE Servers SET Open_Html = 0 WHERE Open_Html IS NULL"
                    myCommand.ExecuteNonQuery()
                    myCommand.CommandText = "ALTER TABLE Servers ALTER COLUMN Open_Html Int Not Null"
                    myCommand.ExecuteNonQuery()
                    Try
                        myCommand.CommandText = "ALTER TABLE Servers ADD DEFAULT 0 FOR Open_Html"
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try

                    myCommand.CommandText = "UPDATE Servers SET Open_Number = 0 WHERE Open_Number IS NULL"
                    myCommand.ExecuteNonQuery()
                    myCommand.CommandText = "ALTER TABLE Servers ALTER COLUMN Open_Number Int Not Null"
                    myCommand.ExecuteNonQuery()
                    Try
                        myCommand.CommandText = "ALTER TABLE Servers ADD DEFAULT 0 FOR Open_Number"
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try
                    myCommand.CommandText = "UPDATE Servers SET Close_Html = 0 WHERE Close_Html IS NULL"
                    myCommand.ExecuteNonQuery()
                    myCommand.CommandText = "ALTER TABLE Servers ALTER COLUMN Close_Html Int Not Null"
                    myCommand.ExecuteNonQuery()
                    Try
                        myCommand.CommandText = "ALTER TABLE Servers ADD DEFAULT 0 FOR Close_Html"
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try

                    myCommand.CommandText = "UPDATE Servers SET Close_Number = 0 WHERE Close_Number IS NULL"
                    myCommand.ExecuteNonQuery()
                    myCommand.CommandText = "ALTER TABLE Servers ALTER COLUMN Close_Number Int Not Null"
                    myCommand.ExecuteNonQuery()
                    Try
                        myCommand.CommandText = "ALTER TABLE Servers ADD DEFAULT 0 FOR Close_Number"
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try
                    myCommand.CommandText = "UPDATE Servers SET Low_Html = 0 WHERE Low_Html IS NULL"
                    myCommand.ExecuteNonQuery()
                    myCommand.CommandText = "ALTER TABLE Servers ALTER COLUMN Low_Html Int Not Null"
                    myCommand.ExecuteNonQuery()
                    Try
                        myCommand.CommandText = "ALTER TABLE Servers ADD DEFAULT 0 FOR Low_Html"
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try

                    myCommand.CommandText = "UPDATE Servers SET Low_Number = 0 WHERE Low_Number IS NULL"
                    myCommand.ExecuteNonQuery()
                    myCommand.CommandText = "ALTER TABLE Servers ALTER COLUMN Low_Number Int Not Null"
                    myCommand.ExecuteNonQuery()
                    Try
                        myCommand.CommandText = "ALTER TABLE Servers ADD DEFAULT 0 FOR Low_Number"
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try
                    myCommand.CommandText = "UPDATE Servers SET High_Html = 0 WHERE High_Html IS NULL"
                    myCommand.ExecuteNonQuery()
                    myCommand.CommandText = "ALTER TABLE Servers ALTER COLUMN High_Html Int Not Null"
                    myCommand.ExecuteNonQuery()
                    Try
                        myCommand.CommandText = "ALTER TABLE Servers ADD DEFAULT 0 FOR High_Html"
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try

                    myCommand.CommandText = "UPDATE Servers SET High_Number = 0 WHERE High_Number IS NULL"
                    myCommand.ExecuteNonQuery()
                    myCommand.CommandText = "ALTER TABLE Servers ALTER COLUMN High_Number Int Not Null"
                    myCommand.ExecuteNonQuery()
                    Try
                        myCommand.CommandText = "ALTER TABLE Servers ADD DEFAULT 0 FOR High_Number"
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try

                    ' conv becomes a bit, so any nonzero value stored after this point reads as 1.
                    myCommand.CommandText = "UPDATE Servers SET conv = 0 WHERE conv IS NULL"
                    myCommand.ExecuteNonQuery()
                    myCommand.CommandText = "ALTER TABLE Servers ALTER COLUMN conv bit Not Null"
                    myCommand.ExecuteNonQuery()
                    Try
                        myCommand.CommandText = "ALTER TABLE Servers ADD DEFAULT 0 FOR conv"
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try

                    ' ZID is later matched against fixed numbers in step 33. Here NULL becomes 0.
                    myCommand.CommandText = "UPDATE Servers SET ZID = 0 WHERE ZID IS NULL"
                    myCommand.ExecuteNonQuery()
                    myCommand.CommandText = "ALTER TABLE Servers ALTER COLUMN ZID Int Not Null"
                    myCommand.ExecuteNonQuery()
                    Try
                        myCommand.CommandText = "ALTER TABLE Servers ADD DEFAULT 0 FOR ZID"
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try

                End If
                ' Adds MinMax with a default of 100 years before the moment of the ALTER. Adding a
                ' NOT NULL column with a default fills the existing DBstatus row as well. Example:
                ' running the upgrade on some date D stores D minus 100 years, so the Min and Max
                ' filters cover practically all history. The Try keeps a rerun, where the column
                ' already exists, from stopping the upgrade.
                If DBversion1 < 2 Then
                    Try
                        myCommand.CommandText = "ALTER TABLE DBstatus ADD MinMax datetime NOT NULL DEFAULT DateAdd(YYYY,-100,Getdate())"
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try
                    ' Same trigger as in step 1, except that Min and Max now take only quotes
                    ' newer than DBstatus.MinMax in the row with ID 1. Raising MinMax narrows both
                    ' values for every item at its next Hist write. This ALTER runs in a Try and
                    ' failures are not logged.
                    myCommand.CommandText = "ALTER TRIGGER Hist1_Trigger " &
                                            "ON Hist " &
                                            "AFTER INSERT,UPDATE " &
                                            "AS UPDATE Items " &
                                            "Set Min=(SELECT MIN(Quote) FROM Hist WHERE ID=(SELECT ID FROM inserted) AND QuoteDate > (SELECT MinMax from DBstatus  Where Id=1)), " &
                                            "W52High=(SELECT Max(Quote) FROM Hist WHERE ID=(SELECT ID FROM inserted) AND QuoteDate > DateAdd(YYYY,-1,Getdate())), " &
                                            "W52Low=(SELECT Min(Quote) FROM Hist WHERE ID=(SELECT ID FROM inserted) AND QuoteDate > DateAdd(YYYY,-1,Getdate())), " &
                                            "Quote=(SELECT Quote FROM Hist WHERE ID=(SELECT ID FROM inserted) AND QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM inserted))), " &
                                            "Last=(SELECT Quote FROM Hist WHERE(ID = (SELECT ID FROM inserted)) AND (QuoteDate=(SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_1 WHERE (ID = (SELECT ID FROM inserted)) AND (QuoteDate < (SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_2 WHERE (ID = (SELECT ID FROM inserted))))))),Lastx=(SELECT Quote FROM Hist WHERE(ID = (SELECT ID FROM inserted)) AND (QuoteDate=(SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_1 WHERE (ID = (SELECT ID FROM inserted)) AND (DATEDIFF(day, QuoteDate, GETDATE())>0)))), " &
                                            "QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM inserted) ), " &
                                            "Volume=(SELECT Volume FROM Hist WHERE ID=(SELECT ID FROM inserted) AND QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM inserted))), " &
                                            "Low=(SELECT Low FROM Hist WHERE ID=(SELECT ID FROM inserted) AND QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM inserted))), " &
                                            "High=(SELECT High FROM Hist WHERE ID=(SELECT ID FROM inserted) AND QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM inserted))), " &
                                            "Open1=(SELECT Open1 FROM Hist WHERE ID=(SELECT ID FROM inserted) AND QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM inserted))), " &
                                            "Close1=(SELECT Close1 FROM Hist WHERE ID=(SELECT ID FROM inserted) AND QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM inserted))), " &
                                            "Max=(SELECT MAX(Quote) FROM Hist WHERE ID=(SELECT ID FROM inserted)  AND QuoteDate > (SELECT MinMax from DBstatus  Where Id=1)), " &
                                            "Volatility=(SELECT STDEVP(Quote) FROM Hist WHERE ID=(SELECT ID FROM inserted) AND QuoteDate > DateAdd(YYYY,-1,Getdate()))/Quote*100 " &
                                            "WHERE ID=(SELECT ID FROM inserted) " 'Update Trigger
                    ' Errors from the ALTER TRIGGER are swallowed without logging, so a missing
                    ' trigger passes unnoticed in this step.
                    Try
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try

                    ' DELETE trigger with the same MinMax filter on Min and Max as in
                    ' Hist1_Trigger.
                    myCommand.CommandText = "ALTER TRIGGER Hist2_Trigger " &
                                            "ON Hist " &
                                            "AFTER DELETE " &
                                            "AS UPDATE Items " &
                                            "Set Min=(SELECT MIN(Quote) FROM Hist WHERE ID=(SELECT ID FROM deleted) AND QuoteDate > (SELECT MinMax from DBstatus Where Id=1)), " &
                                            "W52High=(SELECT Max(Quote) FROM Hist WHERE ID=(SELECT ID FROM deleted) AND QuoteDate > DateAdd(YYYY,-1,Getdate())), " &
                                            "W52Low=(SELECT Min(Quote) FROM Hist WHERE ID=(SELECT ID FROM deleted) AND QuoteDate > DateAdd(YYYY,-1,Getdate())), " &
                                            "Quote=(SELECT Quote FROM Hist WHERE ID=(SELECT ID FROM deleted) AND QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM deleted))), " &
                                            "Last=(SELECT Quote FROM Hist WHERE(ID = (SELECT ID FROM deleted)) AND (QuoteDate=(SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_1 WHERE (ID = (SELECT ID FROM deleted)) AND (QuoteDate < (SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_2 WHERE (ID = (SELECT ID FROM deleted))))))),Lastx=(SELECT Quote FROM Hist WHERE(ID = (SELECT ID FROM deleted)) AND (QuoteDate=(SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_1 WHERE (ID = (SELECT ID FROM deleted)) AND (DATEDIFF(day, QuoteDate, GETDATE())>0)))), " &
                                            "QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM deleted) ), " &
                                            "Volume=(SELECT Volume FROM Hist WHERE ID=(SELECT ID FROM deleted) AND QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM deleted))), " &
                                            "Low=(SELECT Low FROM Hist WHERE ID=(SELECT ID FROM deleted) AND QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM deleted))), " &
                                            "High=(SELECT High FROM Hist WHERE ID=(SELECT ID FROM deleted) AND QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM deleted))), " &
                                            "Open1=(SELECT Open1 FROM Hist WHERE ID=(SELECT ID FROM deleted) AND QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM deleted))), " &
                                            "Close1=(SELECT Close1 FROM Hist WHERE ID=(SELECT ID FROM deleted) AND QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM deleted))), " &
                                            "Max=(SELECT MAX(Quote) FROM Hist WHERE ID=(SELECT ID FROM deleted) AND QuoteDate > (SELECT MinMax from DBstatus Where Id=1)), " &
                                            "Volatility=(SELECT STDEVP(Quote) FROM Hist WHERE ID=(SELECT ID FROM deleted) AND QuoteDate > DateAdd(YYYY,-1,Getdate()))/Quote*100 " &
                                            "WHERE ID=(SELECT ID FROM deleted) " 'Update Trigger
                    Try
                        ' This ALTER runs even when the Hist1_Trigger ALTER just above failed. The
                        ' two are independent statements, and neither failure is logged.
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try

                End If
                ' Runs the statements of step 2 again. On a database that already passed step 2,
                ' the column add fails quietly and the triggers are replaced with the same bodies,
                ' so nothing changes.
                If DBversion1 < 3 Then
                    Try
                        myCommand.CommandText = "ALTER TABLE DBstatus ADD MinMax datetime NOT NULL DEFAULT DateAdd(YYYY,-100,Getdate())"
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try
                    myCommand.CommandText = "ALTER TRIGGER Hist1_Trigger " &
                                            "ON Hist " &
                                            "AFTER INSERT,UPDATE " &
                                            "AS UPDATE Items " &
                                            "Set Min=(SELECT MIN(Quote) FROM Hist WHERE ID=(SELECT ID FROM inserted) AND QuoteDate > (SELECT MinMax from DBstatus  Where Id=1)), " &
                                            "W52High=(SELECT Max(Quote) FROM Hist WHERE ID=(SELECT ID FROM inserted) AND QuoteDate > DateAdd(YYYY,-1,Getdate())), " &
                                            "W52Low=(SELECT Min(Quote) FROM Hist WHERE ID=(SELECT ID FROM inserted) AND QuoteDate > DateAdd(YYYY,-1,Getdate())), " &
                                            "Quote=(SELECT Quote FROM Hist WHERE ID=(SELECT ID FROM inserted) AND QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM inserted))), " &
                                            "Last=(SELECT Quote FROM Hist WHERE(ID = (SELECT ID FROM inserted)) AND (QuoteDate=(SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_1 WHERE (ID = (SELECT ID FROM inserted)) AND (QuoteDate < (SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_2 WHERE (ID = (SELECT ID FROM inserted))))))),Lastx=(SELECT Quote FROM Hist WHERE(ID = (SELECT ID FROM inserted)) AND (QuoteDate=(SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_1 WHERE (ID = (SELECT ID FROM inserted)) AND (DATEDIFF(day, QuoteDate, GETDATE())>0)))), " &
                                            "QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM inserted) ), " &
                                            "Volume=(SELECT Volume FROM Hist WHERE ID=(SELECT ID FROM inserted) AND QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM inserted))), " &
                                            "Low=(SELECT Low FROM Hist WHERE ID=(SELECT ID FROM inserted) AND QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM inserted))), " &
                                            "High=(SELECT High FROM Hist WHERE ID=(SELECT ID FROM inserted) AND QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM inserted))), " &
                                            "Open1=(SELECT Open1 FROM Hist WHERE ID=(SELECT ID FROM inserted) AND QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM inserted))), " &
                                            "Close1=(SELECT Close1 FROM Hist WHERE ID=(SELECT ID FROM inserted) AND QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM inserted))), " &
                                            "Max=(SELECT MAX(Quote) FROM Hist WHERE ID=(SELECT ID FROM inserted)  AND QuoteDate > (SELECT MinMax from DBstatus  Where Id=1)), " &
                                            "Volatility=(SELECT STDEVP(Quote) FROM Hist WHERE ID=(SELECT ID FROM inserted) AND QuoteDate > DateAdd(YYYY,-1,Getdate()))/Quote*100 " &
                                            "WHERE ID=(SELECT ID FROM inserted) " 'Update Trigger
                    Try
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try

                    myCommand.CommandText = "ALTER TRIGGER Hist2_Trigger " &
                                            "ON Hist " &
                                            "AFTER DELETE " &
                                            "AS UPDATE Items " &
                                            "Set Min=(SELECT MIN(Quote) FROM Hist WHERE ID=(SELECT ID FROM deleted) AND QuoteDate > (SELECT MinMax from DBstatus Where Id=1)), " &
                                            "W52High=(SELECT Max(Quote) FROM Hist WHERE ID=(SELECT ID FROM deleted) AND QuoteDate > DateAdd(YYYY,-1,Getdate())), " &
                                            "W52Low=(SELECT Min(Quote) FROM Hist WHERE ID=(SELECT ID FROM deleted) AND QuoteDate > DateAdd(YYYY,-1,Getdate())), " &
                                            "Quote=(SELECT Quote FROM Hist WHERE ID=(SELECT ID FROM deleted) AND QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM deleted))), " &
                                            "Last=(SELECT Quote FROM Hist WHERE(ID = (SELECT ID FROM deleted)) AND (QuoteDate=(SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_1 WHERE (ID = (SELECT ID FROM deleted)) AND (QuoteDate < (SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_2 WHERE (ID = (SELECT ID FROM deleted))))))),Lastx=(SELECT Quote FROM Hist WHERE(ID = (SELECT ID FROM deleted)) AND (QuoteDate=(SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_1 WHERE (ID = (SELECT ID FROM deleted)) AND (DATEDIFF(day, QuoteDate, GETDATE())>0)))), " &
                                            "QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM deleted) ), " &
                                            "Volume=(SELECT Volume FROM Hist WHERE ID=(SELECT ID FROM deleted) AND QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM deleted))), " &
                                            "Low=(SELECT Low FROM Hist WHERE ID=(SELECT ID FROM deleted) AND QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM deleted))), " &
                                            "High=(SELECT High FROM Hist WHERE ID=(SELECT ID FROM deleted) AND QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM deleted))), " &
                                            "Open1=(SELECT Open1 FROM Hist WHERE ID=(SELECT ID FROM deleted) AND QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM deleted))), " &
                                            "Close1=(SELECT Close1 FROM Hist WHERE ID=(SELECT ID FROM deleted) AND QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM deleted))), " &
                                            "Max=(SELECT MAX(Quote) FROM Hist WHERE ID=(SELECT ID FROM deleted) AND QuoteDate > (SELECT MinMax from DBstatus Where Id=1)), " &
                                            "Volatility=(SELECT STDEVP(Quote) FROM Hist WHERE ID=(SELECT ID FROM deleted) AND QuoteDate > DateAdd(YYYY,-1,Getdate()))/Quote*100 " &
                                            "WHERE ID=(SELECT ID FROM deleted) " 'Update Trigger
                    Try
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try
                End If
                ' Adds Depots.Pos and numbers the existing depots from 1 upward. The column add is
                ' in its own Try, so an existing Pos column does not stop the renumbering.
                If DBversion1 < 4 Then
                    ' DEFAULT 0 fills every existing depot with Pos 0, which the renumbering below
                    ' replaces. Reset_DepotPos later orders by Pos and then DepotID, so depots
                    ' that share a Pos fall back to ID order there.
                    Try
                        myCommand.CommandText = "ALTER TABLE Depots ADD Pos Int NOT NULL DEFAULT 0"
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try
                    ' Reading and renumbering share one Try whose Catch is empty. A failure
                    ' partway leaves the depots renumbered up to that point and the rest at their
                    ' old Pos.
                    Try
                        ' There is no ORDER BY, so positions follow the order in which the server
                        ' returns rows. Example: DepotIDs read as 7, 3, 9 get Pos 1, 2, 3.
                        myCommand.CommandText = "Select DepotID from Depots"
                        ' Without MARS, a SqlConnection allows only one open DataReader. The
                        ' reader is therefore closed before any UPDATE is sent on the same
                        ' connection.
                        reader = myCommand.ExecuteReader
                        ' IDlist is used only in this step. Clearing it keeps the list to the IDs
                        ' read here.
                        IDlist.Clear()
                        While reader.Read
                            ' GetInt32 needs DepotID to arrive as an int. Any read error lands in
                            ' the empty Catch of this step, and no depot is renumbered.
                            IDlist.Add(reader.GetInt32(0))
                        End While
                        ' Closing here frees the connection for the UPDATEs in the loop. IDlist
                        ' already holds every ID, so nothing more is read.
                        reader.Close()
                        ' x is the Object declared at the top, reused as the loop index, so x + 1
                        ' and IDlist(x) are evaluated late-bound. The values concatenated into the
                        ' SQL are integers, so the text contains only digits.
                        For x = 0 To IDlist.Count - 1
                            myCommand.CommandText = "Update Depots Set Pos=" & x + 1 & " WHERE DepotID=" & IDlist(x)
                            myCommand.ExecuteNonQuery()
                        Next
                    Catch ex As Exception
                    End Try
                End If
                ' Clears column filters on the main grid so none of them stay on after the
                ' upgrade. Any error, for example when the form or grid is not available, is
                ' ignored so that the database steps continue.
                If DBversion1 < 5 Then
                    Try
                        Start.GridView1.ClearColumnsFilter()
                    Catch ex As Exception
                    End Try
                End If

                ' AUTO_SHRINK ON lets the server reduce the database files automatically.
                If DBversion1 < 6 Then 'compress db
                    Try
                        ' ALTER DATABASE needs the database name as an identifier. Doubling every
                        ' "]" keeps a name with brackets inside one quoted identifier. Example:
                        ' a]b becomes [a]]b]. The statement needs permission to alter the
                        ' database, and a failure here is ignored.
                        myCommand.CommandText = "ALTER DATABASE [" & Replace(DB, "]", "]]") & "] SET AUTO_SHRINK ON"
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try
                End If

                ' Step 8. There is no step 7, so a database at 6 continues directly here. The only
                ' change in both triggers is that Volatility becomes STDEVP divided by 100 instead
                ' of a percentage of Quote. Example: STDEVP 2 gives 0.02 regardless of the quote.
                ' Zero quotes no longer affect this division.
                If DBversion1 < 8 Then
                    myCommand.CommandText = "ALTER TRIGGER Hist1_Trigger " &
                                            "ON Hist " &
                                            "AFTER INSERT,UPDATE " &
                                            "AS UPDATE Items " &
                                            "Set Min=(SELECT MIN(Quote) FROM Hist WHERE ID=(SELECT ID FROM inserted) AND QuoteDate > (SELECT MinMax from DBstatus  Where Id=1)), " &
                                            "W52High=(SELECT Max(Quote) FROM Hist WHERE ID=(SELECT ID FROM inserted) AND QuoteDate > DateAdd(YYYY,-1,Getdate())), " &
                                            "W52Low=(SELECT Min(Quote) FROM Hist WHERE ID=(SELECT ID FROM inserted) AND QuoteDate > DateAdd(YYYY,-1,Getdate())), " &
                                            "Quote=(SELECT Quote FROM Hist WHERE ID=(SELECT ID FROM inserted) AND QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM inserted))), " &
                                            "Last=(SELECT Quote FROM Hist WHERE(ID = (SELECT ID FROM inserted)) AND (QuoteDate=(SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_1 WHERE (ID = (SELECT ID FROM inserted)) AND (QuoteDate < (SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_2 WHERE (ID = (SELECT ID FROM inserted))))))),Lastx=(SELECT Quote FROM Hist WHERE(ID = (SELECT ID FROM inserted)) AND (QuoteDate=(SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_1 WHERE (ID = (SELECT ID FROM inserted)) AND (DATEDIFF(day, QuoteDate, GETDATE())>0)))), " &
                                            "QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM inserted) ), " &
                                            "Volume=(SELECT Volume FROM Hist WHERE ID=(SELECT ID FROM inserted) AND QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM inserted))), " &
                                            "Low=(SELECT Low FROM Hist WHERE ID=(SELECT ID FROM inserted) AND QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM inserted))), " &
                                            "High=(SELECT High FROM Hist WHERE ID=(SELECT ID FROM inserted) AND QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM inserted))), " &
                                            "Open1=(SELECT Open1 FROM Hist WHERE ID=(SELECT ID FROM inserted) AND QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM inserted))), " &
                                            "Close1=(SELECT Close1 FROM Hist WHERE ID=(SELECT ID FROM inserted) AND QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM inserted))), " &
                                            "Max=(SELECT MAX(Quote) FROM Hist WHERE ID=(SELECT ID FROM inserted)  AND QuoteDate > (SELECT MinMax from DBstatus  Where Id=1)), " &
                                            "Volatility=(SELECT STDEVP(Quote) FROM Hist WHERE ID=(SELECT ID FROM inserted) AND QuoteDate > DateAdd(YYYY,-1,Getdate()))/100 " &
                                            "WHERE ID=(SELECT ID FROM inserted) " 'Update Trigger
                    Try
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try

                    myCommand.CommandText = "ALTER TRIGGER Hist2_Trigger " &
                                            "ON Hist " &
                                            "AFTER DELETE " &
                                            "AS UPDATE Items " &
                                            "Set Min=(SELECT MIN(Quote) FROM Hist WHERE ID=(SELECT ID FROM deleted) AND QuoteDate > (SELECT MinMax from DBstatus Where Id=1)), " &
                                            "W52High=(SELECT Max(Quote) FROM Hist WHERE ID=(SELECT ID FROM deleted) AND QuoteDate > DateAdd(YYYY,-1,Getdate())), " &
                                            "W52Low=(SELECT Min(Quote) FROM Hist WHERE ID=(SELECT ID FROM deleted) AND QuoteDate > DateAdd(YYYY,-1,Getdate())), " &
                                            "Quote=(SELECT Quote FROM Hist WHERE ID=(SELECT ID FROM deleted) AND QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM deleted))), " &
                                            "Last=(SELECT Quote FROM Hist WHERE(ID = (SELECT ID FROM deleted)) AND (QuoteDate=(SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_1 WHERE (ID = (SELECT ID FROM deleted)) AND (QuoteDate < (SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_2 WHERE (ID = (SELECT ID FROM deleted))))))),Lastx=(SELECT Quote FROM Hist WHERE(ID = (SELECT ID FROM deleted)) AND (QuoteDate=(SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_1 WHERE (ID = (SELECT ID FROM deleted)) AND (DATEDIFF(day, QuoteDate, GETDATE())>0)))), " &
                                            "QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM deleted) ), " &
                                            "Volume=(SELECT Volume FROM Hist WHERE ID=(SELECT ID FROM deleted) AND QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM deleted))), " &
                                            "Low=(SELECT Low FROM Hist WHERE ID=(SELECT ID FROM deleted) AND QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM deleted))), " &
                                            "High=(SELECT High FROM Hist WHERE ID=(SELECT ID FROM deleted) AND QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM deleted))), " &
                                            "Open1=(SELECT Open1 FROM Hist WHERE ID=(SELECT ID FROM deleted) AND QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM deleted))), " &
                                            "Close1=(SELECT Close1 FROM Hist WHERE ID=(SELECT ID FROM deleted) AND QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM deleted))), " &
                                            "Max=(SELECT MAX(Quote) FROM Hist WHERE ID=(SELECT ID FROM deleted) AND QuoteDate > (SELECT MinMax from DBstatus Where Id=1)), " &
                                            "Volatility=(SELECT STDEVP(Quote) FROM Hist WHERE ID=(SELECT ID FROM deleted) AND QuoteDate > DateAdd(YYYY,-1,Getdate()))/100 " &
                                            "WHERE ID=(SELECT ID FROM deleted) " 'Update Trigger
                    ' A failed ALTER TRIGGER is swallowed without logging, as in step 2.
                    Try
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try
                End If
                If DBversion1 < 9 Then
                    ' Widens Volume so that values above the Int range, 2147483647, fit. Failures
                    ' are logged and the upgrade continues. Step 32 checks the type again.
                    myCommand.CommandText = "ALTER TABLE Hist ALTER COLUMN Volume BigInt "
                    Try
                        ' Write_Hist binds @Volume as SqlDbType.BigInt. After this ALTER the
                        ' column has the same type.
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                        LogExc(ex)
                    End Try
                End If

                ' Step 10 replaces the cached Items columns with QCview, which computes them from
                ' Hist and Trans at read time. The steps run in this order: create the view,
                ' remove the triggers, then drop the Items columns that the triggers used to fill.
                ' CREATE VIEW fails when QCview already exists; the error is logged and the
                ' remaining steps still run.
                If DBversion1 < 10 Then
                    'Add CurRate to QCView
                    myCommand.CommandText = "CREATE View QCview AS " &
                        "SELECT     Items.ID,  Items.Item,  Items.WKN,  Items.ISIN,  Items.TICKER,  Hist_2.Quote,  " &
                        " (SELECT     Quote FROM Hist AS Hist_4 WHERE (ID = Items.ID) AND (QuoteDate = " &
                        "                                  (SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_1 WHERE (ID = Items.ID) AND " &
                        "(QuoteDate <                                           (SELECT     MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_2 WHERE (ID = Items.ID)))))) AS Last, " &
                        "  " &
                        "(SELECT     Quote FROM Hist AS Hist_5 WHERE (ID = Items.ID) AND (QuoteDate = " &
                        "                                  (SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_1 WHERE (ID = Items.ID) AND " &
                        "(DATEDIFF(day, QuoteDate, GETDATE()) > 0)))) AS Lastx, " &
                        " Items.Updated,  Hist_2.Volume,  Hist_2.Open1,  Hist_2.Close1,  Hist_2.Low,  " &
                        "Hist_2.High,  " &
                        " (SELECT     MIN(Quote) AS Expr1 FROM Hist AS Hist_6 WHERE (ID = Items.ID) AND (QuoteDate > DATEADD(YYYY, - 1, GETDATE()))) AS W52Low,  " &
                        " (SELECT     MAX(Quote) AS Expr1 FROM Hist AS Hist_6 WHERE (ID = Items.ID) AND (QuoteDate > DATEADD(YYYY, - 1, GETDATE()))) AS W52High,  " &
                        " (SELECT     MIN(Quote) AS Expr1 FROM Hist WHERE (ID = Items.ID) AND (QuoteDate > " &
                        "                                  (SELECT MinMax FROM DBstatus WHERE (ID = 1)))) AS Min,  " &
                        " (SELECT     MAX(Quote) AS Expr1 FROM Hist AS Hist_3 WHERE (ID = Items.ID) AND (QuoteDate > " &
                        "                                  (SELECT MinMax FROM  DBstatus AS DBstatus_1 WHERE (ID = 1)))) AS Max,   " &
                        " (SELECT     STDEV(Quote) AS Expr1 FROM Hist AS Hist_7 WHERE (ID = Items.ID) AND (QuoteDate > DATEADD(YYYY, - 1, GETDATE()))) AS Volatility, " &
                        " Items.SL,  Items.SB,  0 AS APR,  Items.Comments,  Items.Error,  Items.Hide, " &
                        " Items.ExcludeFromExport,  Items.Skip,  Items.StockExchange,  Items.ServerID, " &
                        " Items.CategoryTypeID,  Items.CategoryRegionID,  Items.DepotID,  Hist_2.QuoteDate, " &
                        " Items.CurID,  Items.CurRate,  Items.CategorySectorID,  Items.CategoryCustomID," &
                        "  (SELECT SUM(Fee) FROM Trans WHERE  (ID = Items.ID)) AS FeesX,  (SELECT " &
                        "SUM(Shares) FROM Trans WHERE (ID = Items.ID)) AS Quantity,  " &
                        "(SELECT SUM(Shares*Price+Fee) FROM Trans WHERE (ID = Items.ID) AND (Type=" & CStr(1) & "OR Type=" & CStr(2) & ")) AS InvestX,  " &
                        "(SELECT SUM(Price) FROM Trans WHERE (ID = Items.ID) AND (Type=" & CStr(3) & ")) AS DividendsX " &
                        " FROM Hist AS Hist_2 RIGHT OUTER JOIN " &
                        " Items ON Hist_2.ID = Items.ID WHERE (COALESCE (Hist_2.QuoteDate, 0) = " &
                        "                          (SELECT   COALESCE(MAX(QuoteDate),0) AS Expr1 FROM Hist AS Hist_1 " &
                        "                            WHERE      (ID = Items.ID)))"
                    ' Failures of CREATE VIEW are logged and do not stop the rest of step 10.
                    Try
                        ' The RIGHT OUTER JOIN with the COALESCE filter keeps only the newest Hist
                        ' row of each item as Hist_2. An item with no Hist row at all still
                        ' appears once: both sides of the comparison become 0, and its quote,
                        ' volume and price columns are NULL.
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                        LogExc(ex)
                    End Try

                    'Remove Hist triggers
                    myCommand.CommandText = "if exists (select * from sysobjects where name = 'Hist2_Trigger') ALTER TABLE Hist DISABLE TRIGGER Hist2_Trigger"
                    ' Every removal below first checks sysobjects by name. A trigger that is
                    ' already gone therefore causes no error, and only a real failure reaches
                    ' LogExc.
                    Try
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                        LogExc(ex)
                    End Try
                    myCommand.CommandText = "if exists (select * from sysobjects where name = 'Hist1_Trigger') ALTER TABLE Hist DISABLE TRIGGER Hist1_Trigger"
                    Try
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                        LogExc(ex)
                    End Try
                    myCommand.CommandText = "if exists (select * from sysobjects where name = 'Hist2_Trigger') drop trigger Hist2_Trigger"
                    Try
                        ' Once both Hist triggers are gone, a Hist write such as Write_Hist's
                        ' INSERT, or its UPDATE after error 2601, changes only Hist. The values
                        ' the triggers copied into Items are computed by QCview when it is read.
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                        LogExc(ex)
                    End Try
                    myCommand.CommandText = "if exists (select * from sysobjects where name = 'Hist1_Trigger') drop trigger Hist1_Trigger"
                    Try
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                        LogExc(ex)
                    End Try
                    'Remove Trigger on Trans table
                    myCommand.CommandText = "if exists (select * from sysobjects where name = 'Trans2_Trigger') ALTER TABLE Trans DISABLE TRIGGER Trans2_Trigger"
                    ' The two Trans triggers are removed the same way: disable first, then drop,
                    ' each behind its own existence check and its own logged Try.
                    Try
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                        LogExc(ex)
                    End Try
                    myCommand.CommandText = "if exists (select * from sysobjects where name = 'Trans1_Trigger') ALTER TABLE Trans DISABLE TRIGGER Trans1_Trigger"
                    Try
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                        LogExc(ex)
                    End Try
                    myCommand.CommandText = "if exists (select * from sysobjects where name = 'Trans2_Trigger') drop trigger Trans2_Trigger"
                    Try
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                        LogExc(ex)
                    End Try
                    myCommand.CommandText = "if exists (select * from sysobjects where name = 'Trans1_Trigger') drop trigger Trans1_Trigger"
                    Try
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                        LogExc(ex)
                    End Try


                    'Drop Items.Quote etc columns
                    myCommand.CommandText = "IF EXISTS (SELECT * FROM syscolumns WHERE id = object_id('Items') AND name = 'Quote') ALTER TABLE Items DROP COLUMN Quote"
                    ' Each Items column is dropped only if syscolumns still lists it, so a run
                    ' that stopped halfway can resume without errors from columns already gone.
                    ' The view created above takes Quote and the other values from Hist_2 and from
                    ' subqueries, not from Items, so these drops leave it valid.
                    Try
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                        LogExc(ex)
                    End Try
                    myCommand.CommandText = "IF EXISTS (SELECT * FROM syscolumns WHERE id = object_id('Items') AND name = 'Last') ALTER TABLE Items DROP COLUMN Last"
                    Try
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                        LogExc(ex)
                    End Try
                    myCommand.CommandText = "IF EXISTS (SELECT * FROM syscolumns WHERE id = object_id('Items') AND name = 'Lastx') ALTER TABLE Items DROP COLUMN Lastx"
                    Try
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                        LogExc(ex)
                    End Try
                    myCommand.CommandText = "IF EXISTS (SELECT * FROM syscolumns WHERE id = object_id('Items') AND name = 'QuoteDate') ALTER TABLE Items DROP COLUMN QuoteDate"
                    Try
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                        LogExc(ex)
                    End Try
                    myCommand.CommandText = "IF EXISTS (SELECT * FROM syscolumns WHERE id = object_id('Items') AND name = 'Volume') ALTER TABLE Items DROP COLUMN Volume"
                    Try
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                        LogExc(ex)
                    End Try
                    myCommand.CommandText = "IF EXISTS (SELECT * FROM syscolumns WHERE id = object_id('Items') AND name = 'Open1') ALTER TABLE Items DROP COLUMN Open1"
                    Try
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                        LogExc(ex)
                    End Try
                    myCommand.CommandText = "IF EXISTS (SELECT * FROM syscolumns WHERE id = object_id('Items') AND name = 'Close1') ALTER TABLE Items DROP COLUMN Close1"
                    Try
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                        LogExc(ex)
                    End Try
                    myCommand.CommandText = "IF EXISTS (SELECT * FROM syscolumns WHERE id = object_id('Items') AND name = 'Low') ALTER TABLE Items DROP COLUMN Low"
                    Try
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                        LogExc(ex)
                    End Try
                    myCommand.CommandText = "IF EXISTS (SELECT * FROM syscolumns WHERE id = object_id('Items') AND name = 'High') ALTER TABLE Items DROP COLUMN High"
                    Try
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                        LogExc(ex)
                    End Try
                    myCommand.CommandText = "IF EXISTS (SELECT * FROM syscolumns WHERE id = object_id('Items') AND name = 'W52Low') ALTER TABLE Items DROP COLUMN W52Low"
                    Try
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                        LogExc(ex)
                    End Try
                    myCommand.CommandText = "IF EXISTS (SELECT * FROM syscolumns WHERE id = object_id('Items') AND name = 'W52High') ALTER TABLE Items DROP COLUMN W52High"
                    Try
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                        LogExc(ex)
                    End Try
                    myCommand.CommandText = "IF EXISTS (SELECT * FROM syscolumns WHERE id = object_id('Items') AND name = 'Min') ALTER TABLE Items DROP COLUMN Min"
                    Try
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                        LogExc(ex)
                    End Try

                    ' The view defines no MinDate or MaxDate. After these drops, neither value
                    ' exists in Items or in QCview.
                    myCommand.CommandText = "IF EXISTS (SELECT * FROM syscolumns WHERE id = object_id('Items') AND name = 'MinDate') ALTER TABLE Items DROP COLUMN MinDate"
                    Try
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                        LogExc(ex)
                    End Try
                    myCommand.CommandText = "IF EXISTS (SELECT * FROM syscolumns WHERE id = object_id('Items') AND name = 'Max') ALTER TABLE Items DROP COLUMN Max"
                    Try
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                        LogExc(ex)
                    End Try
                    myCommand.CommandText = "IF EXISTS (SELECT * FROM syscolumns WHERE id = object_id('Items') AND name = 'MaxDate') ALTER TABLE Items DROP COLUMN MaxDate"
                    Try
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                        LogExc(ex)
                    End Try
                    myCommand.CommandText = "IF EXISTS (SELECT * FROM syscolumns WHERE id = object_id('Items') AND name = 'Volatility') ALTER TABLE Items DROP COLUMN Volatility"
                    Try
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                        LogExc(ex)
                    End Try
                    ' Quantity is now SUM(Shares) over all of an item's transactions in QCview.
                    ' valcalc builds the same running total per item for the value chart.
                    myCommand.CommandText = "IF EXISTS (SELECT * FROM syscolumns WHERE id = object_id('Items') AND name = 'Quantity') ALTER TABLE Items DROP COLUMN Quantity"
                    Try
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                        LogExc(ex)
                    End Try
                    myCommand.CommandText = "IF EXISTS (SELECT * FROM syscolumns WHERE id = object_id('Items') AND name = 'InvestX') ALTER TABLE Items DROP COLUMN InvestX"
                    Try
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                        LogExc(ex)
                    End Try
                    myCommand.CommandText = "IF EXISTS (SELECT * FROM syscolumns WHERE id = object_id('Items') AND name = 'DividendsX') ALTER TABLE Items DROP COLUMN DividendsX"
                    Try
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                        LogExc(ex)
                    End Try
                    myCommand.CommandText = "IF EXISTS (SELECT * FROM syscolumns WHERE id = object_id('Items') AND name = 'FeesX') ALTER TABLE Items DROP COLUMN FeesX"
                    Try
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                        LogExc(ex)
                    End Try
                    ' QCview supplies APR as the constant 0, so a grid bound to the view still
                    ' finds an APR column after Items.APR is gone.
                    myCommand.CommandText = "IF EXISTS (SELECT * FROM syscolumns WHERE id = object_id('Items') AND name = 'APR') ALTER TABLE Items DROP COLUMN APR"
                    Try
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                        LogExc(ex)
                    End Try
                    ' Called after all statements of this step have been attempted, whether or not
                    ' some of them failed and were logged.
                    Configform.Rebuild_Database()
                End If
                ' DROP VIEW and CREATE VIEW replace the whole view definition. The drop is not in
                ' a Try, so a failure here aborts the upgrade without writing the version. Later
                ' steps that only change the view use the same pattern.
                If DBversion1 < 11 Then
                    myCommand.CommandText = "if exists (select * from sysobjects where name = 'QCview') drop view QCview"
                    myCommand.ExecuteNonQuery()
                    ' Same view as in step 10, without Items.Error and Items.Updated. The view
                    ' must stop selecting a column before that column is dropped. Otherwise later
                    ' reads of the view fail.
                    myCommand.CommandText = "CREATE View QCview AS " &
                        "SELECT     Items.ID,  Items.Item,  Items.WKN,  Items.ISIN,  Items.TICKER,  Hist_2.Quote,  " &
                        " (SELECT     Quote FROM Hist AS Hist_4 WHERE (ID = Items.ID) AND (QuoteDate = " &
                        "                                  (SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_1 WHERE (ID = Items.ID) AND " &
                        "(QuoteDate <                                           (SELECT     MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_2 WHERE (ID = Items.ID)))))) AS Last, " &
                        "  " &
                        "(SELECT     Quote FROM Hist AS Hist_5 WHERE (ID = Items.ID) AND (QuoteDate = " &
                        "                                  (SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_1 WHERE (ID = Items.ID) AND " &
                        "(DATEDIFF(day, QuoteDate, GETDATE()) > 0)))) AS Lastx, " &
                        " Hist_2.Volume,  Hist_2.Open1,  Hist_2.Close1,  Hist_2.Low,  " &
                        "Hist_2.High,  " &
                        " (SELECT     MIN(Quote) AS Expr1 FROM Hist AS Hist_6 WHERE (ID = Items.ID) AND (QuoteDate > DATEADD(YYYY, - 1, GETDATE()))) AS W52Low,  " &
                        " (SELECT     MAX(Quote) AS Expr1 FROM Hist AS Hist_6 WHERE (ID = Items.ID) AND (QuoteDate > DATEADD(YYYY, - 1, GETDATE()))) AS W52High,  " &
                        " (SELECT     MIN(Quote) AS Expr1 FROM Hist WHERE (ID = Items.ID) AND (QuoteDate > " &
                        "                                  (SELECT MinMax FROM DBstatus WHERE (ID = 1)))) AS Min,  " &
                        " (SELECT     MAX(Quote) AS Expr1 FROM Hist AS Hist_3 WHERE (ID = Items.ID) AND (QuoteDate > " &
                        "                                  (SELECT MinMax FROM  DBstatus AS DBstatus_1 WHERE (ID = 1)))) AS Max,   " &
                        " (SELECT     STDEV(Quote) AS Expr1 FROM Hist AS Hist_7 WHERE (ID = Items.ID) AND (QuoteDate > DATEADD(YYYY, - 1, GETDATE()))) AS Volatility, " &
                        " Items.SL,  Items.SB,  0 AS APR,  Items.Comments,  Items.Hide, " &
                        " Items.ExcludeFromExport,  Items.Skip,  Items.StockExchange,  Items.ServerID, " &
                        " Items.CategoryTypeID,  Items.CategoryRegionID,  Items.DepotID,  Hist_2.QuoteDate, " &
                        " Items.CurID,  Items.CurRate,  Items.CategorySectorID,  Items.CategoryCustomID," &
                        "  (SELECT SUM(Fee) FROM Trans WHERE  (ID = Items.ID)) AS FeesX,  (SELECT " &
                        "SUM(Shares) FROM Trans WHERE (ID = Items.ID)) AS Quantity,  " &
                        "(SELECT SUM(Shares*Price+Fee) FROM Trans WHERE (ID = Items.ID) AND (Type=" & CStr(1) & "OR Type=" & CStr(2) & ")) AS InvestX,  " &
                        "(SELECT SUM(Price) FROM Trans WHERE (ID = Items.ID) AND (Type=" & CStr(3) & ")) AS DividendsX " &
                        " FROM Hist AS Hist_2 RIGHT OUTER JOIN " &
                        " Items ON Hist_2.ID = Items.ID WHERE (COALESCE (Hist_2.QuoteDate, 0) = " &
                        "                          (SELECT   COALESCE(MAX(QuoteDate),0) AS Expr1 FROM Hist AS Hist_1 " &
                        "                            WHERE      (ID = Items.ID)))"
                    Try
                        ' In this view, Quantity sums Shares over every transaction type, InvestX
                        ' sums Shares*Price+Fee over types 1 and 2, and DividendsX sums Price over
                        ' type 3. Example: a buy of 10 at 5 with fee 1 plus a dividend of 3 gives
                        ' Quantity 10, InvestX 51 and DividendsX 3.
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                        LogExc(ex)
                    End Try


                    ' Error can be dropped because the view created just above no longer selects
                    ' it. The existence check keeps a rerun from failing on the column that is
                    ' already gone.
                    myCommand.CommandText = "IF EXISTS (SELECT * FROM syscolumns WHERE id = object_id('Items') AND name = 'Error') ALTER TABLE Items DROP COLUMN Error"
                    Try
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                        LogExc(ex)
                    End Try
                    ' Drops Items.Updated, which the view created just above no longer selects.
                    myCommand.CommandText = "IF EXISTS (SELECT * FROM syscolumns WHERE id = object_id('Items') AND name = 'Updated') ALTER TABLE Items DROP COLUMN Updated"
                    Try
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                        LogExc(ex)
                    End Try
                End If
                If DBversion1 < 12 Then   'Delete duplicates caused from rounding errors and add unique index for Hist Table
                    ' Removes Hist rows whose ID and QuoteDate also occur in another Hist row.
                    ' This has to finish before the unique index is created, because CREATE UNIQUE
                    ' INDEX fails while any (ID, QuoteDate) pair appears twice. On a large Hist
                    ' table, the nested COUNT subqueries can run longer than the command's default
                    ' 30-second timeout. A timeout is logged, and the index creation then fails as
                    ' well.
                    myCommand.CommandText =
                        "DELETE FROM Hist WHERE (HistID IN " &
                        " (SELECT HistID AS Expr1 FROM Hist AS Hist_2 " &
                        " WHERE (HistID IN " &
                        " (SELECT HistID FROM  " &
                        " Hist AS t " &
                        " WHERE ((SELECT COUNT(*) AS Expr1 FROM Hist AS Hist_1 " &
                        " WHERE (ID = t.ID) AND (QuoteDate = t.QuoteDate)) > 1)))))  " &
                        "AND (HistID < " &
                        " (SELECT MAX(HistID) AS Expr1 FROM  " &
                        " Hist AS Hist_3 " &
                        " WHERE (Hist_3.ID = Hist.ID) AND (Hist_3.QuoteDate = Hist.QuoteDate) AND (HistID IN " &
                        " (SELECT HistID AS Expr1 FROM  " &
                        " Hist AS Hist_2 " &
                        " WHERE (HistID IN " &
                        " (SELECT HistID  FROM  " &
                        " Hist AS t " &
                        " WHERE ((SELECT COUNT(*) AS Expr1 FROM Hist AS Hist_1 " &
                        " WHERE (ID = t.ID) AND (QuoteDate = t.QuoteDate)) > 1)))))))"
                    ' Of each group of rows that share ID and QuoteDate, only the row with the
                    ' highest HistID survives. A row is deleted when its HistID is below the
                    ' group's MAX(HistID). Example: HistIDs 5, 8 and 9 for one ID and QuoteDate
                    ' leave only 9. Rows without a duplicate are not touched.
                    Try
                        ' ExecuteNonQuery returns the number of deleted rows. x is reused here to
                        ' hold it for the log line.
                        x = myCommand.ExecuteNonQuery()
                        ' x holds a boxed Integer here, so ToString gives the plain count.
                        ' Example: "3 duplicates deleted."
                        Log(x.ToString & " duplicates deleted.")
                    Catch ex As Exception
                        LogExc(ex)
                    End Try
                    ' The sysindexes lookup matches the name in any table. The old DROP INDEX
                    ' table.index syntax removes only Hist's index, so the new definition below
                    ' can be created.
                    myCommand.CommandText = "IF EXISTS (SELECT name FROM sysindexes WHERE name = 'Quote_IDX') DROP INDEX Hist.Quote_IDX "
                    Try
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                        LogExc(ex)
                    End Try
                    ' After this, Hist accepts one row per ID and QuoteDate. A second insert with
                    ' the same ID and the same datetime fails, so writers have to update the
                    ' existing row instead. QuoteDate is a datetime, so two times on the same day
                    ' count as different keys.
                    myCommand.CommandText = "CREATE UNIQUE INDEX Quote_IDX ON Hist " &
                                            "(ID, QuoteDate) "
                    Try
                        ' Write_Hist relies on this index. Its INSERT fails with error 2601 when
                        ' the ID and QuoteDate already exist, and it then updates that row and
                        ' returns q(380), which Update_item reports as "ok".
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                        LogExc(ex)
                    End Try
                    ' Called even when the delete or the index creation failed and was logged.
                    Configform.Rebuild_Database()
                End If
                ' Volatility becomes the sample STDEV of the last year as a percentage of the
                ' current quote. Example: STDEV 2.5 at a quote of 50 gives 5. A zero quote is
                ' handled only from step 27 on.
                If DBversion1 < 13 Then
                    ' Volatility in percent of the current quote
                    myCommand.CommandText = "if exists (select * from sysobjects where name = 'QCview') drop view QCview"
                    myCommand.ExecuteNonQuery()
                    ' STDEV over fewer than two quotes within the year is NULL, so an item with a
                    ' single recent quote shows no Volatility. Last and Lastx keep the meanings
                    ' they had in the triggers.
                    myCommand.CommandText = "CREATE View QCview AS " &
                        "SELECT     Items.ID,  Items.Item,  Items.WKN,  Items.ISIN,  Items.TICKER,  Hist_2.Quote,  " &
                        " (SELECT     Quote FROM Hist AS Hist_4 WHERE (ID = Items.ID) AND (QuoteDate = " &
                        "                                  (SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_1 WHERE (ID = Items.ID) AND " &
                        "(QuoteDate <                                           (SELECT     MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_2 WHERE (ID = Items.ID)))))) AS Last, " &
                        "  " &
                        "(SELECT     Quote FROM Hist AS Hist_5 WHERE (ID = Items.ID) AND (QuoteDate = " &
                        "                                  (SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_1 WHERE (ID = Items.ID) AND " &
                        "(DATEDIFF(day, QuoteDate, GETDATE()) > 0)))) AS Lastx, " &
                        " Hist_2.Volume,  Hist_2.Open1,  Hist_2.Close1,  Hist_2.Low,  " &
                        "Hist_2.High,  " &
                        " (SELECT     MIN(Quote) AS Expr1 FROM Hist AS Hist_6 WHERE (ID = Items.ID) AND (QuoteDate > DATEADD(YYYY, - 1, GETDATE()))) AS W52Low,  " &
                        " (SELECT     MAX(Quote) AS Expr1 FROM Hist AS Hist_6 WHERE (ID = Items.ID) AND (QuoteDate > DATEADD(YYYY, - 1, GETDATE()))) AS W52High,  " &
                        " (SELECT     MIN(Quote) AS Expr1 FROM Hist WHERE (ID = Items.ID) AND (QuoteDate > " &
                        "                                  (SELECT MinMax FROM DBstatus WHERE (ID = 1)))) AS Min,  " &
                        " (SELECT     MAX(Quote) AS Expr1 FROM Hist AS Hist_3 WHERE (ID = Items.ID) AND (QuoteDate > " &
                        "                                  (SELECT MinMax FROM  DBstatus AS DBstatus_1 WHERE (ID = 1)))) AS Max,   " &
                        " (SELECT     STDEV(Quote) AS Expr1 FROM Hist AS Hist_7 WHERE (ID = Items.ID) AND (QuoteDate > DATEADD(YYYY, - 1, GETDATE())))/Hist_2.Quote*100 AS Volatility, " &
                        " Items.SL,  Items.SB,  0 AS APR,  Items.Comments,  Items.Hide, " &
                        " Items.ExcludeFromExport,  Items.Skip,  Items.StockExchange,  Items.ServerID, " &
                        " Items.CategoryTypeID,  Items.CategoryRegionID,  Items.DepotID,  Hist_2.QuoteDate, " &
                        " Items.CurID,  Items.CurRate,  Items.CategorySectorID,  Items.CategoryCustomID," &
                        "  (SELECT SUM(Fee) FROM Trans WHERE  (ID = Items.ID)) AS FeesX,  (SELECT " &
                        "SUM(Shares) FROM Trans WHERE (ID = Items.ID)) AS Quantity,  " &
                        "(SELECT SUM(Shares*Price+Fee) FROM Trans WHERE (ID = Items.ID) AND (Type=" & CStr(1) & "OR Type=" & CStr(2) & ")) AS InvestX,  " &
                        "(SELECT SUM(Price) FROM Trans WHERE (ID = Items.ID) AND (Type=" & CStr(3) & ")) AS DividendsX " &
                        " FROM Hist AS Hist_2 RIGHT OUTER JOIN " &
                        " Items ON Hist_2.ID = Items.ID WHERE (COALESCE (Hist_2.QuoteDate, 0) = " &
                        "                          (SELECT   COALESCE(MAX(QuoteDate),0) AS Expr1 FROM Hist AS Hist_1 " &
                        "                            WHERE      (ID = Items.ID)))"
                    Try
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                        LogExc(ex)
                    End Try
                End If
                ' CurRate now comes from Currencies.Rate for the item's CurID. An item whose CurID
                ' matches no currency gets NULL.
                If DBversion1 < 14 Then
                    ' CurRate from Currencies table
                    myCommand.CommandText = "if exists (select * from sysobjects where name = 'QCview') drop view QCview"
                    myCommand.ExecuteNonQuery()
                    ' CurRate's subquery must return at most one row. CurHist in step 15
                    ' references Currencies(CurID), which requires CurID to be a key there, so at
                    ' most one currency row matches each item.
                    myCommand.CommandText = "CREATE View QCview AS " &
                        "SELECT     Items.ID,  Items.Item,  Items.WKN,  Items.ISIN,  Items.TICKER,  Hist_2.Quote,  " &
                        " (SELECT     Quote FROM Hist AS Hist_4 WHERE (ID = Items.ID) AND (QuoteDate = " &
                        "                                  (SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_1 WHERE (ID = Items.ID) AND " &
                        "(QuoteDate <                                           (SELECT     MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_2 WHERE (ID = Items.ID)))))) AS Last, " &
                        "  " &
                        "(SELECT     Quote FROM Hist AS Hist_5 WHERE (ID = Items.ID) AND (QuoteDate = " &
                        "                                  (SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_1 WHERE (ID = Items.ID) AND " &
                        "(DATEDIFF(day, QuoteDate, GETDATE()) > 0)))) AS Lastx, " &
                        " Hist_2.Volume,  Hist_2.Open1,  Hist_2.Close1,  Hist_2.Low,  " &
                        "Hist_2.High,  " &
                        " (SELECT     MIN(Quote) AS Expr1 FROM Hist AS Hist_6 WHERE (ID = Items.ID) AND (QuoteDate > DATEADD(YYYY, - 1, GETDATE()))) AS W52Low,  " &
                        " (SELECT     MAX(Quote) AS Expr1 FROM Hist AS Hist_6 WHERE (ID = Items.ID) AND (QuoteDate > DATEADD(YYYY, - 1, GETDATE()))) AS W52High,  " &
                        " (SELECT     MIN(Quote) AS Expr1 FROM Hist WHERE (ID = Items.ID) AND (QuoteDate > " &
                        "                                  (SELECT MinMax FROM DBstatus WHERE (ID = 1)))) AS Min,  " &
                        " (SELECT     MAX(Quote) AS Expr1 FROM Hist AS Hist_3 WHERE (ID = Items.ID) AND (QuoteDate > " &
                        "                                  (SELECT MinMax FROM  DBstatus AS DBstatus_1 WHERE (ID = 1)))) AS Max,   " &
                        " (SELECT     STDEV(Quote) AS Expr1 FROM Hist AS Hist_7 WHERE (ID = Items.ID) AND (QuoteDate > DATEADD(YYYY, - 1, GETDATE())))/Hist_2.Quote*100 AS Volatility, " &
                        " Items.SL,  Items.SB,  0 AS APR,  Items.Comments,  Items.Hide, " &
                        " Items.ExcludeFromExport,  Items.Skip,  Items.StockExchange,  Items.ServerID, " &
                        " Items.CategoryTypeID,  Items.CategoryRegionID,  Items.DepotID,  Hist_2.QuoteDate, " &
                        " Items.CurID,  (SELECT Rate FROM Currencies WHERE (CurID = Items.CurID)) AS CurRate,  Items.CategorySectorID,  Items.CategoryCustomID," &
                        "  (SELECT SUM(Fee) FROM Trans WHERE  (ID = Items.ID)) AS FeesX,  (SELECT " &
                        "SUM(Shares) FROM Trans WHERE (ID = Items.ID)) AS Quantity,  " &
                        "(SELECT SUM(Shares*Price+Fee) FROM Trans WHERE (ID = Items.ID) AND (Type=" & CStr(1) & "OR Type=" & CStr(2) & ")) AS InvestX,  " &
                        "(SELECT SUM(Price) FROM Trans WHERE (ID = Items.ID) AND (Type=" & CStr(3) & ")) AS DividendsX " &
                        " FROM Hist AS Hist_2 RIGHT OUTER JOIN " &
                        " Items ON Hist_2.ID = Items.ID WHERE (COALESCE (Hist_2.QuoteDate, 0) = " &
                        "                          (SELECT   COALESCE(MAX(QuoteDate),0) AS Expr1 FROM Hist AS Hist_1 " &
                        "                            WHERE      (ID = Items.ID)))"
                    Try
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                        LogExc(ex)
                    End Try
                    ' Sets command text that no ExecuteNonQuery in this block runs.
                    myCommand.CommandText = "IF EXISTS (SELECT * FROM syscolumns WHERE id = object_id('Items') AND name = 'CurRate') ALTER TABLE Items DROP COLUMN CurRate"

                End If
                If DBversion1 < 15 Then ' Currencies: allow for currency rate history
                    ' CurHist keeps one rate per currency and datetime, enforced by the unique
                    ' index. The name Quote_IDX is also used on Hist, which is allowed because
                    ' index names only need to be unique per table. ON DELETE CASCADE removes a
                    ' currency's history when the currency is deleted. If the table already
                    ' exists, the error is logged and the seeding below still runs.
                    myCommand.CommandText = "CREATE TABLE CurHist (" &
                             "CurHistID Int NOT NULL PRIMARY KEY IDENTITY, " &
                             "CurID Int NOT NULL references Currencies(CurID)  ON DELETE CASCADE, " &
                             "QuoteDate datetime NOT NULL, " &
                             "Quote float NOT NULL) " &
                             "CREATE UNIQUE INDEX Quote_IDX ON CurHist " &
                             "(CurID, QuoteDate)"
                    Try
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                        LogExc(ex)
                    End Try
                    ' Seeds one history row per currency from the current Rate, so the latest-rate
                    ' lookup in the view finds a value before any real history exists. The
                    ' unseparated yyyymmdd literal is read the same way under every SQL Server
                    ' language setting. On a rerun, the unique index rejects the duplicate seed
                    ' rows and the error is logged.
                    myCommand.CommandText = " INSERT INTO CurHist (CurID, QuoteDate, Quote) " &
                            "SELECT CurID,'20000101 09:00:00',Rate FROM Currencies "
                    Try
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                        LogExc(ex)
                    End Try
                    myCommand.CommandText = "if exists (select * from sysobjects where name = 'QCview') drop view QCview"
                    ' The drop comes after the CurHist work, so QCview is missing only between
                    ' this statement and the CREATE that follows.
                    myCommand.ExecuteNonQuery()
                    ' CurRate is the CurHist quote on the newest QuoteDate of the item's currency.
                    ' Currencies.Rate is no longer read by the view, which lets step 16 drop it.
                    myCommand.CommandText = "CREATE View QCview AS " &
                        "SELECT     Items.ID,  Items.Item,  Items.WKN,  Items.ISIN,  Items.TICKER,  Hist_2.Quote,  " &
                        " (SELECT     Quote FROM Hist AS Hist_4 WHERE (ID = Items.ID) AND (QuoteDate = " &
                        "                                  (SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_1 WHERE (ID = Items.ID) AND " &
                        "(QuoteDate <                                           (SELECT     MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_2 WHERE (ID = Items.ID)))))) AS Last, " &
                        "  " &
                        "(SELECT     Quote FROM Hist AS Hist_5 WHERE (ID = Items.ID) AND (QuoteDate = " &
                        "                                  (SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_1 WHERE (ID = Items.ID) AND " &
                        "(DATEDIFF(day, QuoteDate, GETDATE()) > 0)))) AS Lastx, " &
                        " Hist_2.Volume,  Hist_2.Open1,  Hist_2.Close1,  Hist_2.Low,  " &
                        "Hist_2.High,  " &
                        " (SELECT     MIN(Quote) AS Expr1 FROM Hist AS Hist_6 WHERE (ID = Items.ID) AND (QuoteDate > DATEADD(YYYY, - 1, GETDATE()))) AS W52Low,  " &
                        " (SELECT     MAX(Quote) AS Expr1 FROM Hist AS Hist_6 WHERE (ID = Items.ID) AND (QuoteDate > DATEADD(YYYY, - 1, GETDATE()))) AS W52High,  " &
                        " (SELECT     MIN(Quote) AS Expr1 FROM Hist WHERE (ID = Items.ID) AND (QuoteDate > " &
                        "                                  (SELECT MinMax FROM DBstatus WHERE (ID = 1)))) AS Min,  " &
                        " (SELECT     MAX(Quote) AS Expr1 FROM Hist AS Hist_3 WHERE (ID = Items.ID) AND (QuoteDate > " &
                        "                                  (SELECT MinMax FROM  DBstatus AS DBstatus_1 WHERE (ID = 1)))) AS Max,   " &
                        " (SELECT     STDEV(Quote) AS Expr1 FROM Hist AS Hist_7 WHERE (ID = Items.ID) AND (QuoteDate > DATEADD(YYYY, - 1, GETDATE())))/Hist_2.Quote*100 AS Volatility, " &
                        " Items.SL,  Items.SB,  0 AS APR,  Items.Comments,  Items.Hide, " &
                        " Items.ExcludeFromExport,  Items.Skip,  Items.StockExchange,  Items.ServerID, " &
                        " Items.CategoryTypeID,  Items.CategoryRegionID,  Items.DepotID,  Hist_2.QuoteDate, " &
                        " Items.CurID,  (SELECT Quote FROM CurHist WHERE (CurID = Items.CurID) AND QuoteDate=(Select Max(QuoteDate) FROM CurHist WHERE (CurID = Items.CurID))) AS CurRate " &
                        ",  Items.CategorySectorID,  Items.CategoryCustomID," &
                        "  (SELECT SUM(Fee) FROM Trans WHERE  (ID = Items.ID)) AS FeesX,  (SELECT " &
                        "SUM(Shares) FROM Trans WHERE (ID = Items.ID)) AS Quantity,  " &
                        "(SELECT SUM(Shares*Price+Fee) FROM Trans WHERE (ID = Items.ID) AND (Type=" & CStr(1) & "OR Type=" & CStr(2) & ")) AS InvestX,  " &
                        "(SELECT SUM(Price) FROM Trans WHERE (ID = Items.ID) AND (Type=" & CStr(3) & ")) AS DividendsX " &
                        " FROM Hist AS Hist_2 RIGHT OUTER JOIN " &
                        " Items ON Hist_2.ID = Items.ID WHERE (COALESCE (Hist_2.QuoteDate, 0) = " &
                        "                          (SELECT   COALESCE(MAX(QuoteDate),0) AS Expr1 FROM Hist AS Hist_1 " &
                        "                            WHERE      (ID = Items.ID)))"
                    Try
                        ' The view takes the CurHist row at the currency's newest QuoteDate, and
                        ' the unique index on CurID and QuoteDate keeps that to one row. The value
                        ' chart uses the same table differently: valcalc takes the last rate at or
                        ' before each chart point and falls back to 1.
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                        LogExc(ex)
                    End Try

                End If
                ' Step 15 copies Currencies.Rate into CurHist, and steps run in ascending order,
                ' so a database below 15 always has its rates saved before this drop.
                If DBversion1 < 16 Then
                    'Drop Currencies.Rate 
                    myCommand.CommandText = "IF EXISTS (SELECT * FROM syscolumns WHERE id = object_id('Currencies') AND name = 'Rate') ALTER TABLE Currencies DROP COLUMN Rate"
                    ' From here on a currency's rate exists only as CurHist rows, which the view
                    ' from step 15 already reads.
                    Try
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                        LogExc(ex)
                    End Try
                End If
                If DBversion1 < 17 Then
                    ' NOT NULL with DEFAULT '' fills the existing Items rows with an empty string.
                    ' The add fails on a rerun, and the error is logged.
                    myCommand.CommandText = "ALTER TABLE Items ADD Link NVarChar(max) NOT NULL DEFAULT ''"
                    Try
                        ' Link is added to Items here, and step 18 puts it into the view.
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                        LogExc(ex)
                    End Try
                    ' Existing transactions get a rate of 1, so the converted sums added in step
                    ' 19 equal the unconverted ones until other rates are stored.
                    myCommand.CommandText = "ALTER TABLE Trans ADD CurrencyRate float NOT NULL DEFAULT 1"
                    Try
                        ' valcalc multiplies each buy, sell and dividend by this column. The
                        ' default 1 therefore leaves older transactions in their own currency in
                        ' the chart's invested and profit figures.
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                        LogExc(ex)
                    End Try
                End If

                If DBversion1 < 18 Then
                    myCommand.CommandText = "if exists (select * from sysobjects where name = 'QCview') drop view QCview"
                    myCommand.ExecuteNonQuery()
                    ' Adds Items.Link to the view. The view is rebuilt only after step 17 created
                    ' the column, which the ascending order guarantees.
                    myCommand.CommandText = "CREATE View QCview AS " &
                        "SELECT     Items.ID,  Items.Item,  Items.WKN,  Items.ISIN,  Items.TICKER,  Hist_2.Quote,  " &
                        " (SELECT     Quote FROM Hist AS Hist_4 WHERE (ID = Items.ID) AND (QuoteDate = " &
                        "                                  (SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_1 WHERE (ID = Items.ID) AND " &
                        "(QuoteDate <                                           (SELECT     MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_2 WHERE (ID = Items.ID)))))) AS Last, " &
                        "  " &
                        "(SELECT     Quote FROM Hist AS Hist_5 WHERE (ID = Items.ID) AND (QuoteDate = " &
                        "                                  (SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_1 WHERE (ID = Items.ID) AND " &
                        "(DATEDIFF(day, QuoteDate, GETDATE()) > 0)))) AS Lastx, " &
                        " Hist_2.Volume,  Hist_2.Open1,  Hist_2.Close1,  Hist_2.Low,  " &
                        "Hist_2.High,  " &
                        " (SELECT     MIN(Quote) AS Expr1 FROM Hist AS Hist_6 WHERE (ID = Items.ID) AND (QuoteDate > DATEADD(YYYY, - 1, GETDATE()))) AS W52Low,  " &
                        " (SELECT     MAX(Quote) AS Expr1 FROM Hist AS Hist_6 WHERE (ID = Items.ID) AND (QuoteDate > DATEADD(YYYY, - 1, GETDATE()))) AS W52High,  " &
                        " (SELECT     MIN(Quote) AS Expr1 FROM Hist WHERE (ID = Items.ID) AND (QuoteDate > " &
                        "                                  (SELECT MinMax FROM DBstatus WHERE (ID = 1)))) AS Min,  " &
                        " (SELECT     MAX(Quote) AS Expr1 FROM Hist AS Hist_3 WHERE (ID = Items.ID) AND (QuoteDate > " &
                        "                                  (SELECT MinMax FROM  DBstatus AS DBstatus_1 WHERE (ID = 1)))) AS Max,   " &
                        " (SELECT     STDEV(Quote) AS Expr1 FROM Hist AS Hist_7 WHERE (ID = Items.ID) AND (QuoteDate > DATEADD(YYYY, - 1, GETDATE())))/Hist_2.Quote*100 AS Volatility, " &
                        " Items.SL,  Items.SB,  0 AS APR,  Items.Comments,  Items.Link,  Items.Hide, " &
                        " Items.ExcludeFromExport,  Items.Skip,  Items.StockExchange,  Items.ServerID, " &
                        " Items.CategoryTypeID,  Items.CategoryRegionID,  Items.DepotID,  Hist_2.QuoteDate, " &
                        " Items.CurID,  (SELECT Quote FROM CurHist WHERE (CurID = Items.CurID) AND QuoteDate=(Select Max(QuoteDate) FROM CurHist WHERE (CurID = Items.CurID))) AS CurRate " &
                        ",  Items.CategorySectorID,  Items.CategoryCustomID," &
                        "  (SELECT SUM(Fee) FROM Trans WHERE  (ID = Items.ID)) AS FeesX,  (SELECT " &
                        "SUM(Shares) FROM Trans WHERE (ID = Items.ID)) AS Quantity,  " &
                        "(SELECT SUM(Shares*Price+Fee) FROM Trans WHERE (ID = Items.ID) AND (Type=" & CStr(1) & "OR Type=" & CStr(2) & ")) AS InvestX,  " &
                        "(SELECT SUM(Price) FROM Trans WHERE (ID = Items.ID) AND (Type=" & CStr(3) & ")) AS DividendsX " &
                        " FROM Hist AS Hist_2 RIGHT OUTER JOIN " &
                        " Items ON Hist_2.ID = Items.ID WHERE (COALESCE (Hist_2.QuoteDate, 0) = " &
                        "                          (SELECT   COALESCE(MAX(QuoteDate),0) AS Expr1 FROM Hist AS Hist_1 " &
                        "                            WHERE      (ID = Items.ID)))"
                    Try
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                        LogExc(ex)
                    End Try
                End If
                If DBversion1 < 19 Then
                    'Add Fees * CurrencyRate
                    myCommand.CommandText = "if exists (select * from sysobjects where name = 'QCview') drop view QCview"
                    myCommand.ExecuteNonQuery()
                    ' The X columns keep the sums in the transaction currency. The new columns
                    ' multiply each row by its own CurrencyRate. Example: 10 shares at 5 with a
                    ' fee of 2 at rate 1.1 give InvestX 52 and Invest 57.2.
                    myCommand.CommandText = "CREATE View QCview AS " &
                        "SELECT     Items.ID,  Items.Item,  Items.WKN,  Items.ISIN,  Items.TICKER,  Hist_2.Quote,  " &
                        " (SELECT     Quote FROM Hist AS Hist_4 WHERE (ID = Items.ID) AND (QuoteDate = " &
                        "                                  (SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_1 WHERE (ID = Items.ID) AND " &
                        "(QuoteDate <                                           (SELECT     MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_2 WHERE (ID = Items.ID)))))) AS Last, " &
                        "  " &
                        "(SELECT     Quote FROM Hist AS Hist_5 WHERE (ID = Items.ID) AND (QuoteDate = " &
                        "                                  (SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_1 WHERE (ID = Items.ID) AND " &
                        "(DATEDIFF(day, QuoteDate, GETDATE()) > 0)))) AS Lastx, " &
                        " Hist_2.Volume,  Hist_2.Open1,  Hist_2.Close1,  Hist_2.Low,  " &
                        "Hist_2.High,  " &
                        " (SELECT     MIN(Quote) AS Expr1 FROM Hist AS Hist_6 WHERE (ID = Items.ID) AND (QuoteDate > DATEADD(YYYY, - 1, GETDATE()))) AS W52Low,  " &
                        " (SELECT     MAX(Quote) AS Expr1 FROM Hist AS Hist_6 WHERE (ID = Items.ID) AND (QuoteDate > DATEADD(YYYY, - 1, GETDATE()))) AS W52High,  " &
                        " (SELECT     MIN(Quote) AS Expr1 FROM Hist WHERE (ID = Items.ID) AND (QuoteDate > " &
                        "                                  (SELECT MinMax FROM DBstatus WHERE (ID = 1)))) AS Min,  " &
                        " (SELECT     MAX(Quote) AS Expr1 FROM Hist AS Hist_3 WHERE (ID = Items.ID) AND (QuoteDate > " &
                        "                                  (SELECT MinMax FROM  DBstatus AS DBstatus_1 WHERE (ID = 1)))) AS Max,   " &
                        " (SELECT     STDEV(Quote) AS Expr1 FROM Hist AS Hist_7 WHERE (ID = Items.ID) AND (QuoteDate > DATEADD(YYYY, - 1, GETDATE())))/Hist_2.Quote*100 AS Volatility, " &
                        " Items.SL,  Items.SB,  0 AS APR,  Items.Comments,  Items.Link,  Items.Hide, " &
                        " Items.ExcludeFromExport,  Items.Skip,  Items.StockExchange,  Items.ServerID, " &
                        " Items.CategoryTypeID,  Items.CategoryRegionID,  Items.DepotID,  Hist_2.QuoteDate, " &
                        " Items.CurID,  (SELECT Quote FROM CurHist WHERE (CurID = Items.CurID) AND QuoteDate=(Select Max(QuoteDate) FROM CurHist WHERE (CurID = Items.CurID))) AS CurRate " &
                        ",  Items.CategorySectorID,  Items.CategoryCustomID," &
                        "  (SELECT SUM(Fee) FROM Trans WHERE  (ID = Items.ID)) AS FeesX, " &
                        " (SELECT SUM(Fee*CurrencyRate) FROM Trans WHERE  (ID = Items.ID)) AS Fees, " &
                        " (SELECT " &
                        "SUM(Shares) FROM Trans WHERE (ID = Items.ID)) AS Quantity,  " &
                        "(SELECT SUM(Shares*Price+Fee) FROM Trans WHERE (ID = Items.ID) AND (Type=" & CStr(1) & "OR Type=" & CStr(2) & ")) AS InvestX, " &
                        " (SELECT SUM(Shares*Price*CurrencyRate+Fee*CurrencyRate) FROM Trans WHERE (ID = Items.ID) AND (Type=" & CStr(1) & "OR Type=" & CStr(2) & ")) AS Invest, " &
                        " (SELECT SUM(Price) FROM Trans WHERE (ID = Items.ID) AND (Type=" & CStr(3) & ")) AS DividendsX, " &
                        " (SELECT SUM(Price*CurrencyRate) FROM Trans WHERE (ID = Items.ID) AND (Type=" & CStr(3) & ")) AS Dividends " &
                        " FROM Hist AS Hist_2 RIGHT OUTER JOIN " &
                        " Items ON Hist_2.ID = Items.ID WHERE (COALESCE (Hist_2.QuoteDate, 0) = " &
                        "                          (SELECT   COALESCE(MAX(QuoteDate),0) AS Expr1 FROM Hist AS Hist_1 " &
                        "                            WHERE      (ID = Items.ID)))"
                    Try
                        ' Fees applies each transaction's CurrencyRate across every type. Invest
                        ' takes only types 1 and 2, and Dividends only type 3, as Price times
                        ' CurrencyRate.
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                        LogExc(ex)
                    End Try
                End If

                If DBversion1 < 20 Then
                    ' Docs rows belong to one item and are deleted with it through the cascade.
                    ' Doc holds the file content as varbinary(max). Name, FileName, FileType and
                    ' Doc may be NULL.
                    myCommand.CommandText = "CREATE TABLE Docs ( " &
                                            "DocID Int NOT NULL PRIMARY KEY IDENTITY, " &
                                            "DocDate datetime NOT NULL, " &
                                            "ID Int NOT NULL references Items(ID) ON DELETE CASCADE , " &
                                            "Name nvarchar(256), " &
                                            "FileName nvarchar(256), " &
                                            "FileType Int, " &
                                            "Doc varbinary(max))"
                    Try
                        ' Step 21 counts these rows per item as Docs1 in QCview.
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                        LogExc(ex)
                    End Try

                End If

                If DBversion1 < 21 Then
                    ' The drop is not in a Try; a failure here aborts the upgrade, as in step 11.
                    myCommand.CommandText = "if exists (select * from sysobjects where name = 'QCview') drop view QCview"
                    myCommand.ExecuteNonQuery()
                    ' Docs1 counts the documents per item. COUNT returns 0 for an item without
                    ' documents, never NULL.
                    myCommand.CommandText = "CREATE View QCview AS " &
                        "SELECT     Items.ID,  Items.Item,  Items.WKN,  Items.ISIN,  Items.TICKER,  Hist_2.Quote,  " &
                        " (SELECT     Quote FROM Hist AS Hist_4 WHERE (ID = Items.ID) AND (QuoteDate = " &
                        "                                  (SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_1 WHERE (ID = Items.ID) AND " &
                        "(QuoteDate <                                           (SELECT     MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_2 WHERE (ID = Items.ID)))))) AS Last, " &
                        "  " &
                        "(SELECT     Quote FROM Hist AS Hist_5 WHERE (ID = Items.ID) AND (QuoteDate = " &
                        "                                  (SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_1 WHERE (ID = Items.ID) AND " &
                        "(DATEDIFF(day, QuoteDate, GETDATE()) > 0)))) AS Lastx, " &
                        " Hist_2.Volume,  Hist_2.Open1,  Hist_2.Close1,  Hist_2.Low,  " &
                        "Hist_2.High,  " &
                        " (SELECT     MIN(Quote) AS Expr1 FROM Hist AS Hist_6 WHERE (ID = Items.ID) AND (QuoteDate > DATEADD(YYYY, - 1, GETDATE()))) AS W52Low,  " &
                        " (SELECT     MAX(Quote) AS Expr1 FROM Hist AS Hist_6 WHERE (ID = Items.ID) AND (QuoteDate > DATEADD(YYYY, - 1, GETDATE()))) AS W52High,  " &
                        " (SELECT     MIN(Quote) AS Expr1 FROM Hist WHERE (ID = Items.ID) AND (QuoteDate > " &
                        "                                  (SELECT MinMax FROM DBstatus WHERE (ID = 1)))) AS Min,  " &
                        " (SELECT     MAX(Quote) AS Expr1 FROM Hist AS Hist_3 WHERE (ID = Items.ID) AND (QuoteDate > " &
                        "                                  (SELECT MinMax FROM  DBstatus AS DBstatus_1 WHERE (ID = 1)))) AS Max,   " &
                        " (SELECT     STDEV(Quote) AS Expr1 FROM Hist AS Hist_7 WHERE (ID = Items.ID) AND (QuoteDate > DATEADD(YYYY, - 1, GETDATE())))/Hist_2.Quote*100 AS Volatility,  " &
                        " (SELECT     count(DocID) FROM Docs WHERE (ID = Items.ID)) AS Docs1 , " &
                        " Items.SL,  Items.SB,  0 AS APR,  Items.Comments,  Items.Link,  Items.Hide, " &
                        " Items.ExcludeFromExport,  Items.Skip,  Items.StockExchange,  Items.ServerID, " &
                        " Items.CategoryTypeID,  Items.CategoryRegionID,  Items.DepotID,  Hist_2.QuoteDate, " &
                        " Items.CurID,  (SELECT Quote FROM CurHist WHERE (CurID = Items.CurID) AND QuoteDate=(Select Max(QuoteDate) FROM CurHist WHERE (CurID = Items.CurID))) AS CurRate " &
                        ",  Items.CategorySectorID,  Items.CategoryCustomID," &
                        "  (SELECT SUM(Fee) FROM Trans WHERE  (ID = Items.ID)) AS FeesX, " &
                        " (SELECT SUM(Fee*CurrencyRate) FROM Trans WHERE  (ID = Items.ID)) AS Fees, " &
                        " (SELECT " &
                        "SUM(Shares) FROM Trans WHERE (ID = Items.ID)) AS Quantity,  " &
                        "(SELECT SUM(Shares*Price+Fee) FROM Trans WHERE (ID = Items.ID) AND (Type=" & CStr(1) & "OR Type=" & CStr(2) & ")) AS InvestX, " &
                        " (SELECT SUM(Shares*Price*CurrencyRate+Fee*CurrencyRate) FROM Trans WHERE (ID = Items.ID) AND (Type=" & CStr(1) & "OR Type=" & CStr(2) & ")) AS Invest, " &
                        " (SELECT SUM(Price) FROM Trans WHERE (ID = Items.ID) AND (Type=" & CStr(3) & ")) AS DividendsX, " &
                        " (SELECT SUM(Price*CurrencyRate) FROM Trans WHERE (ID = Items.ID) AND (Type=" & CStr(3) & ")) AS Dividends " &
                        " FROM Hist AS Hist_2 RIGHT OUTER JOIN " &
                        " Items ON Hist_2.ID = Items.ID WHERE (COALESCE (Hist_2.QuoteDate, 0) = " &
                        "                          (SELECT   COALESCE(MAX(QuoteDate),0) AS Expr1 FROM Hist AS Hist_1 " &
                        "                            WHERE      (ID = Items.ID)))"
                    Try
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                        LogExc(ex)
                    End Try

                End If
                If DBversion1 < 22 Then
                    ' Same pattern as Link: the existing rows get an empty string.
                    myCommand.CommandText = "ALTER TABLE Items ADD Link2 NVarChar(max) NOT NULL DEFAULT ''"
                    Try
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                        LogExc(ex)
                    End Try

                    myCommand.CommandText = "if exists (select * from sysobjects where name = 'QCview') drop view QCview"
                    ' This drop runs whether or not Link2 was added. If Link2 is missing, the
                    ' CREATE below fails and is logged, and the version is still written at the
                    ' end.
                    myCommand.ExecuteNonQuery()
                    ' Same definition as in step 21, with Items.Link2 added after Items.Link.
                    myCommand.CommandText = "CREATE View QCview AS " &
                        "SELECT     Items.ID,  Items.Item,  Items.WKN,  Items.ISIN,  Items.TICKER,  Hist_2.Quote,  " &
                        " (SELECT     Quote FROM Hist AS Hist_4 WHERE (ID = Items.ID) AND (QuoteDate = " &
                        "                                  (SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_1 WHERE (ID = Items.ID) AND " &
                        "(QuoteDate <                                           (SELECT     MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_2 WHERE (ID = Items.ID)))))) AS Last, " &
                        "  " &
                        "(SELECT     Quote FROM Hist AS Hist_5 WHERE (ID = Items.ID) AND (QuoteDate = " &
                        "                                  (SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_1 WHERE (ID = Items.ID) AND " &
                        "(DATEDIFF(day, QuoteDate, GETDATE()) > 0)))) AS Lastx, " &
                        " Hist_2.Volume,  Hist_2.Open1,  Hist_2.Close1,  Hist_2.Low,  " &
                        "Hist_2.High,  " &
                        " (SELECT     MIN(Quote) AS Expr1 FROM Hist AS Hist_6 WHERE (ID = Items.ID) AND (QuoteDate > DATEADD(YYYY, - 1, GETDATE()))) AS W52Low,  " &
                        " (SELECT     MAX(Quote) AS Expr1 FROM Hist AS Hist_6 WHERE (ID = Items.ID) AND (QuoteDate > DATEADD(YYYY, - 1, GETDATE()))) AS W52High,  " &
                        " (SELECT     MIN(Quote) AS Expr1 FROM Hist WHERE (ID = Items.ID) AND (QuoteDate > " &
                        "                                  (SELECT MinMax FROM DBstatus WHERE (ID = 1)))) AS Min,  " &
                        " (SELECT     MAX(Quote) AS Expr1 FROM Hist AS Hist_3 WHERE (ID = Items.ID) AND (QuoteDate > " &
                        "                                  (SELECT MinMax FROM  DBstatus AS DBstatus_1 WHERE (ID = 1)))) AS Max,   " &
                        " (SELECT     STDEV(Quote) AS Expr1 FROM Hist AS Hist_7 WHERE (ID = Items.ID) AND (QuoteDate > DATEADD(YYYY, - 1, GETDATE())))/Hist_2.Quote*100 AS Volatility,  " &
                        " (SELECT     count(DocID) FROM Docs WHERE (ID = Items.ID)) AS Docs1 , " &
                        " Items.SL,  Items.SB,  0 AS APR,  Items.Comments,  Items.Link,  Items.Link2,  Items.Hide, " &
                        " Items.ExcludeFromExport,  Items.Skip,  Items.StockExchange,  Items.ServerID, " &
                        " Items.CategoryTypeID,  Items.CategoryRegionID,  Items.DepotID,  Hist_2.QuoteDate, " &
                        " Items.CurID,  (SELECT Quote FROM CurHist WHERE (CurID = Items.CurID) AND QuoteDate=(Select Max(QuoteDate) FROM CurHist WHERE (CurID = Items.CurID))) AS CurRate " &
                        ",  Items.CategorySectorID,  Items.CategoryCustomID," &
                        "  (SELECT SUM(Fee) FROM Trans WHERE  (ID = Items.ID)) AS FeesX, " &
                        " (SELECT SUM(Fee*CurrencyRate) FROM Trans WHERE  (ID = Items.ID)) AS Fees, " &
                        " (SELECT " &
                        "SUM(Shares) FROM Trans WHERE (ID = Items.ID)) AS Quantity,  " &
                        "(SELECT SUM(Shares*Price+Fee) FROM Trans WHERE (ID = Items.ID) AND (Type=" & CStr(1) & "OR Type=" & CStr(2) & ")) AS InvestX, " &
                        " (SELECT SUM(Shares*Price*CurrencyRate+Fee*CurrencyRate) FROM Trans WHERE (ID = Items.ID) AND (Type=" & CStr(1) & "OR Type=" & CStr(2) & ")) AS Invest, " &
                        " (SELECT SUM(Price) FROM Trans WHERE (ID = Items.ID) AND (Type=" & CStr(3) & ")) AS DividendsX, " &
                        " (SELECT SUM(Price*CurrencyRate) FROM Trans WHERE (ID = Items.ID) AND (Type=" & CStr(3) & ")) AS Dividends " &
                        " FROM Hist AS Hist_2 RIGHT OUTER JOIN " &
                        " Items ON Hist_2.ID = Items.ID WHERE (COALESCE (Hist_2.QuoteDate, 0) = " &
                        "                          (SELECT   COALESCE(MAX(QuoteDate),0) AS Expr1 FROM Hist AS Hist_1 " &
                        "                            WHERE      (ID = Items.ID)))"
                    Try
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                        LogExc(ex)
                    End Try
                End If
                If DBversion1 < 23 Then    'Change news feed url
                    Try
                        ' Checks the five configured feed URLs, indexes 0 to 4. Only an exact
                        ' match of the old address is replaced, so a URL the user edited stays. A
                        ' Ticker_url holding fewer than five entries throws at the first missing
                        ' index, and the error is logged.
                        For i = 0 To 4
                            If Config.Ticker_url(i) = "http://www.finanzkasper.de/index.php?id=32&type=334&feed_id=147&no_cache=1" Then
                                Config.Ticker_url(i) = "http://www.finanzkasper.de/index.php?id=66&type=100"
                                ' save_Configfile runs inside the loop once for each replaced
                                ' entry, so the configuration file is written as soon as a match
                                ' is found.
                                save_Configfile()
                            End If
                        Next
                    Catch ex As Exception
                        LogExc(ex)
                    End Try
                End If
                If DBversion1 < 24 Then
                    ' Only the variable is set here; this block does not call save_Configfile.
                    DockNewsPanel = True    ' Orignal Docking News Panel was overwritten programmatically - make it fully default now'
                End If
                If DBversion1 < 25 Then
                    ' Existing items get HistSource 0 through the default.
                    myCommand.CommandText = "ALTER TABLE Items ADD HistSource Int Not Null Default 0"
                    ' HistSource is added to the table only. None of the later view definitions
                    ' select it.
                    Try
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                        LogExc(ex)
                    End Try
                End If

                If DBversion1 < 26 Then
                    ' The IF EXISTS guard lets the drop run on databases where the trigger never
                    ' existed.
                    myCommand.CommandText = "if exists (select * from sysobjects where name = 'Currencies_Trigger') drop trigger Currencies_Trigger"
                    Try
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                        LogExc(ex)
                    End Try
                End If

                If DBversion1 < 27 Then
                    'avoid division by 0
                    myCommand.CommandText = "if exists (select * from sysobjects where name = 'QCview') drop view QCview"
                    myCommand.ExecuteNonQuery()
                    ' NULLIF turns a quote of 0 into NULL, so the division yields a NULL
                    ' Volatility instead of raising a divide-by-zero error while the view is read.
                    ' Example: quote 0 gives NULL, and quote 40 with STDEV 2 gives 5.
                    myCommand.CommandText = "CREATE View QCview AS " &
                        "SELECT     Items.ID,  Items.Item,  Items.WKN,  Items.ISIN,  Items.TICKER,  Hist_2.Quote,  " &
                        " (SELECT     Quote FROM Hist AS Hist_4 WHERE (ID = Items.ID) AND (QuoteDate = " &
                        "                                  (SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_1 WHERE (ID = Items.ID) AND " &
                        "(QuoteDate <                                           (SELECT     MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_2 WHERE (ID = Items.ID)))))) AS Last, " &
                        "  " &
                        "(SELECT     Quote FROM Hist AS Hist_5 WHERE (ID = Items.ID) AND (QuoteDate = " &
                        "                                  (SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_1 WHERE (ID = Items.ID) AND " &
                        "(DATEDIFF(day, QuoteDate, GETDATE()) > 0)))) AS Lastx, " &
                        " Hist_2.Volume,  Hist_2.Open1,  Hist_2.Close1,  Hist_2.Low,  " &
                        "Hist_2.High,  " &
                        " (SELECT     MIN(Quote) AS Expr1 FROM Hist AS Hist_6 WHERE (ID = Items.ID) AND (QuoteDate > DATEADD(YYYY, - 1, GETDATE()))) AS W52Low,  " &
                        " (SELECT     MAX(Quote) AS Expr1 FROM Hist AS Hist_6 WHERE (ID = Items.ID) AND (QuoteDate > DATEADD(YYYY, - 1, GETDATE()))) AS W52High,  " &
                        " (SELECT     MIN(Quote) AS Expr1 FROM Hist WHERE (ID = Items.ID) AND (QuoteDate > " &
                        "                                  (SELECT MinMax FROM DBstatus WHERE (ID = 1)))) AS Min,  " &
                        " (SELECT     MAX(Quote) AS Expr1 FROM Hist AS Hist_3 WHERE (ID = Items.ID) AND (QuoteDate > " &
                        "                                  (SELECT MinMax FROM  DBstatus AS DBstatus_1 WHERE (ID = 1)))) AS Max,   " &
                        " (SELECT     STDEV(Quote) AS Expr1 FROM Hist AS Hist_7 WHERE (ID = Items.ID) AND (QuoteDate > DATEADD(YYYY, - 1, GETDATE())))/NULLIF(Hist_2.Quote,0)*100 AS Volatility,  " &
                        " (SELECT     count(DocID) FROM Docs WHERE (ID = Items.ID)) AS Docs1 , " &
                        " Items.SL,  Items.SB,  0 AS APR,  Items.Comments,  Items.Link,  Items.Link2,  Items.Hide, " &
                        " Items.ExcludeFromExport,  Items.Skip,  Items.StockExchange,  Items.ServerID, " &
                        " Items.CategoryTypeID,  Items.CategoryRegionID,  Items.DepotID,  Hist_2.QuoteDate, " &
                        " Items.CurID,  (SELECT Quote FROM CurHist WHERE (CurID = Items.CurID) AND QuoteDate=(Select Max(QuoteDate) FROM CurHist WHERE (CurID = Items.CurID))) AS CurRate " &
                        ",  Items.CategorySectorID,  Items.CategoryCustomID," &
                        "  (SELECT SUM(Fee) FROM Trans WHERE  (ID = Items.ID)) AS FeesX, " &
                        " (SELECT SUM(Fee*CurrencyRate) FROM Trans WHERE  (ID = Items.ID)) AS Fees, " &
                        " (SELECT " &
                        "SUM(Shares) FROM Trans WHERE (ID = Items.ID)) AS Quantity,  " &
                        "(SELECT SUM(Shares*Price+Fee) FROM Trans WHERE (ID = Items.ID) AND (Type=" & CStr(1) & " OR Type=" & CStr(2) & ")) AS InvestX, " &
                        " (SELECT SUM(Shares*Price*CurrencyRate+Fee*CurrencyRate) FROM Trans WHERE (ID = Items.ID) AND (Type=" & CStr(1) & " OR Type=" & CStr(2) & ")) AS Invest, " &
                        " (SELECT SUM(Price) FROM Trans WHERE (ID = Items.ID) AND (Type=" & CStr(3) & ")) AS DividendsX, " &
                        " (SELECT SUM(Price*CurrencyRate) FROM Trans WHERE (ID = Items.ID) AND (Type=" & CStr(3) & ")) AS Dividends " &
                        " FROM Hist AS Hist_2 RIGHT OUTER JOIN " &
                        " Items ON Hist_2.ID = Items.ID WHERE (COALESCE (Hist_2.QuoteDate, 0) = " &
                        "                          (SELECT   COALESCE(MAX(QuoteDate),0) AS Expr1 FROM Hist AS Hist_1 " &
                        "                            WHERE      (ID = Items.ID)))"
                    Try
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                        LogExc(ex)
                    End Try

                End If

                If DBversion1 < 28 Then
                    ' Only the variable is set here; no save follows in this block.
                    DockValuePanel = True
                End If

                If DBversion1 < 29 Then 'make sure curRate is not null
                    myCommand.CommandText = "if exists (select * from sysobjects where name = 'QCview') drop view QCview"
                    myCommand.ExecuteNonQuery()
                    ' COALESCE sets CurRate to 1 when the item's currency has no CurHist row or
                    ' the CurID matches no currency, so CurRate is never NULL in the view.
                    myCommand.CommandText = "CREATE View QCview AS " &
                        "SELECT     Items.ID,  Items.Item,  Items.WKN,  Items.ISIN,  Items.TICKER,  Hist_2.Quote,  " &
                        " (SELECT     Quote FROM Hist AS Hist_4 WHERE (ID = Items.ID) AND (QuoteDate = " &
                        "                                  (SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_1 WHERE (ID = Items.ID) AND " &
                        "(QuoteDate <                                           (SELECT     MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_2 WHERE (ID = Items.ID)))))) AS Last, " &
                        "  " &
                        "(SELECT     Quote FROM Hist AS Hist_5 WHERE (ID = Items.ID) AND (QuoteDate = " &
                        "                                  (SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_1 WHERE (ID = Items.ID) AND " &
                        "(DATEDIFF(day, QuoteDate, GETDATE()) > 0)))) AS Lastx, " &
                        " Hist_2.Volume,  Hist_2.Open1,  Hist_2.Close1,  Hist_2.Low,  " &
                        "Hist_2.High,  " &
                        " (SELECT     MIN(Quote) AS Expr1 FROM Hist AS Hist_6 WHERE (ID = Items.ID) AND (QuoteDate > DATEADD(YYYY, - 1, GETDATE()))) AS W52Low,  " &
                        " (SELECT     MAX(Quote) AS Expr1 FROM Hist AS Hist_6 WHERE (ID = Items.ID) AND (QuoteDate > DATEADD(YYYY, - 1, GETDATE()))) AS W52High,  " &
                        " (SELECT     MIN(Quote) AS Expr1 FROM Hist WHERE (ID = Items.ID) AND (QuoteDate > " &
                        "                                  (SELECT MinMax FROM DBstatus WHERE (ID = 1)))) AS Min,  " &
                        " (SELECT     MAX(Quote) AS Expr1 FROM Hist AS Hist_3 WHERE (ID = Items.ID) AND (QuoteDate > " &
                        "                                  (SELECT MinMax FROM  DBstatus AS DBstatus_1 WHERE (ID = 1)))) AS Max,   " &
                        " (SELECT     STDEV(Quote) AS Expr1 FROM Hist AS Hist_7 WHERE (ID = Items.ID) AND (QuoteDate > DATEADD(YYYY, - 1, GETDATE())))/NULLIF(Hist_2.Quote,0)*100 AS Volatility,  " &
                        " (SELECT     count(DocID) FROM Docs WHERE (ID = Items.ID)) AS Docs1 , " &
                        " Items.SL,  Items.SB,  0 AS APR,  Items.Comments,  Items.Link,  Items.Link2,  Items.Hide, " &
                        " Items.ExcludeFromExport,  Items.Skip,  Items.StockExchange,  Items.ServerID, " &
                        " Items.CategoryTypeID,  Items.CategoryRegionID,  Items.DepotID,  Hist_2.QuoteDate, " &
                        " Items.CurID, " &
                        " COALESCE((SELECT Quote FROM CurHist WHERE (CurID = Items.CurID) AND QuoteDate=(Select Max(QuoteDate) FROM CurHist WHERE (CurID = Items.CurID))),1) AS CurRate " &
                        ",  Items.CategorySectorID,  Items.CategoryCustomID," &
                        "  (SELECT SUM(Fee) FROM Trans WHERE  (ID = Items.ID)) AS FeesX, " &
                        " (SELECT SUM(Fee*CurrencyRate) FROM Trans WHERE  (ID = Items.ID)) AS Fees, " &
                        " (SELECT " &
                        "SUM(Shares) FROM Trans WHERE (ID = Items.ID)) AS Quantity,  " &
                        "(SELECT SUM(Shares*Price+Fee) FROM Trans WHERE (ID = Items.ID) AND (Type=" & CStr(1) & " OR Type=" & CStr(2) & ")) AS InvestX, " &
                        " (SELECT SUM(Shares*Price*CurrencyRate+Fee*CurrencyRate) FROM Trans WHERE (ID = Items.ID) AND (Type=" & CStr(1) & " OR Type=" & CStr(2) & ")) AS Invest, " &
                        " (SELECT SUM(Price) FROM Trans WHERE (ID = Items.ID) AND (Type=" & CStr(3) & ")) AS DividendsX, " &
                        " (SELECT SUM(Price*CurrencyRate) FROM Trans WHERE (ID = Items.ID) AND (Type=" & CStr(3) & ")) AS Dividends " &
                        " FROM Hist AS Hist_2 RIGHT OUTER JOIN " &
                        " Items ON Hist_2.ID = Items.ID WHERE (COALESCE (Hist_2.QuoteDate, 0) = " &
                        "                          (SELECT   COALESCE(MAX(QuoteDate),0) AS Expr1 FROM Hist AS Hist_1 " &
                        "                            WHERE      (ID = Items.ID)))"
                    Try
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                        LogExc(ex)
                    End Try

                End If

                If DBversion1 < 30 Then 'make items category... nullable
                    Dim dbstr As String = ""
                    ' ALTER COLUMN without NOT NULL makes the column nullable. The same sequence
                    ' then runs for each of the four category columns.
                    myCommand.CommandText = "ALTER TABLE Items ALTER COLUMN CategoryTypeID Int"
                    ' ALTER COLUMN keeps the stored values and from now on also allows NULL.
                    ' Export_Line reads each category through Safe, so an item with a NULL
                    ' category exports an empty token instead of stopping the export.
                    Try
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                        LogExc(ex)
                    End Try

                    ' System-generated default constraint names differ from one database to the
                    ' next, so the name is looked up in the catalog views instead of being written
                    ' out. ExecuteScalar returns Nothing when the column has no default.
                    myCommand.CommandText = "SELECT cstr.name AS Name FROM   sys.tables AS tbl INNER JOIN " &
                                    " sys.all_columns AS clmns ON clmns.object_id = tbl.object_id INNER JOIN " &
                                    " sys.default_constraints AS cstr ON cstr.object_id = clmns.default_object_id " &
                                    "WHERE        (tbl.name = N'Items') AND (SCHEMA_NAME(tbl.schema_id) = N'dbo') " &
                                    "AND (clmns.name = N'CategoryTypeID')"
                    Try
                        dbstr = myCommand.ExecuteScalar
                    Catch ex As Exception
                        LogExc(ex)
                    End Try
                    ' A column holds only one default, so the old one is dropped before DEFAULT
                    ' NULL is added. The bracket quoting with doubled "]" keeps the looked-up name
                    ' one identifier.
                    myCommand.CommandText = "ALTER TABLE Items Drop Constraint [" & Replace(dbstr, "]", "]]") & "]"
                    Try
                        ' When the lookup above returned Nothing, the bracketed name is empty and
                        ' the server rejects the statement. The Catch logs that, and the DEFAULT
                        ' NULL below is still tried.
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                        LogExc(ex)
                    End Try
                    ' With DEFAULT NULL, inserts that leave out the category get NULL instead of
                    ' the former default.
                    myCommand.CommandText = "ALTER TABLE Items ADD DEFAULT Null FOR CategoryTypeID"
                    Try
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                        LogExc(ex)
                    End Try

                    myCommand.CommandText = "ALTER TABLE Items ALTER COLUMN CategoryRegionID Int"
                    Try
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                        LogExc(ex)
                    End Try
                    myCommand.CommandText = "SELECT cstr.name AS Name FROM sys.tables AS tbl INNER JOIN " &
                                            " sys.all_columns AS clmns ON clmns.object_id = tbl.object_id INNER JOIN " &
                                            " sys.default_constraints AS cstr ON cstr.object_id = clmns.default_object_id " &
                                            "WHERE (tbl.name = N'Items') AND (SCHEMA_NAME(tbl.schema_id) = N'dbo') " &
                                            "AND (clmns.name = N'CategoryRegionID')"
                    Try
                        dbstr = myCommand.ExecuteScalar
                    Catch ex As Exception
                        LogExc(ex)
                    End Try
                    myCommand.CommandText = "ALTER TABLE Items Drop Constraint [" & Replace(dbstr, "]", "]]") & "]"
                    Try
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                        LogExc(ex)
                    End Try
                    myCommand.CommandText = "ALTER TABLE Items ADD DEFAULT Null FOR CategoryRegionID"
                    Try
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                        LogExc(ex)
                    End Try
                    myCommand.CommandText = "ALTER TABLE Items ALTER COLUMN CategorySectorID Int"
                    Try
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                        LogExc(ex)
                    End Try
                    myCommand.CommandText = "SELECT cstr.name AS Name FROM   sys.tables AS tbl INNER JOIN " &
                                            " sys.all_columns AS clmns ON clmns.object_id = tbl.object_id INNER JOIN " &
                                            " sys.default_constraints AS cstr ON cstr.object_id = clmns.default_object_id " &
                                            "WHERE        (tbl.name = N'Items') AND (SCHEMA_NAME(tbl.schema_id) = N'dbo') " &
                                            "AND (clmns.name = N'CategorySectorID')"
                    Try
                        dbstr = myCommand.ExecuteScalar
                    Catch ex As Exception
                        LogExc(ex)
                    End Try
                    myCommand.CommandText = "ALTER TABLE Items Drop Constraint [" & Replace(dbstr, "]", "]]") & "]"
                    Try
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                        LogExc(ex)
                    End Try
                    myCommand.CommandText = "ALTER TABLE Items ADD DEFAULT Null FOR CategorySectorID"
                    Try
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                        LogExc(ex)
                    End Try


                    myCommand.CommandText = "ALTER TABLE Items ALTER COLUMN CategoryCustomID Int"
                    Try
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                        LogExc(ex)
                    End Try
                    myCommand.CommandText = "SELECT cstr.name AS Name FROM   sys.tables AS tbl INNER JOIN " &
                                            " sys.all_columns AS clmns ON clmns.object_id = tbl.object_id INNER JOIN " &
                                            " sys.default_constraints AS cstr ON cstr.object_id = clmns.default_object_id " &
                                            "WHERE        (tbl.name = N'Items') AND (SCHEMA_NAME(tbl.schema_id) = N'dbo') " &
                                            "AND (clmns.name = N'CategoryCustomID')"
                    Try
                        dbstr = myCommand.ExecuteScalar
                    Catch ex As Exception
                        LogExc(ex)
                    End Try
                    myCommand.CommandText = "ALTER TABLE Items Drop Constraint [" & Replace(dbstr, "]", "]]") & "]"
                    Try
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                        LogExc(ex)
                    End Try
                    myCommand.CommandText = "ALTER TABLE Items ADD DEFAULT Null FOR CategoryCustomID"
                    Try
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                        LogExc(ex)
                    End Try
                    ' Called once after all four category columns have been handled, including any
                    ' that failed and were logged.
                    Configform.Rebuild_Database()

                End If
                If DBversion1 < 31 Then 'show full precesion on quantity in grid
                    myCommand.CommandText = "if exists (select * from sysobjects where name = 'QCview') drop view QCview"
                    myCommand.ExecuteNonQuery()
                    ' ROUND(SUM(Shares),7) removes float residue from summed share counts.
                    ' Example: 0.1 + 0.2 sums to 0.30000000000000004, which rounds to 0.3.
                    myCommand.CommandText = "CREATE View QCview AS " &
                        "SELECT     Items.ID,  Items.Item,  Items.WKN,  Items.ISIN,  Items.TICKER,  Hist_2.Quote,  " &
                        " (SELECT     Quote FROM Hist AS Hist_4 WHERE (ID = Items.ID) AND (QuoteDate = " &
                        "                                  (SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_1 WHERE (ID = Items.ID) AND " &
                        "(QuoteDate <                                           (SELECT     MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_2 WHERE (ID = Items.ID)))))) AS Last, " &
                        "  " &
                        "(SELECT     Quote FROM Hist AS Hist_5 WHERE (ID = Items.ID) AND (QuoteDate = " &
                        "                                  (SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_1 WHERE (ID = Items.ID) AND " &
                        "(DATEDIFF(day, QuoteDate, GETDATE()) > 0)))) AS Lastx, " &
                        " Hist_2.Volume,  Hist_2.Open1,  Hist_2.Close1,  Hist_2.Low,  " &
                        "Hist_2.High,  " &
                        " (SELECT     MIN(Quote) AS Expr1 FROM Hist AS Hist_6 WHERE (ID = Items.ID) AND (QuoteDate > DATEADD(YYYY, - 1, GETDATE()))) AS W52Low,  " &
                        " (SELECT     MAX(Quote) AS Expr1 FROM Hist AS Hist_6 WHERE (ID = Items.ID) AND (QuoteDate > DATEADD(YYYY, - 1, GETDATE()))) AS W52High,  " &
                        " (SELECT     MIN(Quote) AS Expr1 FROM Hist WHERE (ID = Items.ID) AND (QuoteDate > " &
                        "                                  (SELECT MinMax FROM DBstatus WHERE (ID = 1)))) AS Min,  " &
                        " (SELECT     MAX(Quote) AS Expr1 FROM Hist AS Hist_3 WHERE (ID = Items.ID) AND (QuoteDate > " &
                        "                                  (SELECT MinMax FROM  DBstatus AS DBstatus_1 WHERE (ID = 1)))) AS Max,   " &
                        " (SELECT     STDEV(Quote) AS Expr1 FROM Hist AS Hist_7 WHERE (ID = Items.ID) AND (QuoteDate > DATEADD(YYYY, - 1, GETDATE())))/NULLIF(Hist_2.Quote,0)*100 AS Volatility,  " &
                        " (SELECT     count(DocID) FROM Docs WHERE (ID = Items.ID)) AS Docs1 , " &
                        " Items.SL,  Items.SB,  0 AS APR,  Items.Comments,  Items.Link,  Items.Link2,  Items.Hide, " &
                        " Items.ExcludeFromExport,  Items.Skip,  Items.StockExchange,  Items.ServerID, " &
                        " Items.CategoryTypeID,  Items.CategoryRegionID,  Items.DepotID,  Hist_2.QuoteDate, " &
                        " Items.CurID, " &
                        " COALESCE((SELECT Quote FROM CurHist WHERE (CurID = Items.CurID) AND QuoteDate=(Select Max(QuoteDate) FROM CurHist WHERE (CurID = Items.CurID))),1) AS CurRate " &
                        ",  Items.CategorySectorID,  Items.CategoryCustomID," &
                        "  (SELECT SUM(Fee) FROM Trans WHERE  (ID = Items.ID)) AS FeesX, " &
                        " (SELECT SUM(Fee*CurrencyRate) FROM Trans WHERE  (ID = Items.ID)) AS Fees, " &
                        " (SELECT " &
                        "ROUND(SUM(Shares),7) FROM Trans WHERE (ID = Items.ID)) AS Quantity,  " &
                        "(SELECT SUM(Shares*Price+Fee) FROM Trans WHERE (ID = Items.ID) AND (Type=" & CStr(1) & " OR Type=" & CStr(2) & ")) AS InvestX, " &
                        " (SELECT SUM(Shares*Price*CurrencyRate+Fee*CurrencyRate) FROM Trans WHERE (ID = Items.ID) AND (Type=" & CStr(1) & " OR Type=" & CStr(2) & ")) AS Invest, " &
                        " (SELECT SUM(Price) FROM Trans WHERE (ID = Items.ID) AND (Type=" & CStr(3) & ")) AS DividendsX, " &
                        " (SELECT SUM(Price*CurrencyRate) FROM Trans WHERE (ID = Items.ID) AND (Type=" & CStr(3) & ")) AS Dividends " &
                        " FROM Hist AS Hist_2 RIGHT OUTER JOIN " &
                        " Items ON Hist_2.ID = Items.ID WHERE (COALESCE (Hist_2.QuoteDate, 0) = " &
                        "                          (SELECT   COALESCE(MAX(QuoteDate),0) AS Expr1 FROM Hist AS Hist_1 " &
                        "                            WHERE      (ID = Items.ID)))"
                    Try
                        ' Quantity now comes back rounded to seven decimals. The Trans rows
                        ' themselves keep their full values.
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                        LogExc(ex)
                    End Try
                End If

                If DBversion1 < 32 Then 'Make sure hist table volumne sluimn is not int but bigint
                    Try
                        ' INFORMATION_SCHEMA reports the type name in lowercase, hence the
                        ' comparison with "int". A missing Volume column returns Nothing, and no
                        ' change follows. Everything in this block, including the rebuild, fails
                        ' silently.
                        myCommand.CommandText = "SELECT DATA_TYPE FROM INFORMATION_SCHEMA.COLUMNS WHERE (TABLE_NAME = 'Hist') AND (COLUMN_NAME = 'Volume')"
                        Dim t As String = myCommand.ExecuteScalar
                        Log("Hist Table Volume Column is: " & t)
                        ' Any other answer, such as bigint after step 9 or Nothing for a missing
                        ' column, skips the ALTER. Only the log entry shows what was found.
                        If t = "int" Then
                            myCommand.CommandText = "ALTER TABLE Hist ALTER COLUMN Volume BigInt"
                            myCommand.ExecuteNonQuery()
                            myCommand.CommandText = "SELECT DATA_TYPE FROM INFORMATION_SCHEMA.COLUMNS WHERE (TABLE_NAME = 'Hist') AND (COLUMN_NAME = 'Volume')"
                            t = myCommand.ExecuteScalar
                            Log("Hist Table Volume Column is now: " & t)
                        End If
                        Configform.Rebuild_Database()
                    Catch ex As Exception
                    End Try
                End If

                If DBversion1 < 33 Then
                    ' Moves items from the servers with ZID 11, 42, 47 and 48 to the server with
                    ' ZID 10. If no server has the old ZID, the comparison with NULL matches no
                    ' item and nothing changes. If no server has ZID 10, matching items get a NULL
                    ' ServerID. A ZID held by more than one server makes the subquery fail, and
                    ' the error is logged.
                    myCommand.CommandText = "Update Items Set ServerID=(Select ServerId from Servers where ZID=10) where ServerId=(Select ServerId from Servers where ZID=11)"
                    Try
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                        LogExc(ex)
                    End Try

                    myCommand.CommandText = "Update Items Set ServerID=(Select ServerId from Servers where ZID=10) where ServerId=(Select ServerId from Servers where ZID=42)"
                    Try
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                        LogExc(ex)
                    End Try
                    myCommand.CommandText = "Update Items Set ServerID=(Select ServerId from Servers where ZID=10) where ServerId=(Select ServerId from Servers where ZID=47)"
                    Try
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                        LogExc(ex)
                    End Try
                    myCommand.CommandText = "Update Items Set ServerID=(Select ServerId from Servers where ZID=10) where ServerId=(Select ServerId from Servers where ZID=48)"
                    Try
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                        LogExc(ex)
                    End Try
                End If

                If DBversion1 < 34 Then
                    ' Step 34 only calls the rebuild and changes no schema.
                    Configform.Rebuild_Database()  ' to fix Rounding to 0 error
                End If
                If DBversion1 < 35 Then ' change default ticker url
                    ' An exact match is replaced only in memory; this block does not call
                    ' save_Configfile.
                    If Config.Ticker_url(3) = "http://www.finanztreff.de/ftreff/news_rss.htm?k=adhoc" Then
                        Config.Ticker_url(3) = "http://feed.boerse-go.de/articles/gmt/trackbox-europa?format=rss"
                    End If
                End If
                If DBversion1 < 36 Then '  Add Taxes   to transaaction table
                    ' Existing transactions get a Tax of 0, so Invest and InvestX keep their old
                    ' values until taxes are entered. Example: 10 shares at 5, a fee of 2 and a
                    ' tax of 1 give InvestX 53.
                    myCommand.CommandText = "ALTER TABLE Trans ADD Tax float NOT NULL DEFAULT 0"
                    Try
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                        LogExc(ex)
                    End Try
                    myCommand.CommandText = "if exists (select * from sysobjects where name = 'QCview') drop view QCview"
                    myCommand.ExecuteNonQuery()
                    myCommand.CommandText = "CREATE View QCview AS " &
                        "SELECT     Items.ID,  Items.Item,  Items.WKN,  Items.ISIN,  Items.TICKER,  Hist_2.Quote,  " &
                        " (SELECT     Quote FROM Hist AS Hist_4 WHERE (ID = Items.ID) AND (QuoteDate = " &
                        "                                  (SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_1 WHERE (ID = Items.ID) AND " &
                        "(QuoteDate <                                           (SELECT     MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_2 WHERE (ID = Items.ID)))))) AS Last, " &
                        "  " &
                        "(SELECT     Quote FROM Hist AS Hist_5 WHERE (ID = Items.ID) AND (QuoteDate = " &
                        "                                  (SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_1 WHERE (ID = Items.ID) AND " &
                        "(DATEDIFF(day, QuoteDate, GETDATE()) > 0)))) AS Lastx, " &
                        " Hist_2.Volume,  Hist_2.Open1,  Hist_2.Close1,  Hist_2.Low,  " &
                        "Hist_2.High,  " &
                        " (SELECT     MIN(Quote) AS Expr1 FROM Hist AS Hist_6 WHERE (ID = Items.ID) AND (QuoteDate > DATEADD(YYYY, - 1, GETDATE()))) AS W52Low,  " &
                        " (SELECT     MAX(Quote) AS Expr1 FROM Hist AS Hist_6 WHERE (ID = Items.ID) AND (QuoteDate > DATEADD(YYYY, - 1, GETDATE()))) AS W52High,  " &
                        " (SELECT     MIN(Quote) AS Expr1 FROM Hist WHERE (ID = Items.ID) AND (QuoteDate > " &
                        "                                  (SELECT MinMax FROM DBstatus WHERE (ID = 1)))) AS Min,  " &
                        " (SELECT     MAX(Quote) AS Expr1 FROM Hist AS Hist_3 WHERE (ID = Items.ID) AND (QuoteDate > " &
                        "                                  (SELECT MinMax FROM  DBstatus AS DBstatus_1 WHERE (ID = 1)))) AS Max,   " &
                        " (SELECT     STDEV(Quote) AS Expr1 FROM Hist AS Hist_7 WHERE (ID = Items.ID) AND (QuoteDate > DATEADD(YYYY, - 1, GETDATE())))/NULLIF(Hist_2.Quote,0)*100 AS Volatility,  " &
                        " (SELECT     count(DocID) FROM Docs WHERE (ID = Items.ID)) AS Docs1 , " &
                        " Items.SL,  Items.SB,  0 AS APR,  Items.Comments,  Items.Link,  Items.Link2,  Items.Hide, " &
                        " Items.ExcludeFromExport,  Items.Skip,  Items.StockExchange,  Items.ServerID, " &
                        " Items.CategoryTypeID,  Items.CategoryRegionID,  Items.DepotID,  Hist_2.QuoteDate, " &
                        " Items.CurID, " &
                        " COALESCE((SELECT Quote FROM CurHist WHERE (CurID = Items.CurID) AND QuoteDate=(Select Max(QuoteDate) FROM CurHist WHERE (CurID = Items.CurID))),1) AS CurRate " &
                        ",  Items.CategorySectorID,  Items.CategoryCustomID," &
                        "  (SELECT SUM(Fee) FROM Trans WHERE  (ID = Items.ID)) AS FeesX, " &
                        " (SELECT SUM(Fee*CurrencyRate) FROM Trans WHERE  (ID = Items.ID)) AS Fees, " &
                        " (SELECT SUM(Tax) FROM Trans WHERE  (ID = Items.ID)) AS TaxesX, " &
                        " (SELECT SUM(Tax*CurrencyRate) FROM Trans WHERE  (ID = Items.ID)) AS Taxes, " &
                        " (SELECT " &
                        "ROUND(SUM(Shares),7) FROM Trans WHERE (ID = Items.ID)) AS Quantity,  " &
                        "(SELECT SUM(Shares*Price+Fee+Tax) FROM Trans WHERE (ID = Items.ID) AND (Type=" & CStr(1) & " OR Type=" & CStr(2) & ")) AS InvestX, " &
                        " (SELECT SUM(Shares*Price*CurrencyRate+Fee*CurrencyRate+Tax*CurrencyRate) FROM Trans WHERE (ID = Items.ID) AND (Type=" & CStr(1) & " OR Type=" & CStr(2) & ")) AS Invest, " &
                        " (SELECT SUM(Price) FROM Trans WHERE (ID = Items.ID) AND (Type=" & CStr(3) & ")) AS DividendsX, " &
                        " (SELECT SUM(Price*CurrencyRate) FROM Trans WHERE (ID = Items.ID) AND (Type=" & CStr(3) & ")) AS Dividends " &
                        " FROM Hist AS Hist_2 RIGHT OUTER JOIN " &
                        " Items ON Hist_2.ID = Items.ID WHERE (COALESCE (Hist_2.QuoteDate, 0) = " &
                        "                          (SELECT   COALESCE(MAX(QuoteDate),0) AS Expr1 FROM Hist AS Hist_1 " &
                        "                            WHERE      (ID = Items.ID)))"
                    Try
                        ' Invest and InvestX now include Tax, and TaxesX and Taxes follow the Fee
                        ' pattern. valcalc builds the chart's invested amount as (Shares × Price +
                        ' Fee + Tax) × CurrencyRate over types 1 and 2, which matches this Invest
                        ' column.
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                        LogExc(ex)
                    End Try

                    Try
                        ' Loads the saved grid layout, or file_Layout2 when file_Layout is
                        ' missing. The tax columns are set up after the restore, so the loaded
                        ' layout cannot override these settings. Saving to file_Layout means that
                        ' file exists after this step.
                        If IO.File.Exists(file_Layout) Then
                            Start.GridView1.RestoreLayoutFromXml(file_Layout)
                        Else
                            Start.GridView1.RestoreLayoutFromXml(file_Layout2)
                        End If
                        ' Both tax columns start hidden, so the visible grid looks as it did
                        ' before until the user shows them.
                        Start.colTaxes.Visible = False
                        Start.colTaxesX.Visible = False
                        ' "n2" shows two decimals with group separators. Example: 1234.5 displays
                        ' as 1,234.50 under an English culture.
                        Start.colTaxes.DisplayFormat.FormatType = FormatType.Numeric
                        Start.colTaxes.DisplayFormat.FormatString = "n2"

                        Start.colTaxesX.DisplayFormat.FormatType = FormatType.Numeric
                        Start.colTaxesX.DisplayFormat.FormatString = "n2"
                        Start.GridView1.SaveLayoutToXml(file_Layout)
                    Catch ex As Exception
                        LogExc(ex)
                    End Try
                End If
                If DBversion1 < 37 Then '  Add Currencies Inverse bit
                    ' Existing currencies get Inverse 0 through the default.
                    myCommand.CommandText = "ALTER TABLE Currencies ADD Inverse Bit Not Null Default 0"
                    Try
                        ' Inverse is added to Currencies only. No statement in this method reads
                        ' it.
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                        LogExc(ex)
                    End Try
                End If
                If DBversion1 < 38 Then  'rebuild layout in new format
                    ' Step 38 consists of this rebuild only.
                    Configform.Rebuild_Database()
                End If
                If DBversion1 < 39 Then
                    ' This rebuild has no Try of its own. If it throws, the feed address checks
                    ' below are skipped and the outer Catch ends the upgrade.
                    Configform.Rebuild_Database()
                    ' Each feed URL is replaced only when it still holds the exact earlier
                    ' default, and the configuration is saved after each change.
                    If Config.Ticker_url(2) = "http://www.wallstreet-online.de/news/rss/board.php" Then
                        Config.Ticker_url(2) = "http://www.finanznachrichten.de/rss-aktien-nachrichten"
                        save_Configfile()
                    End If

                    If Config.Ticker_url(3) = "http://feed.boerse-go.de/articles/gmt/trackbox-europa?format=rss" Then
                        Config.Ticker_url(3) = "http://www.godmode-trader.de/feeds/deutschland-und-europa"
                        save_Configfile()
                    End If
                    If Config.Ticker_url(4) = "http://www.finanzkasper.de/index.php?id=66&type=100" Then
                        Config.Ticker_url(4) = "https://finanzkasper.de/cms/index.php?id=61&type=9818"
                        save_Configfile()
                    End If
                End If
                If DBversion1 < 40 Then
                    ' Steps 40, 43, 45 and 46 only call the rebuild, and those in a Try discard
                    ' its errors.
                    Configform.Rebuild_Database()
                End If
                If DBversion1 < 41 Then
                    ' The whole block is one Try with no logging. If IV already exists, the ST
                    ' add, the view rebuild and the database rebuild are all skipped. IV and ST
                    ' are nullable, so existing items get NULL.
                    Try
                        myCommand.CommandText = "ALTER TABLE Items ADD  IV Float"
                        myCommand.ExecuteNonQuery()
                        myCommand.CommandText = "ALTER TABLE Items ADD  ST Float"
                        myCommand.ExecuteNonQuery()

                        myCommand.CommandText = "if exists (select * from sysobjects where name = 'QCview') drop view QCview"
                        myCommand.ExecuteNonQuery()
                        myCommand.CommandText = "CREATE View QCview AS " &
                        "SELECT     Items.ID,  Items.Item,  Items.WKN,  Items.ISIN,  Items.TICKER,  Hist_2.Quote,  " &
                        " (SELECT     Quote FROM Hist AS Hist_4 WHERE (ID = Items.ID) AND (QuoteDate = " &
                        "                                  (SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_1 WHERE (ID = Items.ID) AND " &
                        "(QuoteDate <                                           (SELECT     MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_2 WHERE (ID = Items.ID)))))) AS Last, " &
                        "  " &
                        "(SELECT     Quote FROM Hist AS Hist_5 WHERE (ID = Items.ID) AND (QuoteDate = " &
                        "                                  (SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_1 WHERE (ID = Items.ID) AND " &
                        "(DATEDIFF(day, QuoteDate, GETDATE()) > 0)))) AS Lastx, " &
                        " Hist_2.Volume,  Hist_2.Open1,  Hist_2.Close1,  Hist_2.Low,  " &
                        "Hist_2.High,  " &
                        " (SELECT     MIN(Quote) AS Expr1 FROM Hist AS Hist_6 WHERE (ID = Items.ID) AND (QuoteDate > DATEADD(YYYY, - 1, GETDATE()))) AS W52Low,  " &
                        " (SELECT     MAX(Quote) AS Expr1 FROM Hist AS Hist_6 WHERE (ID = Items.ID) AND (QuoteDate > DATEADD(YYYY, - 1, GETDATE()))) AS W52High,  " &
                        " (SELECT     MIN(Quote) AS Expr1 FROM Hist WHERE (ID = Items.ID) AND (QuoteDate > " &
                        "                                  (SELECT MinMax FROM DBstatus WHERE (ID = 1)))) AS Min,  " &
                        " (SELECT     MAX(Quote) AS Expr1 FROM Hist AS Hist_3 WHERE (ID = Items.ID) AND (QuoteDate > " &
                        "                                  (SELECT MinMax FROM  DBstatus AS DBstatus_1 WHERE (ID = 1)))) AS Max,   " &
                        " (SELECT     STDEV(Quote) AS Expr1 FROM Hist AS Hist_7 WHERE (ID = Items.ID) AND (QuoteDate > DATEADD(YYYY, - 1, GETDATE())))/NULLIF(Hist_2.Quote,0)*100 AS Volatility,  " &
                        " (SELECT     count(DocID) FROM Docs WHERE (ID = Items.ID)) AS Docs1 , " &
                        " Items.SL,  Items.SB,  Items.IV,  Items.ST,  0 AS APR,  Items.Comments,  Items.Link,  Items.Link2,  Items.Hide, " &
                        " Items.ExcludeFromExport,  Items.Skip,  Items.StockExchange,  Items.ServerID, " &
                        " Items.CategoryTypeID,  Items.CategoryRegionID,  Items.DepotID,  Hist_2.QuoteDate, " &
                        " Items.CurID, " &
                        " COALESCE((SELECT Quote FROM CurHist WHERE (CurID = Items.CurID) AND QuoteDate=(Select Max(QuoteDate) FROM CurHist WHERE (CurID = Items.CurID))),1) AS CurRate " &
                        ",  Items.CategorySectorID,  Items.CategoryCustomID," &
                        "  (SELECT SUM(Fee) FROM Trans WHERE  (ID = Items.ID)) AS FeesX, " &
                        " (SELECT SUM(Fee*CurrencyRate) FROM Trans WHERE  (ID = Items.ID)) AS Fees, " &
                        " (SELECT SUM(Tax) FROM Trans WHERE  (ID = Items.ID)) AS TaxesX, " &
                        " (SELECT SUM(Tax*CurrencyRate) FROM Trans WHERE  (ID = Items.ID)) AS Taxes, " &
                        " (SELECT " &
                        "ROUND(SUM(Shares),7) FROM Trans WHERE (ID = Items.ID)) AS Quantity,  " &
                        "(SELECT SUM(Shares*Price+Fee+Tax) FROM Trans WHERE (ID = Items.ID) AND (Type=" & CStr(1) & " OR Type=" & CStr(2) & ")) AS InvestX, " &
                        " (SELECT SUM(Shares*Price*CurrencyRate+Fee*CurrencyRate+Tax*CurrencyRate) FROM Trans WHERE (ID = Items.ID) AND (Type=" & CStr(1) & " OR Type=" & CStr(2) & ")) AS Invest, " &
                        " (SELECT SUM(Price) FROM Trans WHERE (ID = Items.ID) AND (Type=" & CStr(3) & ")) AS DividendsX, " &
                        " (SELECT SUM(Price*CurrencyRate) FROM Trans WHERE (ID = Items.ID) AND (Type=" & CStr(3) & ")) AS Dividends " &
                        " FROM Hist AS Hist_2 RIGHT OUTER JOIN " &
                        " Items ON Hist_2.ID = Items.ID WHERE (COALESCE (Hist_2.QuoteDate, 0) = " &
                        "                          (SELECT   COALESCE(MAX(QuoteDate),0) AS Expr1 FROM Hist AS Hist_1 " &
                        "                            WHERE      (ID = Items.ID)))"
                        ' The view is created only after both adds succeeded in this same Try. It
                        ' lists Items.IV and Items.ST after SL and SB.
                        myCommand.ExecuteNonQuery()
                        Configform.Rebuild_Database()
                    Catch ex As Exception
                    End Try

                End If
                If DBversion1 < 42 Then
                    Try
                        ' TICKER grows to 32 characters and stays NOT NULL. The assignment in the
                        ' Catch has no effect, so the error is discarded.
                        myCommand.CommandText = "ALTER TABLE Items ALTER COLUMN TICKER NVarChar(32) NOT NULL"
                        myCommand.ExecuteNonQuery()
                        Configform.Rebuild_Database()
                    Catch ex As Exception
                        DBversion1 = DBversion1
                    End Try
                End If
                If DBversion1 < 43 Then
                    Try
                        Configform.Rebuild_Database()
                    Catch ex As Exception
                        DBversion1 = DBversion1
                    End Try
                End If
                If DBversion1 < 44 Then
                    ' Unlike steps 43, 45 and 46, this rebuild has no Try. An exception skips the
                    ' address updates that follow and ends the upgrade in the outer Catch.
                    Configform.Rebuild_Database()
                    ' Each http feed address that still holds its exact earlier value is switched
                    ' to https, and the configuration is saved after each change.
                    If Config.Ticker_url(0) = "http://www.n-tv.de/181.rss" Then
                        Config.Ticker_url(0) = "https://www.n-tv.de/181.rss"
                        save_Configfile()
                    End If
                    If Config.Ticker_url(1) = "http://www.handelsblatt.com/rss/HB_Boerse.xml" Then
                        Config.Ticker_url(1) = "https://www.handelsblatt.com/contentexport/feed/finanzen/"
                        save_Configfile()
                    End If
                    If Config.Ticker_url(2) = "http://www.finanznachrichten.de/rss-aktien-nachrichten" Then
                        Config.Ticker_url(2) = "https://www.finanznachrichten.de/rss-aktien-nachrichten"
                        save_Configfile()
                    End If
                    If Config.Ticker_url(3) = "http://www.godmode-trader.de/feeds/deutschland-und-europa" Then
                        Config.Ticker_url(3) = "https://www.godmode-trader.de/feeds/deutschland-und-europa"
                        save_Configfile()
                    End If
                    If Config.Ticker_url(4) = "http://finanzkasper.de/cms/index.php?id=61&type=9818" Then
                        Config.Ticker_url(4) = "https://finanzkasper.de/cms/index.php?id=61&type=9818"
                        save_Configfile()
                    End If
                    If Config.Bank = "http://finanzkasper.de/" Then
                        Config.Bank = "https://finanzkasper.de"
                        save_Configfile()
                        ' The configuration is saved twice here; both calls write the same
                        ' in-memory settings.
                        save_Configfile()
                    End If
                End If
                If DBversion1 < 45 Then
                    Try
                        Configform.Rebuild_Database()
                    Catch ex As Exception
                        DBversion1 = DBversion1
                    End Try
                End If
                If DBversion1 < 46 Then
                    Try
                        Configform.Rebuild_Database()
                    Catch ex As Exception
                        DBversion1 = DBversion1
                    End Try
                End If

                If DBversion1 < 47 Then
                    Try
                        ' Existing items get QuoteFactor 1 through the default. ALTER VIEW
                        ' requires QCview to exist, unlike the drop and create pattern used
                        ' before. If the column add fails, the view change and the rebuild are
                        ' skipped.
                        myCommand.CommandText = "ALTER TABLE Items ADD QuoteFactor Float Not null default 1"
                        myCommand.ExecuteNonQuery()
                        ' Write_Hist reads QuoteFactor from a QCview row and multiplies every
                        ' stored price by it, so the column has to be part of the view. Example: a
                        ' factor of 0.01 turns a parsed 1234 into 12.34. The rest of the
                        ' definition matches step 41.
                        myCommand.CommandText = "ALTER View QCview AS " &
                        "SELECT     Items.ID,  Items.Item,  Items.WKN,  Items.ISIN,  Items.TICKER,  Hist_2.Quote,  " &
                        " (SELECT     Quote FROM Hist AS Hist_4 WHERE (ID = Items.ID) AND (QuoteDate = " &
                        "                                  (SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_1 WHERE (ID = Items.ID) AND " &
                        "(QuoteDate <                                           (SELECT     MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_2 WHERE (ID = Items.ID)))))) AS Last, " &
                        "  " &
                        "(SELECT     Quote FROM Hist AS Hist_5 WHERE (ID = Items.ID) AND (QuoteDate = " &
                        "                                  (SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_1 WHERE (ID = Items.ID) AND " &
                        "(DATEDIFF(day, QuoteDate, GETDATE()) > 0)))) AS Lastx, " &
                        " Hist_2.Volume,  Hist_2.Open1,  Hist_2.Close1,  Hist_2.Low,  " &
                        "Hist_2.High,  " &
                        " (SELECT     MIN(Quote) AS Expr1 FROM Hist AS Hist_6 WHERE (ID = Items.ID) AND (QuoteDate > DATEADD(YYYY, - 1, GETDATE()))) AS W52Low,  " &
                        " (SELECT     MAX(Quote) AS Expr1 FROM Hist AS Hist_6 WHERE (ID = Items.ID) AND (QuoteDate > DATEADD(YYYY, - 1, GETDATE()))) AS W52High,  " &
                        " (SELECT     MIN(Quote) AS Expr1 FROM Hist WHERE (ID = Items.ID) AND (QuoteDate > " &
                        "                                  (SELECT MinMax FROM DBstatus WHERE (ID = 1)))) AS Min,  " &
                        " (SELECT     MAX(Quote) AS Expr1 FROM Hist AS Hist_3 WHERE (ID = Items.ID) AND (QuoteDate > " &
                        "                                  (SELECT MinMax FROM  DBstatus AS DBstatus_1 WHERE (ID = 1)))) AS Max,   " &
                        " (SELECT     STDEV(Quote) AS Expr1 FROM Hist AS Hist_7 WHERE (ID = Items.ID) AND (QuoteDate > DATEADD(YYYY, - 1, GETDATE())))/NULLIF(Hist_2.Quote,0)*100 AS Volatility,  " &
                        " (SELECT     count(DocID) FROM Docs WHERE (ID = Items.ID)) AS Docs1 , " &
                        " Items.SL,  Items.SB,  Items.IV,  Items.ST,  QuoteFactor,  0 AS APR,  Items.Comments,  Items.Link,  Items.Link2,  Items.Hide, " &
                        " Items.ExcludeFromExport,  Items.Skip,  Items.StockExchange,  Items.ServerID, " &
                        " Items.CategoryTypeID,  Items.CategoryRegionID,  Items.DepotID,  Hist_2.QuoteDate, " &
                        " Items.CurID, " &
                        " COALESCE((SELECT Quote FROM CurHist WHERE (CurID = Items.CurID) AND QuoteDate=(Select Max(QuoteDate) FROM CurHist WHERE (CurID = Items.CurID))),1) AS CurRate " &
                        ",  Items.CategorySectorID,  Items.CategoryCustomID," &
                        "  (SELECT SUM(Fee) FROM Trans WHERE  (ID = Items.ID)) AS FeesX, " &
                        " (SELECT SUM(Fee*CurrencyRate) FROM Trans WHERE  (ID = Items.ID)) AS Fees, " &
                        " (SELECT SUM(Tax) FROM Trans WHERE  (ID = Items.ID)) AS TaxesX, " &
                        " (SELECT SUM(Tax*CurrencyRate) FROM Trans WHERE  (ID = Items.ID)) AS Taxes, " &
                        " (SELECT " &
                        "ROUND(SUM(Shares),7) FROM Trans WHERE (ID = Items.ID)) AS Quantity,  " &
                        "(SELECT SUM(Shares*Price+Fee+Tax) FROM Trans WHERE (ID = Items.ID) AND (Type=" & CStr(1) & " OR Type=" & CStr(2) & ")) AS InvestX, " &
                        " (SELECT SUM(Shares*Price*CurrencyRate+Fee*CurrencyRate+Tax*CurrencyRate) FROM Trans WHERE (ID = Items.ID) AND (Type=" & CStr(1) & " OR Type=" & CStr(2) & ")) AS Invest, " &
                        " (SELECT SUM(Price) FROM Trans WHERE (ID = Items.ID) AND (Type=" & CStr(3) & ")) AS DividendsX, " &
                        " (SELECT SUM(Price*CurrencyRate) FROM Trans WHERE (ID = Items.ID) AND (Type=" & CStr(3) & ")) AS Dividends " &
                        " FROM Hist AS Hist_2 RIGHT OUTER JOIN " &
                        " Items ON Hist_2.ID = Items.ID WHERE (COALESCE (Hist_2.QuoteDate, 0) = " &
                        "                          (SELECT   COALESCE(MAX(QuoteDate),0) AS Expr1 FROM Hist AS Hist_1 " &
                        "                            WHERE      (ID = Items.ID)))"
                        myCommand.ExecuteNonQuery()
                        Configform.Rebuild_Database()
                    Catch ex As Exception
                    End Try

                End If

                If DBversion1 < 48 Then
                    Try
                        ' The rebuild runs both before and after the margin check.
                        Configform.Rebuild_Database()
                        ' Raises a right chart margin below 1 to 1 and saves it. Larger values
                        ' stay unchanged.
                        If Config.Chart_RightMargin < 1 Then
                            Config.Chart_RightMargin = 1
                            save_Configfile()
                        End If

                        Configform.Rebuild_Database()
                    Catch ex As Exception
                        DBversion1 = DBversion1
                    End Try
                End If
                If DBversion1 < 49 Then
                    Try
                        ' Existing depots get Color 0. An existing column makes the add fail, and
                        ' the failure is ignored.
                        myCommand.CommandText = "ALTER TABLE Depots ADD Color Int NOT NULL DEFAULT 0"
                        myCommand.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try
                End If
                If DBversion1 < 50 Then
                    Try
                        ' NULLs become -1 before the column turns NOT NULL, for the same reason as
                        ' in step 1. If any of the three statements fails, the rebuild in the same
                        ' Try is skipped as well.
                        myCommand.CommandText = "Update Items Set StockExchange=-1 Where StockExchange IS NULL"
                        myCommand.ExecuteNonQuery()
                        myCommand.CommandText = "ALTER TABLE Items ALTER COLUMN StockExchange INT NOT NULL"
                        myCommand.ExecuteNonQuery()
                        myCommand.CommandText = "ALTER TABLE Items ADD DEFAULT -1 FOR StockExchange"
                        myCommand.ExecuteNonQuery()
                        Configform.Rebuild_Database()
                    Catch ex As Exception
                        DBversion1 = DBversion1
                    End Try
                End If
                If DBversion1 < 51 Then '  Add Dividends to items table
                    Try
                        ' Div is nullable, so existing items get NULL. The view is altered in the
                        ' same Try and is skipped when the add fails.
                        myCommand.CommandText = "ALTER TABLE Items ADD Div Float"
                        myCommand.ExecuteNonQuery()
                        ' Adds Items.Div after IV and ST. The rest matches the definition from
                        ' step 47.
                        myCommand.CommandText = "ALTER View QCview AS " &
                        "SELECT     Items.ID,  Items.Item,  Items.WKN,  Items.ISIN,  Items.TICKER,  Hist_2.Quote,  " &
                        " (SELECT     Quote FROM Hist AS Hist_4 WHERE (ID = Items.ID) AND (QuoteDate = " &
                        "                                  (SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_1 WHERE (ID = Items.ID) AND " &
                        "(QuoteDate <                                           (SELECT     MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_2 WHERE (ID = Items.ID)))))) AS Last, " &
                        "  " &
                        "(SELECT     Quote FROM Hist AS Hist_5 WHERE (ID = Items.ID) AND (QuoteDate = " &
                        "                                  (SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_1 WHERE (ID = Items.ID) AND " &
                        "(DATEDIFF(day, QuoteDate, GETDATE()) > 0)))) AS Lastx, " &
                        " Hist_2.Volume,  Hist_2.Open1,  Hist_2.Close1,  Hist_2.Low,  " &
                        "Hist_2.High,  " &
                        " (SELECT     MIN(Quote) AS Expr1 FROM Hist AS Hist_6 WHERE (ID = Items.ID) AND (QuoteDate > DATEADD(YYYY, - 1, GETDATE()))) AS W52Low,  " &
                        " (SELECT     MAX(Quote) AS Expr1 FROM Hist AS Hist_6 WHERE (ID = Items.ID) AND (QuoteDate > DATEADD(YYYY, - 1, GETDATE()))) AS W52High,  " &
                        " (SELECT     MIN(Quote) AS Expr1 FROM Hist WHERE (ID = Items.ID) AND (QuoteDate > " &
                        "                                  (SELECT MinMax FROM DBstatus WHERE (ID = 1)))) AS Min,  " &
                        " (SELECT     MAX(Quote) AS Expr1 FROM Hist AS Hist_3 WHERE (ID = Items.ID) AND (QuoteDate > " &
                        "                                  (SELECT MinMax FROM  DBstatus AS DBstatus_1 WHERE (ID = 1)))) AS Max,   " &
                        " (SELECT     STDEV(Quote) AS Expr1 FROM Hist AS Hist_7 WHERE (ID = Items.ID) AND (QuoteDate > DATEADD(YYYY, - 1, GETDATE())))/NULLIF(Hist_2.Quote,0)*100 AS Volatility,  " &
                        " (SELECT     count(DocID) FROM Docs WHERE (ID = Items.ID)) AS Docs1 , " &
                        " Items.SL,  Items.SB,  Items.IV,  Items.ST,  Items.Div,  QuoteFactor,  0 AS APR,  Items.Comments,  Items.Link,  Items.Link2,  Items.Hide, " &
                        " Items.ExcludeFromExport,  Items.Skip,  Items.StockExchange,  Items.ServerID, " &
                        " Items.CategoryTypeID,  Items.CategoryRegionID,  Items.DepotID,  Hist_2.QuoteDate, " &
                        " Items.CurID, " &
                        " COALESCE((SELECT Quote FROM CurHist WHERE (CurID = Items.CurID) AND QuoteDate=(Select Max(QuoteDate) FROM CurHist WHERE (CurID = Items.CurID))),1) AS CurRate " &
                        ",  Items.CategorySectorID,  Items.CategoryCustomID," &
                        "  (SELECT SUM(Fee) FROM Trans WHERE  (ID = Items.ID)) AS FeesX, " &
                        " (SELECT SUM(Fee*CurrencyRate) FROM Trans WHERE  (ID = Items.ID)) AS Fees, " &
                        " (SELECT SUM(Tax) FROM Trans WHERE  (ID = Items.ID)) AS TaxesX, " &
                        " (SELECT SUM(Tax*CurrencyRate) FROM Trans WHERE  (ID = Items.ID)) AS Taxes, " &
                        " (SELECT " &
                        "ROUND(SUM(Shares),7) FROM Trans WHERE (ID = Items.ID)) AS Quantity,  " &
                        "(SELECT SUM(Shares*Price+Fee+Tax) FROM Trans WHERE (ID = Items.ID) AND (Type=" & CStr(1) & " OR Type=" & CStr(2) & ")) AS InvestX, " &
                        " (SELECT SUM(Shares*Price*CurrencyRate+Fee*CurrencyRate+Tax*CurrencyRate) FROM Trans WHERE (ID = Items.ID) AND (Type=" & CStr(1) & " OR Type=" & CStr(2) & ")) AS Invest, " &
                        " (SELECT SUM(Price) FROM Trans WHERE (ID = Items.ID) AND (Type=" & CStr(3) & ")) AS DividendsX, " &
                        " (SELECT SUM(Price*CurrencyRate) FROM Trans WHERE (ID = Items.ID) AND (Type=" & CStr(3) & ")) AS Dividends " &
                        " FROM Hist AS Hist_2 RIGHT OUTER JOIN " &
                        " Items ON Hist_2.ID = Items.ID WHERE (COALESCE (Hist_2.QuoteDate, 0) = " &
                        "                          (SELECT   COALESCE(MAX(QuoteDate),0) AS Expr1 FROM Hist AS Hist_1 " &
                        "                            WHERE      (ID = Items.ID)))"
                        myCommand.ExecuteNonQuery()
                        Configform.Rebuild_Database()
                    Catch ex As Exception
                        DBversion1 = DBversion1
                    End Try
                End If
                If DBversion1 < 52 Then
                    Try
                        ' Benchmarks rows are deleted together with their item through ON DELETE
                        ' CASCADE. An existing table makes the CREATE fail, and the rebuild after
                        ' it is skipped.
                        myCommand.CommandText = "CREATE TABLE Benchmarks ( BMID Int NOT NULL PRIMARY KEY IDENTITY, ID Int NOT NULL references Items(ID) ON DELETE CASCADE , BM INT NOT NULL)"
                        myCommand.ExecuteNonQuery()
                        Configform.Rebuild_Database()
                    Catch ex As Exception
                        DBversion1 = DBversion1
                    End Try

                End If
                ' The target version is written only after every block has run. A statement that
                ' is not inside its own Try jumps to the outer Catch and skips this line, so the
                ' next start runs the whole range again from the stored version. That is why each
                ' block has to survive being run twice. Example: if the unguarded view drop in
                ' step 11 fails on a version 10 database, steps 11 to 52 all rerun later. The
                ' UPDATE has no WHERE, so every row of DBstatus gets the value.
                myCommand.CommandText = "Update DBstatus SET Version=" & DBversion
                ' DBversion is a number, so the statement text holds only digits after the equals
                ' sign.
                myCommand.ExecuteNonQuery()
                ' Logs the stored version from before this run and the target that was just
                ' written.
                Log("DB modified. DB Version upgraded from " & DBversion1 & " upto " & DBversion)
            End If
        Catch ex As SqlClient.SqlException
            ' Both handlers only log, and the SqlException clause just separates the exception
            ' type. ALTERDB returns normally either way, so a partial upgrade and a complete one
            ' can be told apart only through the log.
            LogExc(ex)
        Catch ex As Exception
            LogExc(ex)
        Finally
            ' Runs on every exit path. Closing a connection that never opened does not throw.
            myConnection.Close()
        End Try
    End Sub


End Module
End Namespace
