' Checks a user-defined import line format against the first data line of the selected import
' file, shows that line in RichTextBox3 with its parts colour-coded, and writes a result message
' to Label66. The format string and the number of leading lines to skip come from the controls on
' the active XtraTabControl4 page, while the file path is chosen separately by Config.importtype.
' format_Split breaks the format into tokens: a placeholder token starting with "[&" takes the
' text up to the next token, a literal token is matched in place, and each field is
' trial-converted to its type. Conversion errors are caught through On Error Resume Next and
' Err.Number, and every failure ends at docheck_ende, where a format with no usable quote field
' replaces any other message.
Imports QC3x.Subs
Namespace QC3x
Partial Public Class Configform
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Nothing is returned; the only results are the text and colours in RichTextBox3 and the
    ''' message in Label66.
    ''' </summary>
    Private Sub Check_Import()

        Dim Id As Byte
        Dim spalte, i, k, m As Integer
        Dim fmt As String = ""
        Dim fmt_t As String
        Dim fmt_i As String
        Dim fmt_f As Object
        Dim mon As Integer
        Dim fmt_m As String = ""
        ' Token slots are read from index 1 up to Id, the count that format_Split hands back
        ' through Id.
        Dim index_Tmp(99) As String
        Dim file_Nr As Integer
        Dim Header As String = ""

        ' With Resume Next, a failed conversion or file call does not throw, so each check below
        ' reads Err.Number right after the statement it guards.
        On Error Resume Next
        ' Skipping when the form is hidden avoids reading files while the form is being built or
        ' closed, when change events can already fire.
        If Visible = False Then Exit Sub

        RichTextBox3.Text = ""
        Label66.Text = ""

        ' Each of the four tab pages has its own format box and skip-line spinner, so page 2, for
        ' example, reads TextEdit27 and SpinEdit6.
        Select Case XtraTabControl4.SelectedTabPageIndex
            Case 0
                fmt = Trim(TextEdit25.Text)
                spalte = SpinEdit1.Value
                k = SpinEdit2.Value
            Case 1
                fmt = Trim(TextEdit26.Text)
                spalte = SpinEdit4.Value
                k = SpinEdit3.Value
            Case 2
                fmt = Trim(TextEdit27.Text)
                spalte = SpinEdit6.Value
                k = SpinEdit5.Value
            Case 3
                fmt = Trim(TextEdit28.Text)
                spalte = SpinEdit8.Value
                k = SpinEdit7.Value
        End Select
        ' An empty format skips the whole check, and Label66 is then set to the empty fmt_m at the
        ' end.
        If Trim(fmt) = "" Then
        Else

            Dim s_Akt As String

            ' file_Tmp is deleted before the path is chosen, so no leftover temporary file
            ' survives a check.
            s_Akt = file_Tmp
            If System.IO.File.Exists(s_Akt) Then Kill(s_Akt)

            ' Errors raised so far, including one from Kill, are cleared so that the FileOpen test
            ' below sees only its own error.
            Err.Clear()

            ' importtype picks the path box independently of the tab page that supplied the
            ' format.
            If Config.importtype = 0 Then
                s_Akt = Trim(ButtonEdit7.Text)
            End If
            If Config.importtype = 1 Then
                s_Akt = Trim(ButtonEdit17.Text)
            End If
            If Config.importtype = 2 Then
                s_Akt = Trim(ButtonEdit18.Text)
            End If
            If Config.importtype = 3 Then
                s_Akt = Trim(ButtonEdit19.Text)
            End If

            file_Nr = FreeFile()
            FileOpen(file_Nr, s_Akt, OpenMode.Input)

            ' An open failure leaves RichTextBox3 empty and falls through to docheck_ende with the
            ' path and error text as the message.
            If Err.Number <> 0 Then
                fmt_m = s_Akt & " (" & Err.Description & ")"
            Else
                ' Skip Lines
                If spalte > 0 Then
                    ' spalte header lines are read and discarded; with spalte = 2, the third line
                    ' of the file becomes the sample that is checked.
                    For i = 1 To spalte
                        Header = LineInput(file_Nr)
                    Next
                End If
                ' format_Split fills index_Tmp and Id from fmt before the sample line is read.
                format_Split(fmt, index_Tmp, Id)
                ' Only this one line is checked, and the file is closed straight after it is read.
                Header = LineInput(file_Nr)
                FileClose(file_Nr)
                ' Tabs become single spaces, so the length of the line is unchanged and literal
                ' tokens are compared against spaces, not tabs.
                Header = Replace(Header, vbTab, " ")
                RichTextBox3.Text = Header

                RichTextBox3.SelectionStart = 1
                RichTextBox3.SelectionLength = Len(Header)
                RichTextBox3.SelectionColor = System.Drawing.Color.Black

                ' m is a 1-based cursor into Header. Example: with tokens "[&Quote]", ";",
                ' "[&Volume]" and Header "12.5;300", the quote field is "12.5" and m moves to 5.
                ' The ";" then matches and m moves to 6, and the final placeholder takes "300".
                m = 1
                For i = 1 To Id
                    ' A placeholder has no width of its own; its extent is set by where the
                    ' following token next occurs in the line.
                    If Mid(index_Tmp(i), 1, 2) = "[&" Then
                        If i < Id Then
                            ' SelectionStart is 0-based, so m - 1 turns the 1-based cursor into
                            ' the control's offset.
                            RichTextBox3.SelectionStart = m - 1
                            ' The search starts at m, so a separator that also appears earlier in
                            ' the line cannot end the field too soon.
                            If InStr(m, Header, index_Tmp(i + 1)) > 0 Then
                                RichTextBox3.SelectionLength = InStr(m, Header, index_Tmp(i + 1)) - m
                                RichTextBox3.SelectionColor = System.Drawing.Color.Blue
                                fmt_t = index_Tmp(i)
                                ' The field text is everything from m up to the separator, so an
                                ' empty field gives "" and fails any numeric or date conversion
                                ' below.
                                fmt_i = Mid(Header, m, InStr(m, Header, index_Tmp(i + 1)) - m)
                                ' m stops at the separator, not after it, so the next loop pass
                                ' can match that same literal and colour it red.
                                m = InStr(m, Header, index_Tmp(i + 1))

                                ' Each typed case trial-converts fmt_i; fmt_f holds the value only
                                ' so the conversion runs, and the first failure ends the check
                                ' with the tag and the text that failed.
                                Select Case fmt_t

                                    ' Text fields accept any content, so they need no conversion.
                                    Case "[&Variable]", "[&WKN]", "[&ISIN]", "[&Ticker]", "[&Name]"

                                    Case "[&Volume]"
                                        ' CDbl and CDate parse with the current culture, so a
                                        ' decimal comma or a date order may pass on one machine
                                        ' and fail on another.
                                        fmt_f = CDbl(fmt_i)
                                        If Err.Number <> 0 Then
                                            fmt_m = q(258) & " - " & fmt_t & ": " & fmt_i
                                            GoTo docheck_ende
                                        End If

                                    Case "[&Volume.Int]"
                                        ' The .Int and .Frac parts must be whole numbers; a field
                                        ' like "12.5" under "[&Quote.Int]" fails here.
                                        fmt_f = CLng(fmt_i)
                                        If Err.Number <> 0 Then
                                            fmt_m = q(258) & " - " & fmt_t & ": " & fmt_i
                                            GoTo docheck_ende
                                        End If

                                    Case "[&Volume.Frac]"
                                        fmt_f = CLng(fmt_i)
                                        If Err.Number <> 0 Then
                                            fmt_m = q(258) & " - " & fmt_t & ": " & fmt_i
                                            GoTo docheck_ende
                                        End If

                                    Case "[&Quote]"
                                        fmt_f = CDbl(fmt_i)
                                        If Err.Number <> 0 Then
                                            fmt_m = q(258) & " - " & fmt_t & ": " & fmt_i
                                            GoTo docheck_ende
                                        End If

                                    Case "[&Quote.Int]"
                                        fmt_f = CLng(fmt_i)
                                        If Err.Number <> 0 Then
                                            fmt_m = q(258) & " - " & fmt_t & ": " & fmt_i
                                            GoTo docheck_ende
                                        End If

                                    Case "[&Quote.Frac]"
                                        fmt_f = CLng(fmt_i)
                                        If Err.Number <> 0 Then
                                            fmt_m = q(258) & " - " & fmt_t & ": " & fmt_i
                                            GoTo docheck_ende
                                        End If

                                    Case "[&Open]"
                                        fmt_f = CDbl(fmt_i)
                                        If Err.Number <> 0 Then
                                            fmt_m = q(258) & " - " & fmt_t & ": " & fmt_i
                                            GoTo docheck_ende
                                        End If


                                    Case "[&Open.Int]"

                                        fmt_f = CLng(fmt_i)
                                        If Err.Number <> 0 Then
                                            fmt_m = q(258) & " - " & fmt_t & ": " & fmt_i
                                            GoTo docheck_ende
                                        End If


                                    Case "[&Open.Frac]"

                                        fmt_f = CLng(fmt_i)
                                        If Err.Number <> 0 Then
                                            fmt_m = q(258) & " - " & fmt_t & ": " & fmt_i
                                            GoTo docheck_ende
                                        End If


                                    Case "[&Close]"
                                        fmt_f = CDbl(fmt_i)
                                        If Err.Number <> 0 Then
                                            fmt_m = q(258) & " - " & fmt_t & ": " & fmt_i
                                            GoTo docheck_ende
                                        End If


                                    Case "[&Close.Int]"

                                        fmt_f = CLng(fmt_i)
                                        If Err.Number <> 0 Then
                                            fmt_m = q(258) & " - " & fmt_t & ": " & fmt_i
                                            GoTo docheck_ende
                                        End If


                                    Case "[&Close.Frac]"

                                        fmt_f = CLng(fmt_i)
                                        If Err.Number <> 0 Then
                                            fmt_m = q(258) & " - " & fmt_t & ": " & fmt_i
                                            GoTo docheck_ende
                                        End If


                                    Case "[&High]"
                                        fmt_f = CDbl(fmt_i)
                                        If Err.Number <> 0 Then
                                            fmt_m = q(258) & " - " & fmt_t & ": " & fmt_i
                                            GoTo docheck_ende
                                        End If


                                    Case "[&High.Int]"

                                        fmt_f = CLng(fmt_i)
                                        If Err.Number <> 0 Then
                                            fmt_m = q(258) & " - " & fmt_t & ": " & fmt_i
                                            GoTo docheck_ende
                                        End If


                                    Case "[&High.Frac]"

                                        fmt_f = CLng(fmt_i)
                                        If Err.Number <> 0 Then
                                            fmt_m = q(258) & " - " & fmt_t & ": " & fmt_i
                                            GoTo docheck_ende
                                        End If


                                    Case "[&Low]"
                                        fmt_f = CDbl(fmt_i)
                                        If Err.Number <> 0 Then
                                            fmt_m = q(258) & " - " & fmt_t & ": " & fmt_i
                                            GoTo docheck_ende
                                        End If


                                    Case "[&Low.Int]"

                                        fmt_f = CLng(fmt_i)
                                        If Err.Number <> 0 Then
                                            fmt_m = q(258) & " - " & fmt_t & ": " & fmt_i
                                            GoTo docheck_ende
                                        End If


                                    Case "[&Low.Frac]"

                                        fmt_f = CLng(fmt_i)
                                        If Err.Number <> 0 Then
                                            fmt_m = q(258) & " - " & fmt_t & ": " & fmt_i
                                            GoTo docheck_ende
                                        End If

                                    Case "[&Date]"
                                        fmt_f = CDate(fmt_i)
                                        If Err.Number <> 0 Then
                                            fmt_m = q(258) & " - " & fmt_t & ": " & fmt_i
                                            GoTo docheck_ende
                                        End If


                                    Case "[&Date.Day]"
                                        ' CByte fails on values above 255 or below 0, and the
                                        ' range test then limits the day to 1 through 31 without
                                        ' checking it against the month.
                                        fmt_f = CByte(fmt_i)
                                        If Err.Number <> 0 _
                                        Or fmt_f <= 0 _
                                        Or fmt_f > 31 Then

                                            fmt_m = q(258) & " - " & fmt_t & ": " & fmt_i
                                            GoTo docheck_ende
                                        End If

                                    Case "[&Date.Month]"
                                        ' A numeric month is tried first, and a failure is cleared
                                        ' so that the name lookup below can still succeed.
                                        mon = CInt(fmt_i)
                                        If Err.Number <> 0 Then
                                            Err.Clear()
                                            mon = 0
                                        End If
                                        ' Names are compared with Select Case, so "Mar" gives 3,
                                        ' while "mar" or "March" keeps mon at 0 and fails the 1 to
                                        ' 12 test.
                                        Select Case fmt_i
                                            Case "Jan"
                                                mon = 1
                                            Case "Feb"
                                                mon = 2
                                            Case "Mar"
                                                mon = 3
                                            Case "Apr"
                                                mon = 4
                                            Case "May"
                                                mon = 5
                                            Case "Jun"
                                                mon = 6
                                            Case "Jul"
                                                mon = 7
                                            Case "Aug"
                                                mon = 8
                                            Case "Sep"
                                                mon = 9
                                            Case "Oct"
                                                mon = 10
                                            Case "Nov"
                                                mon = 11
                                            Case "Dec"
                                                mon = 12
                                        End Select
                                        ' CByte(mon) always succeeds here, so only the range test
                                        ' can reject the month; "13" gives mon 13 and fails.
                                        fmt_f = CByte(mon)
                                        If Err.Number <> 0 _
                                        Or fmt_f <= 0 _
                                        Or fmt_f > 12 Then

                                            fmt_m = q(258) & " - " & fmt_t & ": " & fmt_i
                                            GoTo docheck_ende
                                        End If

                                    Case "[&Date.Year]"
                                        fmt_f = CInt(fmt_i)
                                        If Err.Number <> 0 Then
                                            fmt_m = q(258) & " - " & fmt_t & ": " & fmt_i
                                            GoTo docheck_ende
                                        End If

                                    Case "[&Time]"
                                        fmt_f = CDate(fmt_i)
                                        If Err.Number <> 0 Then
                                            fmt_m = q(258) & " - " & fmt_t & ": " & fmt_i
                                            GoTo docheck_ende
                                        End If


                                    Case "[&Time.Hour]"
                                        ' CByte already rejects negative text, so the range test
                                        ' only caps the hour at 24, which is accepted.
                                        fmt_f = CByte(fmt_i)
                                        If Err.Number <> 0 _
                                        Or fmt_f < 0 _
                                        Or fmt_f > 24 Then

                                            fmt_m = q(258) & " - " & fmt_t & ": " & fmt_i
                                            GoTo docheck_ende
                                        End If

                                    Case "[&Time.Minute]"
                                        ' Minutes are accepted from 0 through 59.
                                        fmt_f = CByte(fmt_i)
                                        If Err.Number <> 0 _
                                        Or fmt_f < 0 _
                                        Or fmt_f >= 60 Then

                                            fmt_m = q(258) & " - " & fmt_t & ": " & fmt_i
                                            GoTo docheck_ende
                                        End If

                                    ' Any other "[&" tag is not a known field name, so the check
                                    ' stops and names that tag in the message.
                                    Case Else
                                        fmt_m = q(258) & " - " & fmt_t
                                        GoTo docheck_ende

                                End Select

                            Else
                                ' When the next token is not found after m, the rest of the line
                                ' is greyed to show where matching stopped.
                                RichTextBox3.SelectionLength = Len(Header) - m + 1
                                RichTextBox3.SelectionColor = System.Drawing.Color.Gray
                                fmt_m = q(258)
                                GoTo docheck_ende
                            End If
                        Else
                            ' The last token is a placeholder, so it takes the rest of the line
                            ' and is not type-checked.
                            RichTextBox3.SelectionStart = m - 1
                            RichTextBox3.SelectionLength = Len(Header) - m + 1
                            RichTextBox3.SelectionColor = System.Drawing.Color.Blue
                            m = Len(Header)
                        End If

                    Else
                        ' A literal that does not match at position m is skipped without an error,
                        ' and m stays where it is. A separator that is only spaces is compared
                        ' untrimmed, and m moves past it when it matches.
                        If Trim(index_Tmp(i)) = "" Then
                            If index_Tmp(i) = Mid(Header, m, Len(index_Tmp(i))) Then
                                m = m + Len(index_Tmp(i))
                            End If
                        ElseIf Trim(index_Tmp(i)) = Mid(Header, m, Len(Trim(index_Tmp(i)))) Then
                            ' A literal that matches is coloured red over its trimmed length, and
                            ' m moves past it.
                            RichTextBox3.SelectionStart = m - 1
                            RichTextBox3.SelectionLength = Len(Trim(index_Tmp(i)))
                            RichTextBox3.SelectionColor = System.Drawing.Color.Red
                            m = m + Len(Trim(index_Tmp(i)))
                        End If
                    End If
                Next
                ' fmt_m is set to q(261) only when every token has been processed with no jump to
                ' docheck_ende.
                fmt_m = q(261)
            End If
' Reached by the jumps from the field checks and by falling through after either the open failure
' or a completed loop.
docheck_ende:
            If Trim(fmt) = "" Then
                fmt_m = q(260)
            Else
                ' A format passes this test if it has "[&Quote]" or has both "[&Quote.Int]" and
                ' "[&Quote.Frac]". The product of the two InStr results is 0 when either part is
                ' missing, so "[&Quote.Int]" alone still sets q(259).
                If InStr(fmt, "[&Quote]") = 0 And InStr(fmt, "[&Quote.Int]") * InStr(fmt, "[&Quote.Frac]") = 0 Then
                    fmt_m = q(259)
                Else
                    Label66.Text = fmt_m
                    ' After an open failure the box is still empty, so Header is shown instead; it
                    ' is empty then too, because no line was read.
                    If RichTextBox3.Text = "" Then
                        RichTextBox3.Text = Header
                        RichTextBox3.SelectionStart = 1
                        RichTextBox3.SelectionLength = Len(Header)
                        RichTextBox3.SelectionColor = System.Drawing.Color.Black
                    End If
                    ' FileClose with no arguments closes every file opened with FileOpen, so a
                    ' failed or partial open leaves no handle behind.
                    FileClose()
                    Exit Sub
                End If
            End If

        End If
        ' Reached for an empty format and for the missing-quote case, so q(259) replaces any
        ' conversion error message.
        Label66.Text = fmt_m

    End Sub

End Class
End Namespace
