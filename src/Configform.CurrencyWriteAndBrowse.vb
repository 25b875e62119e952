' Holds the non-UI code of the configuration form: writing a currency quote into CurHist, checking
' the proxy port box, and browse buttons that fill export paths. Write_Currency opens its own
' connection for each call and tries an INSERT, falling back to an UPDATE of the same row when SQL
' Server reports a duplicate key; other failures go to LogExc instead of reaching the caller. Each
' browse handler seeds a file dialog with its ButtonEdit's text, stores the trimmed chosen path in
' a Config field, then writes it back so the editor and Config agree. The remaining click handlers
' all route to KeyClick, and the tab control's click runs Check_Export after it.
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports DevExpress.XtraNavBar
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.XtraMessageBox
Imports System.DirectoryServices
Imports DevExpress.Utils
Imports DevExpress.Data
Imports DevExpress.Data.Filtering.Helpers
Imports DevExpress.Utils.Frames
Imports System.Net.Mail

Namespace QC3x
Partial Public Class Configform
    Inherits DevExpress.XtraEditors.XtraForm

    'Code for non-UI components of Config form

    'write FX rates
    Sub Write_Currency(ByVal curID As Integer, ByVal quotedate As Date, ByVal quote As Double)
        Dim conptr As New SqlConnection(connectionString)
        Dim cmdptr As SqlCommand = New SqlCommand("", conptr)
        Dim mySQLstring As String
        Dim mySQLstring2 As String
        Dim inputSQLstring As String

        ' A currency ID of 0 returns before any connection is opened, so nothing is written or
        ' logged for it.
        If curID = 0 Then Exit Sub

        Try
            conptr.Open()
            mySQLstring = "INSERT CurHist (CurID,Quote,QuoteDate"
            mySQLstring2 = ") Values (@CurID,@Quote,@QuoteDate"
            inputSQLstring = mySQLstring & mySQLstring2 & ")"
            cmdptr.CommandText = inputSQLstring
            cmdptr.Parameters.AddWithValue("@CurID", curID)
            cmdptr.Parameters.AddWithValue("@Quote", quote)
            ' Only the date part is stored, so two quotes on the same day with different times
            ' target the same row. The UPDATE below matches on this same value.
            cmdptr.Parameters.AddWithValue("@QuoteDate", quotedate.Date)
            cmdptr.ExecuteNonQuery()

        Catch ex As SqlException
            ' Error 2601 is SQL Server's duplicate key in a unique index, meaning this currency
            ' already has a quote for this date. Any other SQL error is only logged.
            If ex.Number = 2601 Then
                'expected if record already exists
                cmdptr.CommandText = "UPDATE CurHist SET Quote=@Quote"
                cmdptr.CommandText = cmdptr.CommandText & " WHERE curID=@CurID AND QuoteDate=@QuoteDate"
                Try
                    cmdptr.ExecuteNonQuery()
                    ' Only a successful overwrite is logged here. A failed UPDATE goes to LogExc
                    ' in the inner Catch instead.
                    Log(q(380) & " (" & q(42) & " " & CStr(curID) & ")")
                Catch ex2 As Exception
                    LogExc(ex2)
                End Try

            Else
                LogExc(ex)
            End If
        Catch ex As Exception
            LogExc(ex)
        Finally
            ' Runs on every path, including the early failures and the UPDATE fallback, so the
            ' connection opened above is always closed.
            conptr.Close()
        End Try
    End Sub

    Private Sub ProxyPortTextEdit_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles ProxyPortTextEdit.Validating
        Try
            ' An empty box is turned into "0" first, so clearing the field passes validation.
            If ProxyPortTextEdit.Text = "" Then ProxyPortTextEdit.Text = "0"
            Dim testInteger As Integer
            ' CInt throws on text such as "abc", and the Catch then cancels validation, which
            ' keeps focus on the box. The converted value itself is never used.
            testInteger = CInt(ProxyPortTextEdit.Text)
            e.Cancel = False
        Catch ex As Exception
            e.Cancel = True
        End Try
    End Sub

    Private Sub ButtonEdit16_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit16.ButtonClick
        ' Starting the dialog with the current path lets the user see the existing choice.
        ' ButtonEdit16 pairs with exportfile4, 15 with exportfile3, 14 with exportfile2 and 1 with
        ' exportfile1.
        SaveFileDialog1.FileName = ButtonEdit16.Text
        Try
            SaveFileDialog1.ShowDialog()
            ' The dialog result is not checked, so whatever FileName holds after the dialog closes
            ' is trimmed and saved.
            Config.exportfile4 = Trim(SaveFileDialog1.FileName)
            ButtonEdit16.Text = Config.exportfile4
        Catch ex As Exception
            LogExc(ex)
        End Try
    End Sub

    Private Sub ButtonEdit15_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit15.ButtonClick
        SaveFileDialog1.FileName = ButtonEdit15.Text
        Try
            SaveFileDialog1.ShowDialog()
            Config.exportfile3 = Trim(SaveFileDialog1.FileName)
            ButtonEdit15.Text = Config.exportfile3
        Catch ex As Exception
            LogExc(ex)
        End Try
    End Sub

    Private Sub ButtonEdit14_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit14.ButtonClick
        SaveFileDialog1.FileName = ButtonEdit14.Text
        Try
            SaveFileDialog1.ShowDialog()
            Config.exportfile2 = Trim(SaveFileDialog1.FileName)
            ButtonEdit14.Text = Config.exportfile2
        Catch ex As Exception
            LogExc(ex)
        End Try
    End Sub

    Private Sub ButtonEdit1_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit1.ButtonClick
        SaveFileDialog1.FileName = ButtonEdit1.Text
        Try
            SaveFileDialog1.ShowDialog()
            Config.exportfile1 = Trim(SaveFileDialog1.FileName)
            ButtonEdit1.Text = Config.exportfile1
        Catch ex As Exception
            LogExc(ex)
        End Try
    End Sub

    Private Sub ButtonEdit2_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit2.ButtonClick
        ' Same pattern with an open dialog for executables: ButtonEdit2 fills exportexe_quicken,
        ' and ButtonEdit3, 5 and 6 fill exportexe_custom1, 2 and 3.
        OpenFileDialog1.FileName = ButtonEdit2.Text
        Try
            OpenFileDialog1.ShowDialog()
            Config.exportexe_quicken = Trim(OpenFileDialog1.FileName)
            ButtonEdit2.Text = Config.exportexe_quicken
        Catch ex As Exception
            LogExc(ex)
        End Try
    End Sub

    Private Sub ButtonEdit3_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit3.ButtonClick
        OpenFileDialog1.FileName = ButtonEdit3.Text
        Try
            OpenFileDialog1.ShowDialog()
            Config.exportexe_custom1 = Trim(OpenFileDialog1.FileName)
            ButtonEdit3.Text = Config.exportexe_custom1
        Catch ex As Exception
            LogExc(ex)
        End Try
    End Sub

    Private Sub ButtonEdit5_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit5.ButtonClick
        OpenFileDialog1.FileName = ButtonEdit5.Text
        Try
            OpenFileDialog1.ShowDialog()
            Config.exportexe_custom2 = Trim(OpenFileDialog1.FileName)
            ButtonEdit5.Text = Config.exportexe_custom2
        Catch ex As Exception
            LogExc(ex)
        End Try
    End Sub

    Private Sub ButtonEdit6_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit6.ButtonClick
        OpenFileDialog1.FileName = ButtonEdit6.Text
        Try
            OpenFileDialog1.ShowDialog()
            Config.exportexe_custom3 = Trim(OpenFileDialog1.FileName)
            ButtonEdit6.Text = Config.exportexe_custom3
        Catch ex As Exception
            LogExc(ex)
        End Try
    End Sub

    Private Sub RadioGroup1_Click(sender As Object, e As EventArgs) Handles RadioGroup1.Click
        KeyClick()
    End Sub

    ''' <summary>
    ''' A single handler serves CheckEdit1's Click and the CheckedChanged events of CheckEdit5 and
    ''' CheckEdit11, so those two also fire when their state changes from code.
    ''' </summary>
    Private Sub CheckEdit1_Click(sender As Object, e As EventArgs) Handles CheckEdit1.Click, CheckEdit5.CheckedChanged, CheckEdit11.CheckedChanged
        KeyClick()
    End Sub

    Private Sub CheckEdit2_Click(sender As Object, e As EventArgs) Handles CheckEdit2.Click
        KeyClick()
    End Sub

    Private Sub CheckEdit3_Click(sender As Object, e As EventArgs) Handles CheckEdit3.Click
        KeyClick()
    End Sub

    Private Sub CheckEdit4_Click(sender As Object, e As EventArgs) Handles CheckEdit4.Click
        KeyClick()
    End Sub


    Private Sub XtraTabControl2_Click(sender As Object, e As EventArgs) Handles XtraTabControl2.Click
        KeyClick()
        ' Runs after KeyClick, so any state KeyClick updates is already in place when the export
        ' settings are checked.
        Check_Export()
    End Sub

End Class
End Namespace
