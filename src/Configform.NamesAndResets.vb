' Manages the configuration form's renaming and reset actions. Edits to the export and import name
' boxes are written into config, mirrored onto the matching tab page and radio item, and saved
' straight away. Reset buttons rename the ini or layout files to timestamped copies, deleting each
' original only after its copy succeeds, and then exit the application. Other handlers switch the
' skin, restore the default dock layout, empty the Benchmarks table, open a path from a button
' editor and show the track bar value.
Imports System.Data.SqlClient
Imports System.IO
Imports System.Xml.Serialization
Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraEditors.Controls

Namespace QC3x
Partial Public Class Configform
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Enables or disables both labels and both date editors together, following the checked state
    ''' of CheckEdit2.
    ''' </summary>
    Private Sub CheckEdit2_EditValueChangedExtracted()
        If CheckEdit2.EditValue = True Then
            Label67.Enabled = True
            Label89.Enabled = True
            DateEdit1.Enabled = True
            DateEdit7.Enabled = True
        Else
            Label67.Enabled = False
            Label89.Enabled = False
            DateEdit1.Enabled = False
            DateEdit7.Enabled = False
        End If
    End Sub

    Private Sub ComboBoxEdit21_EditValueChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit21.EditValueChanged
        ' The combo box's value is used directly as the skin name, and the Start form is resized
        ' afterwards.
        Start.DefaultLookAndFeel1.LookAndFeel.SkinName = sender.editvalue
        Start.ResizeForm()
    End Sub

    ''' <summary>
    ''' Each of the four boxes maps to one config field, one tab page and one radio item. The order
    ''' runs 42→0, 43→1, 44→2 and 45→3, so RadioGroup1 must keep at least four items.
    ''' save_Configfile runs on every text change, so each keystroke is saved.
    ''' </summary>
    Private Sub TextEdit42_TextChanged(sender As Object, e As EventArgs) Handles TextEdit43.TextChanged, TextEdit42.TextChanged, TextEdit44.TextChanged, TextEdit45.TextChanged
        If sender Is TextEdit42 Then
            config.exportname_quicken = sender.editvalue
            XtraTabPage5.Text = config.exportname_quicken
            RadioGroup1.Properties.Items(0).Description = config.exportname_quicken
        End If

        If sender Is TextEdit43 Then
            config.exportname_custom1 = sender.editvalue
            XtraTabPage6.Text = config.exportname_custom1
            RadioGroup1.Properties.Items(1).Description = config.exportname_custom1
        End If

        If sender Is TextEdit44 Then
            config.exportname_custom2 = sender.editvalue
            XtraTabPage7.Text = config.exportname_custom2
            RadioGroup1.Properties.Items(2).Description = config.exportname_custom2
        End If

        If sender Is TextEdit45 Then
            config.exportname_custom3 = sender.editvalue
            XtraTabPage8.Text = config.exportname_custom3
            RadioGroup1.Properties.Items(3).Description = config.exportname_custom3
        End If

        save_Configfile()
    End Sub

    Private Sub TextEdit42_GotFocus(sender As Object, e As EventArgs) Handles TextEdit43.GotFocus, TextEdit42.GotFocus, TextEdit44.GotFocus, TextEdit45.GotFocus, TextEdit49.GotFocus, TextEdit48.GotFocus, TextEdit47.GotFocus, TextEdit46.GotFocus, TextEdit1.GotFocus, TextEdit2.GotFocus, TextEdit3.GotFocus, TextEdit4.GotFocus, TextEdit5.GotFocus, TextEdit6.GotFocus, TextEdit25.GotFocus, TextEdit26.GotFocus, TextEdit27.GotFocus, TextEdit28.GotFocus
        ' Highlights the focused box. The LostFocus handler below resets the colour to
        ' Transparent.
        sender.BackColor = Color.LightGoldenrodYellow
    End Sub

    Private Sub TextEdit42_LostFocus(sender As Object, e As EventArgs) Handles TextEdit43.LostFocus, TextEdit42.LostFocus, TextEdit44.LostFocus, TextEdit45.LostFocus, TextEdit49.LostFocus, TextEdit48.LostFocus, TextEdit47.LostFocus, TextEdit46.LostFocus, TextEdit1.LostFocus, TextEdit2.LostFocus, TextEdit3.LostFocus, TextEdit4.LostFocus, TextEdit5.LostFocus, TextEdit6.LostFocus, TextEdit25.LostFocus, TextEdit26.LostFocus, TextEdit27.LostFocus, TextEdit28.LostFocus
        ' OptPos1 keeps the caret position of whichever of these boxes last lost focus.
        OptPos1 = sender.SelectionStart
        sender.BackColor = Color.Transparent
    End Sub

    ''' <summary>
    ''' Mirrors the export handler for import names: 46→0, 47→1, 48→2 and 49→3 in RadioGroup3 and
    ''' tab pages 14 to 17.
    ''' </summary>
    Private Sub TextEdit46_TextChanged(sender As Object, e As EventArgs) Handles TextEdit49.TextChanged, TextEdit48.TextChanged, TextEdit47.TextChanged, TextEdit46.TextChanged
        If sender Is TextEdit46 Then
            config.importname_quicken = sender.editvalue
            XtraTabPage14.Text = config.importname_quicken
            RadioGroup3.Properties.Items(0).Description = config.importname_quicken
        End If

        If sender Is TextEdit47 Then
            config.importname_custom1 = sender.editvalue
            XtraTabPage15.Text = config.importname_custom1
            RadioGroup3.Properties.Items(1).Description = config.importname_custom1
        End If

        If sender Is TextEdit48 Then
            config.importname_custom2 = sender.editvalue
            XtraTabPage16.Text = config.importname_custom2
            RadioGroup3.Properties.Items(2).Description = config.importname_custom2
        End If

        If sender Is TextEdit49 Then
            config.importname_custom3 = sender.editvalue
            XtraTabPage17.Text = config.importname_custom3
            RadioGroup3.Properties.Items(3).Description = config.importname_custom3
        End If

        save_Configfile()
    End Sub

    Private Sub SimpleButton11_Click(sender As Object, e As EventArgs) Handles SimpleButton11.Click
        ' With On Error Resume Next, a failure in any step does not stop the handler. Only the Err
        ' checks below decide whether the original file is deleted.
        On Error Resume Next
        KeyClick()
        Dim neu As String
        ' The current time text has dots, colons, spaces and slashes turned into underscores, so
        ' it can be used in a file name whatever the culture's format. For example, "12:30"
        ' becomes "12_30".
        neu = Now.ToString
        neu = Replace(neu, ".", "_")
        neu = Replace(neu, ":", "_")
        neu = Replace(neu, " ", "_")
        neu = Replace(neu, "/", "_")
        neu = file_Ini & "_" & neu
        If XtraMessageBox.Show(q(562) & vbCrLf & file_Ini & " ---> " & neu, q(402), MessageBoxButtons.OKCancel) = DialogResult.OK Then
            ' NoSaveConfig is set before the ini file is moved away and the application exits.
            NoSaveConfig = True
            ' Err is cleared so the check after File.Copy sees only the copy's own result. If the
            ' copy fails, for example because the source is missing, the original ini file is
            ' kept.
            Err.Clear()
            File.Copy(file_Ini, neu)
            If Err.Number = 0 Then
                Log(file_Ini & " ---> " & neu)
                File.Delete(file_Ini)
                Log(file_Ini & " " & q(468) & ".")
            End If
            ResultClick()
            ' Exit runs whenever OK was chosen, whether or not the copy succeeded.
            Application.Exit()
        End If
    End Sub

    Private Sub SimpleButton13_Click(sender As Object, e As EventArgs) Handles SimpleButton13.Click
        Start.Import_QCI()
    End Sub

    Private Sub SimpleButton14_Click(sender As Object, e As EventArgs) Handles SimpleButton14.Click
        ' The dock layout is restored only if the default layout file exists. Otherwise nothing
        ' happens.
        If File.Exists(file_LayoutPanels_Default) Then Start.DockManager1.RestoreLayoutFromXml(file_LayoutPanels_Default)
    End Sub

    Private Sub SimpleButton3_Click(sender As Object, e As EventArgs) Handles SimpleButton3.Click
        KeyClick()
        Dim con As New SqlConnection(connectionString)
        Dim cmd As New SqlCommand("", con)
        Dim anz As Integer
        Try
            con.Open()
            cmd.CommandText = "Select count(*) FROM Benchmarks"
            ' The row count is shown in the confirmation prompt. After deletion, anz is reused for
            ' the number of rows ExecuteNonQuery reports.
            anz = cmd.ExecuteScalar

            If XtraMessageBox.Show(q(689) & " (" & anz & ")", q(402), MessageBoxButtons.OKCancel) = DialogResult.OK Then
                cmd.CommandText = "DELETE FROM Benchmarks"
                anz = cmd.ExecuteNonQuery
                Log(anz.ToString & " " & q(690))
                ' Start.Fill_QC is called after the rows are deleted.
                Start.Fill_QC()
            End If
        Catch ex As Exception
            LogExc(ex)
        Finally
            ' The connection is closed in Finally, so it is released even when the count or the
            ' delete throws. Exceptions are only logged.
            con.Close()
        End Try
        ResultClick()
    End Sub

    Private Sub SimpleButton12_Click(sender As Object, e As EventArgs) Handles SimpleButton12.Click
        On Error Resume Next
        KeyClick()
        Dim neu, f, g As String
        neu = Now.ToString
        neu = Replace(neu, ".", "_")
        neu = Replace(neu, ":", "_")
        neu = Replace(neu, " ", "_")
        neu = Replace(neu, "/", "_")
        ' f and g are built from the timestamp before neu is overwritten with the panels path, so
        ' all three backups share the same suffix.
        f = file_Layout & "_" & neu
        g = file_Layout_Transgrid & "_" & neu
        neu = file_LayoutPanels & "_" & neu
        If XtraMessageBox.Show(q(563) & vbCrLf & vbCrLf & file_Layout & " ---> " & f & vbCrLf & file_LayoutPanels & " ---> " & neu & vbCrLf & file_Layout_Transgrid & " ---> " & g, q(402), MessageBoxButtons.OKCancel) = DialogResult.OK Then
            NoSaveLayout = True
            ' Each of the three files is copied and deleted independently. A failed copy of one
            ' keeps only that original and does not stop the others.
            Err.Clear()
            File.Copy(file_Layout, f)
            If Err.Number = 0 Then
                Log(file_Layout & " ---> " & f)
                File.Delete(file_Layout)
                Log(file_Layout & " " & q(468) & ".")
            End If
            Err.Clear()
            File.Copy(file_LayoutPanels, neu)
            If Err.Number = 0 Then
                Log(file_LayoutPanels & " ---> " & neu)
                File.Delete(file_LayoutPanels)
                Log(file_LayoutPanels & " " & q(468) & ".")
            End If

            Err.Clear()
            File.Copy(file_Layout_Transgrid, g)
            If Err.Number = 0 Then
                Log(file_Layout_Transgrid & " ---> " & g)
                File.Delete(file_Layout_Transgrid)
                Log(file_Layout_Transgrid & " " & q(468) & ".")
            End If

            ResultClick()
            Application.Exit()
        End If
    End Sub

    Private Sub ButtonEdit20_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles ButtonEdit20.ButtonClick, ButtonEdit21.ButtonClick
        KeyClick()
        Try
            ' Whatever the editor holds is handed to Process.Start. A failure to start it is
            ' logged rather than raised.
            Process.Start(sender.editvalue)
        Catch ex As Exception
            LogExc(ex)
        End Try
    End Sub

    Private Sub TrackBarControl1_EditValueChanged(sender As Object, e As EventArgs) Handles TrackBarControl1.EditValueChanged
        ' Shows the track bar value followed by a percent sign.
        LabelControl39.Text = sender.editvalue & " %"
    End Sub


End Class
End Namespace
