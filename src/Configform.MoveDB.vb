Imports System.Data.SqlClient
Imports DevExpress.Export
Imports System.Drawing.Printing
Imports DevExpress.XtraCharts
Imports DevExpress.XtraPrinting.Preview
Imports DevExpress.XtraPrinting.BarCode
Imports DevExpress.Sparkline
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors


Namespace QC3x
Partial Public Class Configform
    Inherits XtraForm

    ''' <summary>
    ''' Von and Nach are joined straight to file_DB_short, so each must end with a path separator;
    ''' for example, Von "D:\Data\" and file_DB_short "QC" give "D:\Data\QC.mdf". The function takes
    ''' DB offline, copies both files, points master at the copies and brings DB back online,
    ''' leaving the source files in place.
    ''' </summary>
    Private Function moveDB(ByVal Von As String, ByVal Nach As String) As Boolean
        ' Connects to master because the target database is offline for most of the move.
        Dim conn As New SqlConnection(SqlLogin("Data Source=" & Instance & ";Initial Catalog=master;Integrated Security=True;Connect Timeout=60;User instance=False"))
        Dim comm As New SqlCommand("", conn)
        ' Doubling "]" keeps the name a valid bracketed identifier; the log's logical name is
        ' taken as the database name plus "_log".
        Dim dbName As String = "[" & Replace(DB, "]", "]]") & "]"
        Dim dbLogName As String = "[" & Replace(DB & "_log", "]", "]]") & "]"
        ' Single quotes are doubled here because this value goes inside N'...' string literals
        ' rather than a bracketed identifier.
        Dim dbLiteral As String = Replace(DB, "'", "''")
        ' True only once SET ONLINE succeeds; a failing path check afterwards does not change the
        ' result.
        moveDB = False
        ' This flag tells the outer Catch whether the file paths and the online state need
        ' restoring.
        Dim isOffline As Boolean = False
        Try
            Log("Start Moving Database...")
            List_DBs()
            conn.Open()
            'first detach DB
            comm.CommandText = "IF EXISTS (SELECT name FROM sys.master_files WHERE database_id = DB_ID(N'" & dbLiteral & "')) ALTER DATABASE " & dbName & " SET OFFLINE  WITH ROLLBACK IMMEDIATE"
            Try
                ' If DB has no files in sys.master_files, the IF EXISTS guard skips the ALTER
                ' without an error, so the move still continues to the copy step.
                comm.ExecuteNonQuery()
            Catch ex As Exception
                LogExc(ex)
                Return False
            End Try
            isOffline = True
            Log("DB " & DB & " is offline")
            'copy Datafiles
            System.IO.File.Copy(Von & file_DB_short & ".mdf", Nach & file_DB_short & ".mdf", True)
            System.IO.File.Copy(Von & file_DB_short & "_log.LDF", Nach & file_DB_short & "_log.LDF", True)
            Log("Files " & file_DB_short & ".mdf, " & file_DB_short & "_log.LDF successfully copied : " & Von & " --> " & Nach)
            'Write file names to MasterDB
            comm.CommandText = "ALTER DATABASE " & dbName & " MODIFY FILE ( NAME = " & dbName & " , FILENAME = '" & Replace(Nach & file_DB_short & ".mdf", "'", "''") & "' )"
            comm.ExecuteNonQuery()
            Log("DB file mdf successfully altered.")
            comm.CommandText = "ALTER DATABASE " & dbName & " MODIFY FILE ( NAME = " & dbLogName & " , FILENAME = '" & Replace(Nach & file_DB_short & "_log.LDF", "'", "''") & "' )"
            comm.ExecuteNonQuery()
            Log("DB file ldf successfully altered.")
            'Attach DB
            comm.CommandText = "ALTER DATABASE " & dbName & " SET ONLINE"
            comm.ExecuteNonQuery()
            Log("DB " & DB & " is online")
            Log("End Moving Database...")
            moveDB = True
            Try
                comm.CommandText = "SELECT physical_name FROM sys.master_files WHERE database_id = DB_ID(N'" & dbLiteral & "');"
                ' ExecuteScalar returns only the first row, so only one file path is logged.
                Log("New DB file: " & comm.ExecuteScalar)
            Catch ex As Exception
                LogExc(ex)
            End Try
        Catch ex As Exception
            LogExc(ex)
            ' Restoring runs only after SET OFFLINE has succeeded. Repointing and SET ONLINE have
            ' separate Try blocks, so the database is still brought online even if repointing
            ' fails. The function then still returns False.
            If isOffline Then
                Try
                    comm.CommandText = "ALTER DATABASE " & dbName & " MODIFY FILE ( NAME = " & dbName & " , FILENAME = '" & Replace(Von & file_DB_short & ".mdf", "'", "''") & "' )"
                    comm.ExecuteNonQuery()
                    comm.CommandText = "ALTER DATABASE " & dbName & " MODIFY FILE ( NAME = " & dbLogName & " , FILENAME = '" & Replace(Von & file_DB_short & "_log.LDF", "'", "''") & "' )"
                    comm.ExecuteNonQuery()
                Catch ex2 As Exception
                    LogExc(ex2)
                End Try
                Try
                    comm.CommandText = "ALTER DATABASE " & dbName & " SET ONLINE"
                    comm.ExecuteNonQuery()
                    Log("DB " & DB & " is online")
                Catch ex3 As Exception
                    LogExc(ex3)
                End Try
            End If
        Finally
            ' Finally also closes the connection on the early Return False taken when SET OFFLINE
            ' fails.
            conn.Close()
        End Try
    End Function

    ''' <summary>
    ''' The currency history and the currencies are refreshed first, then the four category lists.
    ''' </summary>
    Private Sub updateAll()
        UpdateCurHist()
        UpdateCurrencies()
        UpdateCategoryType()
        UpdateCategoryRegion()
        UpdateCategorySector()
        UpdateCategoryCustom()
    End Sub


    Private Sub Configform_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

    End Sub
End Class
End Namespace
