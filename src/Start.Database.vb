' Rebuilds the application's SQL Server database from nothing and then loads its tables into the
' form's typed dataset. CreateDB_File works against master: it takes the existing database
' offline, backs up and deletes its data and log files, drops it and creates an empty one, then
' calls Ini_DB. Ini_DB works through connectionString in three stages: it drops the view and
' tables, creates and seeds them again, then saves the config, runs Check_Servers and reloads
' everything through Fill_Tables. Fill_Tables and Fill_QCview1 refill QCDataSet through table
' adapters. Shared state is the DB, file_DB, file_DBlog and connectionString values set elsewhere
' on the form.
Imports System.Data.sqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.Controls
Imports System.Deployment.Application
Imports DevExpress.LookAndFeel
Imports DevExpress.Utils
Imports System.Linq
Imports Microsoft.VisualBasic.FileIO
Imports System.Security.AccessControl
Imports DevExpress.XtraCharts
Imports DevExpress.XtraBars
Imports DevExpress.XtraNavBar
Imports DevExpress.Utils.MVVM
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraPrinting.Native
Imports DevExpress.XtraPrinting

Namespace QC3x
Partial Public Class Start
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Typed dataset that every table adapter in this file fills; declared WithEvents so its events
    ''' can be handled on the form.
    ''' </summary>
    Public WithEvents QCDataSet As QC3x.QCDataSet

    ''' <summary>
    ''' Doubles each single quote so a value can sit inside a T-SQL string literal, e.g. O'Brien
    ''' becomes O''Brien. Every text value concatenated into the statements below goes through this.
    ''' </summary>
    Private Shared Function SqlText(value As String) As String
        Return Replace(value, "'", "''")
    End Function

    ''' <summary>
    ''' Destroys and recreates the whole database, keeping timestamped copies of the old files, then
    ''' builds the schema through Ini_DB. It connects to master because a database cannot be dropped
    ''' from a connection that is using it.
    ''' </summary>
    Private Sub CreateDB_File()

        ' The connection string is passed through SqlLogin before use; the 90 second timeout
        ' allows for a slow server start.
        Dim DBcon = New SqlClient.SqlConnection(SqlLogin("Data Source=" & Instance & ";Initial Catalog=master;Integrated Security=True;Connect Timeout=90;User instance=False"))
        Try

            ' Bracket-quoted identifier for the DDL: a closing bracket inside the name is doubled,
            ' so a name a]b becomes [a]]b].
            Dim dbName As String = "[" & Replace(DB, "]", "]]") & "]"
            ' Quote-escaped forms of the name and file path, for use inside string literals rather
            ' than as identifiers.
            Dim dbText As String = SqlText(DB)
            Dim fileText As String = SqlText(file_DB)

            ' Empties every connection pool so that no pooled connection still tied to the old
            ' database is reused after it is dropped.
            SqlClient.SqlConnection.ClearAllPools()

            DBcon.Open()
            ' DB_ID returns NULL for an unknown name, so the ALTER runs only when the database has
            ' files listed in sys.master_files. ROLLBACK IMMEDIATE disconnects other sessions so
            ' the files are released for copying and deleting.
            Dim sqlCmd2 = New SqlClient.SqlCommand("IF EXISTS (SELECT name FROM sys.master_files WHERE database_id = DB_ID(N'" & dbText & "')) ALTER DATABASE " & dbName & " SET OFFLINE WITH ROLLBACK IMMEDIATE", DBcon)

            Try

                ' Failure to go offline is ignored so the backup and drop below are still
                ' attempted.
                sqlCmd2.ExecuteNonQuery()

            Catch ex As Exception

            End Try


            ' And evaluates both checks; the backup happens only when the data file and the log
            ' file both exist, otherwise any lone file stays where it is.
            If IO.File.Exists(file_DB) And IO.File.Exists(file_DBlog) Then

                ' Fourteen-digit stamp from year to seconds. File.Copy without overwrite throws if
                ' the target exists, so two rebuilds within the same second fail here and skip the
                ' rest of the rebuild.
                Dim timestamp As String = Format(Now, "yyyyMMddHHmmss")

                ' Both copies are made before anything is deleted, so a failed copy throws while
                ' the originals are still in place.
                IO.File.Copy(file_DB, file_DB & "_bck_" & timestamp)
                IO.File.Copy(file_DBlog, file_DBlog & "_bck_" & timestamp)

                IO.File.Delete(file_DB)
                IO.File.Delete(file_DBlog)

                ' Logged and shown to the user with the backup path so the old data can be found
                ' again.
                Subs.Log("Existing Database file " & file_DB & " backed up to " & file_DB & "_bck_" & timestamp & " . Recreating... ")
                XtraMessageBox.Show("Existing Database file " & file_DB & " backed up to " & file_DB & "_bck_" & timestamp & " . Recreating... ", "QuoteCompiler", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            End If


            ' Removes the database from the server catalog; its files were handled above while it
            ' was offline.
            sqlCmd2.CommandText = "IF EXISTS (SELECT name FROM sys.master_files WHERE database_id = DB_ID(N'" & dbText & "')) DROP DATABASE " & dbName
            sqlCmd2.ExecuteNonQuery()

            ' Only a primary data file is declared: 6 MB at first, growing 1 MB at a time with no
            ' limit. No LOG ON clause is given, so the server chooses the log file itself.
            sqlCmd2.CommandText = "CREATE DATABASE " & dbName & " ON PRIMARY (NAME='" & dbText & "',FILENAME='" & fileText & "', SIZE=6MB, MAXSIZE=UNLIMITED, FILEGROWTH=1MB)"
            sqlCmd2.ExecuteNonQuery()

            sqlCmd2.CommandText = "ALTER DATABASE " & dbName & " SET AUTO_SHRINK ON"
            sqlCmd2.ExecuteNonQuery()

            ' Makes the online state explicit before the recovery model is changed.
            sqlCmd2.CommandText = "ALTER DATABASE " & dbName & " SET ONLINE"
            sqlCmd2.ExecuteNonQuery()

            ' Simple recovery truncates the log at checkpoints, so no log backups are needed to
            ' keep it from growing.
            sqlCmd2.CommandText = "ALTER DATABASE " & dbName & " SET RECOVERY SIMPLE"
            sqlCmd2.ExecuteNonQuery()

        Catch ex As Exception
            ' Any failure from opening the connection to the last ALTER is logged and skips the
            ' remaining statements.
            Subs.LogExc(ex)

        Finally
            ' Closed here so the master connection is released before Ini_DB opens its own.
            DBcon.Close()
        End Try

        ' Called even when the steps above failed, so the schema build then runs against whatever
        ' database connectionString reaches.
        Ini_DB()




    End Sub

    ''' <summary>
    ''' Drops and recreates all tables and the QCview view, seeds the lookup rows, and then reloads
    ''' the form's data. Each stage opens and closes the same connection, so a failure in the drop
    ''' stage still lets the create stage run.
    ''' </summary>
    Private Sub Ini_DB()

        ' Lets the UI repaint before the long blocking SQL work starts.
        Application.DoEvents()

        ' Set only once every CREATE statement has run, and used solely to decide whether the
        ' success message is logged.
        Dim successful As Boolean = False
        Dim con = New SqlConnection(connectionString)
        ' One command object is reused for every statement by swapping CommandText.
        Dim sqlCmd = New SqlCommand("", con)

        Try


            Try

                Application.DoEvents()

                ' Clears pools again so the connection opened next is new and not one left over
                ' from before the database was recreated.
                SqlClient.SqlConnection.ClearAllPools()

                con.Open()
                ' The view goes first because it reads from most of the tables dropped after it.
                sqlCmd.CommandText = "if exists (select * from sysobjects where name = 'QCview') drop view QCview"
                sqlCmd.ExecuteNonQuery()

                ' Child tables are dropped before the tables they reference: CurHist before
                ' Currencies, and Hist, Trans, Docs and Benchmarks before Items.
                sqlCmd.CommandText = "if exists (select * from sysobjects where name = 'CurHist') drop table CurHist"
                sqlCmd.ExecuteNonQuery()

                sqlCmd.CommandText = "if exists (select * from sysobjects where name = 'Hist') drop table Hist"
                sqlCmd.ExecuteNonQuery()

                sqlCmd.CommandText = "if exists (select * from sysobjects where name = 'Trans') drop table Trans"
                sqlCmd.ExecuteNonQuery()

                sqlCmd.CommandText = "if exists (select * from sysobjects where name = 'Docs') drop table Docs"
                sqlCmd.ExecuteNonQuery()

                sqlCmd.CommandText = "if exists (select * from sysobjects where name = 'Benchmarks') drop table Benchmarks"
                sqlCmd.ExecuteNonQuery()

                ' Items references Currencies, Servers, the four category tables and Depots, so it
                ' must be gone before any of those.
                sqlCmd.CommandText = "if exists (select * from sysobjects where name = 'Items') drop table Items"
                sqlCmd.ExecuteNonQuery()

                ' Currencies is dropped after CurHist and Items, which both point at it, and
                ' before Servers, which it points at.
                sqlCmd.CommandText = "if exists (select * from sysobjects where name = 'Currencies') drop table Currencies"
                sqlCmd.ExecuteNonQuery()

                sqlCmd.CommandText = "if exists (select * from sysobjects where name = 'Depots') drop table Depots"
                sqlCmd.ExecuteNonQuery()


                ' Servers is dropped last among the referenced tables because Currencies and Items
                ' both reference it.
                sqlCmd.CommandText = "if exists (select * from sysobjects where name = 'Servers') drop table Servers"
                sqlCmd.ExecuteNonQuery()

                sqlCmd.CommandText = "if exists (select * from sysobjects where name = 'CategoryRegion') drop table CategoryRegion"
                sqlCmd.ExecuteNonQuery()

                sqlCmd.CommandText = "if exists (select * from sysobjects where name = 'CategoryType') drop table CategoryType"
                sqlCmd.ExecuteNonQuery()

                sqlCmd.CommandText = "if exists (select * from sysobjects where name = 'CategorySector') drop table CategorySector"
                sqlCmd.ExecuteNonQuery()

                sqlCmd.CommandText = "if exists (select * from sysobjects where name = 'CategoryCustom') drop table CategoryCustom"
                sqlCmd.ExecuteNonQuery()


                ' Config is dropped here, and no CREATE for it follows in this method.
                sqlCmd.CommandText = "if exists (select * from sysobjects where name = 'Config') drop table Config"
                sqlCmd.ExecuteNonQuery()


                sqlCmd.CommandText = "if exists (select * from sysobjects where name = 'DBstatus') drop table DBstatus"
                sqlCmd.ExecuteNonQuery()

                Subs.Log(q(122))

            Catch sqlEx As SqlException
                ' A failed drop is logged but does not stop the create stage, which then fails on
                ' any table that still exists.
                Subs.LogExc(sqlEx)
            Catch ex As Exception
                Subs.LogExc(ex)
            Finally
                ' Closing in Finally ensures the create stage gets a fresh Open on a closed
                ' connection.
                con.Close()
            End Try

            Application.DoEvents()


            Try
                ' Tables are created parents first, the reverse of the drop order, so every
                ' REFERENCES clause finds its target.
                con.Open()
                Application.DoEvents()
                ' Holds the schema version and a single row, ID 1. MinMax defaults to 100 years
                ' before creation; QCview compares quote dates with it for its Min and Max
                ' columns.
                sqlCmd.CommandText = "CREATE TABLE DBstatus (ID Int NOT NULL PRIMARY KEY IDENTITY ,Version BIGINT NOT NULL, Created datetime NOT NULL DEFAULT GETDATE(), MinMax datetime NOT NULL DEFAULT DateAdd(YYYY,-100,Getdate())) INSERT DBstatus (Version) Values (" & DBversion & ")"
                sqlCmd.ExecuteNonQuery()

                ' Depot IDs use the default identity seed, so the first depot is 1.
                sqlCmd.CommandText = "CREATE TABLE Depots (DepotID Int NOT NULL PRIMARY KEY IDENTITY ,DepotName NVarChar(64) NOT NULL, Pos Int NOT NULL DEFAULT 0, Color Int NOT NULL DEFAULT 0)"
                sqlCmd.ExecuteNonQuery()

                ' IDENTITY(0,1) makes the first inserted row ID 0. Eight rows are seeded here, IDs
                ' 0 to 7, and the first of them uses the same q(109) value as the first row of
                ' each other category table.
                sqlCmd.CommandText = "CREATE TABLE CategoryRegion (CatID Int Not NULL PRIMARY KEY IDENTITY (0,1),CategoryRegion NVarChar(64) Not NULL) " &
                    " INSERT CategoryRegion (CategoryRegion) Values ('" & SqlText(q(109)) & "') " &
                    " INSERT CategoryRegion (CategoryRegion) Values ('" & SqlText(q(102)) & "') " &
                     " INSERT CategoryRegion (CategoryRegion) Values ('" & SqlText(q(103)) & "') " &
                    " INSERT CategoryRegion (CategoryRegion) Values ('" & SqlText(q(104)) & "') " &
                    " INSERT CategoryRegion (CategoryRegion) Values ('" & SqlText(q(105)) & "') " &
                    " INSERT CategoryRegion (CategoryRegion) Values ('" & SqlText(q(106)) & "') " &
                    " INSERT CategoryRegion (CategoryRegion) Values ('" & SqlText(q(107)) & "') " &
                    " INSERT CategoryRegion (CategoryRegion) Values ('" & SqlText(q(108)) & "') "
                sqlCmd.ExecuteNonQuery()

                ' Seven rows are seeded, IDs 0 to 6.
                sqlCmd.CommandText = "CREATE TABLE CategoryType (CatID Int NOT NULL PRIMARY KEY IDENTITY (0,1),CategoryType NVarChar(64) NOT NULL) " &
                     " INSERT CategoryType (CategoryType) Values ('" & SqlText(q(109)) & "') " &
                     " INSERT CategoryType (CategoryType) Values ('" & SqlText(q(672)) & "') " &
                     " INSERT CategoryType (CategoryType) Values ('" & SqlText(q(673)) & "') " &
                     " INSERT CategoryType (CategoryType) Values ('" & SqlText(q(98)) & "') " &
                      " INSERT CategoryType (CategoryType) Values ('" & SqlText(q(99)) & "') " &
                     " INSERT CategoryType (CategoryType) Values ('" & SqlText(q(100)) & "') " &
                     " INSERT CategoryType (CategoryType) Values ('" & SqlText(q(101)) & "') "
                sqlCmd.ExecuteNonQuery()

                ' Fourteen rows are seeded, IDs 0 to 13; the last reuses q(101), also the last
                ' value seeded into CategoryType.
                sqlCmd.CommandText = "CREATE TABLE CategorySector (CatID Int NOT NULL PRIMARY KEY IDENTITY (0,1),CategorySector NVarChar(64) NOT NULL) " &
                     " INSERT CategorySector (CategorySector) Values ('" & SqlText(q(109)) & "') " &
                     " INSERT CategorySector (CategorySector) Values ('" & SqlText(q(292)) & "') " &
                     " INSERT CategorySector (CategorySector) Values ('" & SqlText(q(293)) & "') " &
                     " INSERT CategorySector (CategorySector) Values ('" & SqlText(q(294)) & "') " &
                     " INSERT CategorySector (CategorySector) Values ('" & SqlText(q(295)) & "') " &
                     " INSERT CategorySector (CategorySector) Values ('" & SqlText(q(296)) & "') " &
                     " INSERT CategorySector (CategorySector) Values ('" & SqlText(q(297)) & "') " &
                     " INSERT CategorySector (CategorySector) Values ('" & SqlText(q(298)) & "') " &
                     " INSERT CategorySector (CategorySector) Values ('" & SqlText(q(299)) & "') " &
                     " INSERT CategorySector (CategorySector) Values ('" & SqlText(q(300)) & "') " &
                      " INSERT CategorySector (CategorySector) Values ('" & SqlText(q(301)) & "') " &
                     " INSERT CategorySector (CategorySector) Values ('" & SqlText(q(302)) & "') " &
                     " INSERT CategorySector (CategorySector) Values ('" & SqlText(q(303)) & "') " &
                     " INSERT CategorySector (CategorySector) Values ('" & SqlText(q(101)) & "') "
                sqlCmd.ExecuteNonQuery()

                ' Only the q(109) row is seeded, with ID 0.
                sqlCmd.CommandText = "CREATE TABLE CategoryCustom (CatID Int NOT NULL PRIMARY KEY IDENTITY (0,1),CategoryCustom NVarChar(64) NOT NULL) " &
                     " INSERT CategoryCustom (CategoryCustom) Values ('" & SqlText(q(109)) & "') "

                sqlCmd.ExecuteNonQuery()


                ' Per-server settings: an unprefixed group of String1 to String4, Html and Number,
                ' plus the same six columns repeated under ten prefixes. Every column has a
                ' default, so a row can be inserted with no values at all. Thousand and Decimal
                ' default to '.' and ','.
                sqlCmd.CommandText = "CREATE TABLE Servers (ZID Int NOT NULL DEFAULT 0," &
                    "ServerID Int NOT NULL PRIMARY KEY IDENTITY," &
                    "Name NVarChar(128) NOT NULL DEFAULT ''," &
                    "URL NVarChar(512) NOT NULL DEFAULT ''," &
                    "Comment NVarChar(1024) Not Null Default ''," &
                    "Thousand NVarChar(1) Not Null Default '.'," &
                    "Decimal NVarChar(1) Not Null Default ','," &
                    "conv Bit NOT NULL DEFAULT 0," &
                    "String1 NVarChar(30)  NOT NULL DEFAULT ''," &
                    "String2 NVarChar(30)  NOT NULL DEFAULT ''," &
                    "String3 NVarChar(30)  NOT NULL DEFAULT ''," &
                    "String4 NVarChar(30)  NOT NULL DEFAULT ''," &
                    "Html Int NOT NULL DEFAULT 0," &
                    "Number Int NOT NULL DEFAULT 0," &
                    "dd_String1 NVarChar(30) NOT NULL DEFAULT ''," &
                    "dd_String2 NVarChar(30) NOT NULL DEFAULT ''," &
                    "dd_String3 NVarChar(30) NOT NULL DEFAULT ''," &
                    "dd_String4 NVarChar(30) NOT NULL DEFAULT ''," &
                    "dd_Html Int NOT NULL DEFAULT 0," &
                    "dd_Number Int NOT NULL DEFAULT 0," &
                    "dm_String1 NVarChar(30) NOT NULL DEFAULT ''," &
                    "dm_String2 NVarChar(30) NOT NULL DEFAULT ''," &
                    "dm_String3 NVarChar(30) NOT NULL DEFAULT ''," &
                    "dm_String4 NVarChar(30) NOT NULL DEFAULT ''," &
                    "dm_Html Int NOT NULL DEFAULT 0," &
                    "dm_Number Int NOT NULL DEFAULT 0," &
                    "dy_String1 NVarChar(30) NOT NULL DEFAULT ''," &
                    "dy_String2 NVarChar(30) NOT NULL DEFAULT ''," &
                    "dy_String3 NVarChar(30) NOT NULL DEFAULT ''," &
                    "dy_String4 NVarChar(30) NOT NULL DEFAULT ''," &
                    "dy_Html Int NOT NULL DEFAULT 0," &
                    "dy_Number Int NOT NULL DEFAULT 0," &
                    "th_String1 NVarChar(30) NOT NULL DEFAULT ''," &
                    "th_String2 NVarChar(30) NOT NULL DEFAULT ''," &
                    "th_String3 NVarChar(30) NOT NULL DEFAULT ''," &
                    "th_String4 NVarChar(30) NOT NULL DEFAULT ''," &
                    "th_Html Int NOT NULL DEFAULT 0," &
                    "th_Number Int NOT NULL DEFAULT 0," &
                    "tm_String1 NVarChar(30) NOT NULL DEFAULT ''," &
                    "tm_String2 NVarChar(30) NOT NULL DEFAULT ''," &
                    "tm_String3 NVarChar(30) NOT NULL DEFAULT ''," &
                    "tm_String4 NVarChar(30) NOT NULL DEFAULT ''," &
                    "tm_Html Int NOT NULL DEFAULT 0," &
                    "tm_Number Int NOT NULL DEFAULT 0," &
                    "Vol_String1 NVarChar(30) NOT NULL DEFAULT ''," &
                    "Vol_String2 NVarChar(30) NOT NULL DEFAULT ''," &
                    "Vol_String3 NVarChar(30) NOT NULL DEFAULT ''," &
                    "Vol_String4 NVarChar(30) NOT NULL DEFAULT ''," &
                    "Vol_Html Int NOT NULL DEFAULT 0," &
                    "Vol_Number Int NOT NULL DEFAULT 0," &
                    "Open_String1 NVarChar(30) NOT NULL DEFAULT ''," &
                    "Open_String2 NVarChar(30) NOT NULL DEFAULT ''," &
                    "Open_String3 NVarChar(30) NOT NULL DEFAULT ''," &
                    "Open_String4 NVarChar(30) NOT NULL DEFAULT ''," &
                    "Open_Html Int NOT NULL DEFAULT 0," &
                    "Open_Number Int NOT NULL DEFAULT 0," &
                    "Close_String1 NVarChar(30) NOT NULL DEFAULT ''," &
                    "Close_String2 NVarChar(30) NOT NULL DEFAULT ''," &
                    "Close_String3 NVarChar(30) NOT NULL DEFAULT ''," &
                    "Close_String4 NVarChar(30) NOT NULL DEFAULT ''," &
                    "Close_Html Int NOT NULL DEFAULT 0," &
                    "Close_Number Int NOT NULL DEFAULT 0," &
                    "Low_String1 NVarChar(30) NOT NULL DEFAULT ''," &
                    "Low_String2 NVarChar(30) NOT NULL DEFAULT ''," &
                    "Low_String3 NVarChar(30) NOT NULL DEFAULT ''," &
                    "Low_String4 NVarChar(30) NOT NULL DEFAULT ''," &
                    "Low_Html Int NOT NULL DEFAULT 0," &
                    "Low_Number Int NOT NULL DEFAULT 0," &
                    "High_String1 NVarChar(30) NOT NULL DEFAULT ''," &
                    "High_String2 NVarChar(30) NOT NULL DEFAULT ''," &
                    "High_String3 NVarChar(30) NOT NULL DEFAULT ''," &
                    "High_String4 NVarChar(30) NOT NULL DEFAULT ''," &
                    "High_Html Int NOT NULL DEFAULT 0," &
                    "High_Number Int NOT NULL DEFAULT 0)"
                sqlCmd.ExecuteNonQuery()

                ' Seeds three currencies with IDs from 0: EUR is 0, USD 1, GBP 2. EUR gets no
                ' symbol, so its Symbol is NULL.
                sqlCmd.CommandText = "CREATE TABLE Currencies (CurID Int NOT NULL PRIMARY KEY IDENTITY (0,1) ,Currency NVarChar(3) NOT NULL,AutoUpdate Bit NOT NULL Default 0,Inverse Bit NOT NULL Default 0,Symbol NVarChar(16),ServerID Int REFERENCES Servers(ServerID))" &
                    " INSERT Currencies (Currency) Values ('EUR') " &
                    " INSERT Currencies (Currency,Symbol) Values ('USD','USD') " &
                    " INSERT Currencies (Currency,Symbol) Values ('GBP','GBP') "

                sqlCmd.ExecuteNonQuery()

                ' One starting rate per currency on a single fixed date: EUR 1, USD 0.6, GBP 1.5.
                ' The unique index allows at most one rate per currency per timestamp, and
                ' deleting a currency deletes its rates.
                sqlCmd.CommandText = "CREATE TABLE CurHist (CurHistID Int NOT NULL PRIMARY KEY IDENTITY, CurID Int NOT NULL references Currencies(CurID) " &
                         " ON DELETE CASCADE, QuoteDate datetime NOT NULL, Quote float NOT NULL) " &
                         "CREATE UNIQUE INDEX Quote_IDX ON CurHist (CurID, QuoteDate)" &
                         " INSERT INTO CurHist (CurID, QuoteDate, Quote) SELECT CurID,'20000101 23:00:00',1 FROM Currencies WHERE Currency='EUR' " &
                         " INSERT INTO CurHist (CurID, QuoteDate, Quote) SELECT CurID,'20000101 23:00:00',0.6 FROM Currencies WHERE Currency='USD' " &
                         " INSERT INTO CurHist (CurID, QuoteDate, Quote) SELECT CurID,'20000101 23:00:00',1.5 FROM Currencies WHERE Currency='GBP' "
                sqlCmd.ExecuteNonQuery()

                ' CurID defaults to 0, the EUR row seeded above. Deleting a depot cascades to its
                ' items and, through the cascades on the tables created next, to their Trans,
                ' Docs, Benchmarks and Hist rows. The category references have no cascade, so
                ' deleting a category that an item still uses fails.
                sqlCmd.CommandText = "CREATE TABLE Items (ID Int NOT NULL PRIMARY KEY IDENTITY," &
                                   "Item NVarChar(64) Not Null Default ''," &
                                   "WKN NVarChar(16) Not Null Default ''," &
                                   "ISIN NVarChar(16) Not Null Default ''," &
                                   "TICKER NVarChar(32) Not Null Default ''," &
                                   "CurID int REFERENCES Currencies(CurID) DEFAULT 0," &
                                   "SL Float," &
                                   "SB Float," &
                                   "IV Float," &
                                   "ST Float," &
                                   "Div Float," &
                                   "QuoteFactor Float Not null default 1, " &
                                   "Comments Nvarchar(max) Not Null Default ''," &
                                   "Link Nvarchar(max) Not Null Default ''," &
                                   "Link2 Nvarchar(max) Not Null Default ''," &
                                   "Hide bit NOT NULL DEFAULT 0," &
                                   "ExcludeFromExport bit NOT NULL DEFAULT 0," &
                                   "Skip bit NOT NULL DEFAULT 0," &
                                   "StockExchange Int NOT NULL Default -1," &
                                   "HistSource Int Not Null Default 0," &
                                   "ServerID Int REFERENCES Servers(ServerID)," &
                                   "CategoryTypeID Int REFERENCES CategoryType(CatID)," &
                                   "CategoryRegionID Int REFERENCES CategoryRegion(CatID)," &
                                   "CategorySectorID Int REFERENCES CategorySector(CatID)," &
                                   "CategoryCustomID Int REFERENCES CategoryCustom(CatID)," &
                                   "DepotID Int References Depots(DepotID) ON DELETE CASCADE)"
                sqlCmd.ExecuteNonQuery()

                ' Type is a small code; QCview treats 1 and 2 as purchases counted in Invest and 3
                ' as dividends, where Price holds the amount.
                sqlCmd.CommandText = "CREATE TABLE Trans (TransID Int NOT NULL PRIMARY KEY IDENTITY,ID Int NOT NULL references Items(ID) ON DELETE CASCADE ,TransDate datetime NOT NULL,Type TinyInt NOT NULL,Shares float,Price float,CurrencyRate float NOT NULL DEFAULT 1,Tax float NOT NULL DEFAULT 0,Fee float NOT NULL DEFAULT 0)"
                sqlCmd.ExecuteNonQuery()

                ' Documents are stored whole in the Doc column and disappear with their item.
                sqlCmd.CommandText = "CREATE TABLE Docs ( DocID Int NOT NULL PRIMARY KEY IDENTITY, DocDate datetime NOT NULL, ID Int NOT NULL references Items(ID) ON DELETE CASCADE , Name nvarchar(256), FileName nvarchar(256), FileType Int, Doc varbinary(max))"
                sqlCmd.ExecuteNonQuery()

                sqlCmd.CommandText = "CREATE TABLE Benchmarks ( BMID Int NOT NULL PRIMARY KEY IDENTITY, ID Int NOT NULL references Items(ID) ON DELETE CASCADE , BM INT NOT NULL )"
                sqlCmd.ExecuteNonQuery()

                ' The unique index allows one quote per item per timestamp; the index name repeats
                ' CurHist's, which SQL Server permits because index names are scoped to their
                ' table.
                sqlCmd.CommandText = "CREATE TABLE Hist (HistID Int NOT NULL PRIMARY KEY IDENTITY, ID Int NOT NULL references Items(ID)  ON DELETE CASCADE, " &
                                     "QuoteDate datetime NOT NULL, Quote float NOT NULL, Volume BigInt, Open1 float, Close1 float, Low float, High float) " & " CREATE UNIQUE INDEX Quote_IDX ON Hist (ID, QuoteDate)"
                sqlCmd.ExecuteNonQuery()

                'view qcview
                sqlCmd.CommandText = "CREATE View QCview AS " &
                                     "SELECT " &
                                        "    Items.ID, " &
                                        " Items.Item, " &
                                        " Items.WKN, " &
                                        " Items.ISIN, " &
                                        " Items.TICKER, " &
                                        " Hist_2.Quote, " &
                                        "  (SELECT    Quote FROM Hist AS Hist_4 WHERE (ID = Items.ID) AND (QuoteDate =  " &
                                        "                                 (SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_1 WHERE (ID = Items.ID) AND (QuoteDate " &
                                        "                                         < " &
                                        "                                         (SELECT    MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_2 WHERE (ID = Items.ID)))))) AS Last, " &
                                        "  (SELECT    Quote FROM Hist AS Hist_5 WHERE (ID = Items.ID) AND (QuoteDate =  " &
                                        "                                 (SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_1 WHERE (ID = Items.ID) AND (DATEDIFF(day, " &
                                        "                                         QuoteDate, GETDATE()) > 0)))) AS Lastx, " &
                                        " Hist_2.Volume, " &
                                        " Hist_2.Open1, " &
                                        " Hist_2.Close1, " &
                                        " Hist_2.Low, " &
                                        " Hist_2.High, " &
                                        "  (SELECT    MIN(Quote) AS Expr1 FROM Hist AS Hist_6 WHERE (ID = Items.ID) AND (QuoteDate > DATEADD(YYYY, " &
                                        "                                 - 1, GETDATE()))) AS W52Low, " &
                                        "  (SELECT    MAX(Quote) AS Expr1 FROM Hist AS Hist_6 WHERE (ID = Items.ID) AND (QuoteDate > DATEADD(YYYY, " &
                                        "                                 - 1, GETDATE()))) AS W52High, " &
                                        "  (SELECT    MIN(Quote) AS Expr1 FROM Hist WHERE (ID = Items.ID) AND (QuoteDate > " &
                                        "                                 (SELECT MinMax FROM DBstatus WHERE (ID = 1)))) AS Min, " &
                                        "  (SELECT    MAX(Quote) AS Expr1 FROM Hist AS Hist_3 WHERE (ID = Items.ID) AND (QuoteDate > " &
                                        "                                 (SELECT MinMax FROM  DBstatus AS DBstatus_1 WHERE (ID = 1)))) AS Max,  " &
                                        "  (SELECT    STDEV(Quote) AS Expr1 FROM Hist AS Hist_7 WHERE (ID = Items.ID) AND (QuoteDate > DATEADD(YYYY, " &
                                        "                                 - 1, GETDATE())))/NULLIF(Hist_2.Quote,0)*100 AS Volatility, " &
                                        "  (SELECT    count(DocID) FROM Docs WHERE (ID = Items.ID)) AS Docs1 , " &
                                        " Items.SL, " &
                                        " Items.SB, " &
                                        " Items.IV, " &
                                        " Items.ST, " &
                                        " Items.Div, " &
                                        " QuoteFactor, " &
                                        " 0 AS APR, " &
                                        " Items.Comments, " &
                                        " Items.Link, " &
                                        " Items.Link2, " &
                                        " Items.Hide, " &
                                        " Items.ExcludeFromExport, " &
                                        " Items.Skip, " &
                                        " Items.StockExchange, " &
                                        " Items.ServerID, " &
                                        " Items.CategoryTypeID, " &
                                        " Items.CategoryRegionID, " &
                                        " Items.DepotID, " &
                                        " Hist_2.QuoteDate, " &
                                        " Items.CurID, " &
                                        " COALESCE((SELECT Quote FROM CurHist WHERE (CurID = Items.CurID) AND QuoteDate=(Select Max(QuoteDate) FROM CurHist WHERE (CurID = Items.CurID))),1) AS CurRate ," &
                                        " Items.CategorySectorID, " &
                                        " Items.CategoryCustomID, " &
                                        " (SELECT SUM(Fee) FROM Trans WHERE  (ID = Items.ID)) AS FeesX, " &
                                        " (SELECT SUM(Fee*CurrencyRate) FROM Trans WHERE  (ID = Items.ID)) AS Fees, " &
                                        " (SELECT SUM(Tax) FROM Trans WHERE  (ID = Items.ID)) AS TaxesX, " &
                                        " (SELECT SUM(Tax*CurrencyRate) FROM Trans WHERE  (ID = Items.ID)) AS Taxes, " &
                                        " (SELECT ROUND(SUM(Shares),7) FROM Trans WHERE (ID = Items.ID)) AS Quantity, " &
                                        " (SELECT SUM(Shares*Price+Fee+Tax) FROM Trans WHERE (ID = Items.ID) AND (Type=1 OR Type=2)) AS InvestX, " &
                                        " (SELECT SUM(Shares*Price*CurrencyRate+Fee*CurrencyRate+Tax*CurrencyRate) FROM Trans WHERE (ID = Items.ID) AND (Type=1 OR Type=2)) AS Invest, " &
                                        " (SELECT SUM(Price) FROM Trans WHERE (ID = Items.ID) AND (Type=3)) AS DividendsX, " &
                                        " (SELECT SUM(Price*CurrencyRate) FROM Trans WHERE (ID = Items.ID) AND (Type=3)) AS Dividends " &
                                        " FROM Hist AS Hist_2 RIGHT OUTER JOIN " &
                                        "        Items ON Hist_2.ID = Items.ID WHERE (COALESCE (Hist_2.QuoteDate, 0) = " &
                                        "                                (SELECT   COALESCE(MAX(QuoteDate),0) AS Expr1 FROM Hist AS Hist_1 " &
                                        "                                  WHERE      (ID = Items.ID)))"
                ' The outer join with its WHERE keeps one row per item: the row at its latest
                ' QuoteDate, or a row with empty quote columns when COALESCE turns both sides to 0
                ' because there is no history. Last is the quote just before the latest one, NULL
                ' with a single quote; Lastx is the latest quote dated before today. Volatility is
                ' the one-year STDEV divided by the current quote times 100, and NULLIF yields
                ' NULL when the quote is 0. Columns ending in X skip CurrencyRate: shares 10,
                ' price 5, fee 1 at rate 2 give InvestX 51 and Invest 102.
                sqlCmd.ExecuteNonQuery()

                con.Close()
                ' Reached only when every CREATE above has run without throwing.
                successful = True

            Catch sqlEx As SqlException
                Subs.LogExc(sqlEx)
            Catch ex As Exception
                Subs.LogExc(ex)
            Finally
                con.Close()
            End Try

            ' These steps run whether or not the create stage succeeded. Any exception from them
            ' is logged by the outer Catch.
            Config.LastServerUpdate = ""

            ' The config is saved after LastServerUpdate is cleared, so the cleared value is kept
            ' on disk.
            Subs.save_Configfile()
            Check_Servers()
            ' Reloads the dataset from the new tables; it runs even when the create stage failed.
            Fill_Tables()
            ' The success message is logged only when the create stage completed; failures were
            ' already logged above.
            If successful Then Subs.Log(q(123))


        Catch ex As Exception
            ' Catches failures from the config and reload steps, which have no handler of their
            ' own.
            Subs.LogExc(ex)
        End Try




    End Sub


    ''' <summary>
    ''' Counter is set before the timer is enabled so the first tick sees the configured value
    ''' rather than one left over from an earlier run.
    ''' </summary>
    Public Sub AutoUpdate_On()

        Counter = Config.autoupdatetime
        Timer2.Enabled = True

    End Sub

    ''' <summary>
    ''' Loads every lookup table and then the main grid data, advancing the splash screen progress
    ''' from 7 to 9 along the way.
    ''' </summary>
    Sub Fill_Tables()

        ' Any failing statement is skipped and the next one runs, so a table that cannot load
        ' keeps its previous contents and the rest still load.
        On Error Resume Next

        ' Items and Depots are filled before the splash progress reaches 7.
        ItemsTableAdapter.Fill(QCDataSet.Items)
        DepotsTableAdapter.Fill(QCDataSet.Depots)

        ' The progress editor is set directly; 7, 8 and 9 mark the three load phases.
        SplashScreen1.Prog.EditValue = 7
        CategoryRegionTableAdapter.Fill(QCDataSet.CategoryRegion)
        CategoryTypeTableAdapter.Fill(QCDataSet.CategoryType)
        CategorySectorTableAdapter.Fill(QCDataSet.CategorySector)
        CategoryCustomTableAdapter.Fill(QCDataSet.CategoryCustom)
        CurrenciesTableAdapter.Fill(QCDataSet.Currencies)
        ServersTableAdapter.Fill(QCDataSet.Servers)
        DocsTableAdapter1.Fill(QCDataSet.Docs)
        SplashScreen1.Prog.EditValue = 8
        ' Only the Fill_QC call is timed.
        Dim loadtime As Date = Now
        Fill_QC()
        SplashScreen1.Prog.EditValue = 9
        ' Elapsed milliseconds are shown as seconds with up to three decimals, e.g. 1500 ms logs
        ' as 1.5 s.
        Subs.Log("QC Table loading: " & Format((Now - loadtime).TotalMilliseconds / 1000, "0.### s"))
        ' Runs after all tables are filled.
        Tabs()

    End Sub

    ''' <summary>
    ''' Refills the QCview table without the grid jumping back to the top.
    ''' </summary>
    Sub Fill_QCview1()

        ' A failed fill skips ahead, so the saved position is still restored over whatever data
        ' remains.
        On Error Resume Next

        ' Focus and scroll position are saved before the fill replaces the rows.
        Dim rowhandler As Long = GridView1.FocusedRowHandle
        Dim toprow As Long = GridView1.TopRowIndex


        ' The fill replaces the rows, which moves the grid's focus and scroll position.
        QCviewTableAdapter.Fill(QCDataSet.QCview)

        ' Position is restored by index, not by key, so if rows were added or reordered the focus
        ' lands on whatever row now has that handle.
        GridView1.FocusedRowHandle = CInt(rowhandler)
        GridView1.TopRowIndex = CInt(toprow)

    End Sub


End Class
End Namespace
