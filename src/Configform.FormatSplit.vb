' Helpers for the configuration form's import settings. They split an import format string into
' plain-text and "[&...]" token pieces, detect which line break a text uses, and re-run
' Check_Import whenever one of the import edit, spin or tab controls changes.
Option Explicit On


Imports DevExpress.Export
Imports DevExpress.XtraGrid
Imports DevExpress.XtraExport
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.Controls



Namespace QC3x
Partial Public Class Configform
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Splits import_string into import_array(1..import_counter), with runs of plain text
    ''' alternating with tokens that begin "[&amp;" and end at the next "]". For example,
    ''' "ab[&amp;x]cd" gives "ab", "[&amp;x]", "cd" and a count of 3, while an empty input gives a
    ''' count of 0.
    ''' </summary>
    Private Sub format_Split(ByVal import_string As String, ByRef import_array() As String,
                             ByRef import_counter As Byte)
        Dim work_string As String
        Dim work_part As String
        Dim iCounter As Integer

        ' Slots 1 to 99 are cleared, so the array must reach index 99, and slot 0 is not used.
        For iCounter = 1 To 99
            import_array(iCounter) = ""
        Next

        import_counter = 0

        If import_string = "" Then Exit Sub
        work_string = Trim(import_string)

L1:
        ' Each pass starts a new slot, so a token and any plain text before it each take their own
        ' slot.
        import_counter = import_counter + 1
        work_part = ""
L2:
        If work_string = "" Then GoTo L3
        If Mid(work_string, 1, 2) = "[&" Then
            If work_part <> "" Then
                import_array(import_counter) = work_part
                import_counter = import_counter + 1
                work_part = ""
            End If
            ' A "[&" with no closing "]" puts the whole remainder into one slot.
            If InStr(1, work_string, "]") = 0 Then
                import_array(import_counter) = work_string
                work_string = ""
                GoTo L1
            End If
            import_array(import_counter) = Mid(work_string, 1,
                                                    InStr(1, work_string, "]"))
            work_string = Mid(work_string, InStr(1, work_string, "]") + 1)
            GoTo L1
        End If
        work_part = work_part + Mid(work_string, 1, 1)
        work_string = Mid(work_string, 2)
        GoTo L2
L3:
        If work_part <> "" Then
            import_array(import_counter) = work_part
            import_counter = import_counter + 1
            work_part = ""
        End If
        ' At this point the counter is always one past the last filled slot, so stepping it back
        ' makes it equal the number of filled slots.
        import_counter = import_counter - 1

    End Sub


    ''' <summary>
    ''' Returns the first of the listed line break sequences found in Text, or def if none occurs.
    ''' </summary>
    Function NewlineString(ByRef Text As String, Optional ByRef def As String = vbCrLf)

        Dim v As Object
        Dim col As New Collection

        ' CRLF is checked first so that text using it is not reported as a bare LF or CR.
        col.Add(vbCrLf)
        col.Add(vbLf & vbCr)
        col.Add(vbCr & vbCr)
        col.Add(vbLf)
        col.Add(vbCr)

        For Each v In col
            ' InStr returns a position, and any nonzero position counts as found.
            If InStr(Text, v) Then Return v
        Next

        Return def
    End Function

    Private Sub ButtonEdit7_ClientSizeChanged(sender As Object, e As EventArgs)

    End Sub



    Private Sub ButtonEdit7_EditValueChanged(sender As Object, e As EventArgs) Handles ButtonEdit7.EditValueChanged, ButtonEdit17.EditValueChanged, ButtonEdit18.EditValueChanged, ButtonEdit19.EditValueChanged
        Check_Import()
    End Sub


    Private Sub TextEdit25_EditValueChanged(sender As Object, e As EventArgs) Handles TextEdit25.EditValueChanged, TextEdit26.EditValueChanged, TextEdit27.EditValueChanged, TextEdit28.EditValueChanged
        Check_Import()
    End Sub

    Private Sub XtraTabControl4_SelectedPageChanged(sender As Object, e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles XtraTabControl4.SelectedPageChanged
        ' The radio group is set to the tab index before Check_Import runs, so the check sees the
        ' matching selection.
        RadioGroup3.SelectedIndex = XtraTabControl4.SelectedTabPageIndex
        Check_Import()
    End Sub

    Private Sub SpinEdit1_EditValueChanged(sender As Object, e As EventArgs) Handles SpinEdit1.EditValueChanged, SpinEdit2.EditValueChanged, SpinEdit3.EditValueChanged, SpinEdit4.EditValueChanged, SpinEdit5.EditValueChanged, SpinEdit6.EditValueChanged, SpinEdit7.EditValueChanged, SpinEdit8.EditValueChanged
        Check_Import()
    End Sub


End Class
End Namespace
