' Builds a coloured preview of an export line template for the record focused in the main grid.
' The template comes from one of four text boxes, chosen by the selected tab page. It is scanned
' one character at a time: each known [&...] token is replaced with a field of the matching QCview
' row or of a related currency or category row, and any other character is copied unchanged.
' During the scan the code records each output segment's length and kind. A second pass then
' paints token output blue and copied characters red in RichTextBox1.
Imports DevExpress.Office.Utils
Imports DevExpress.Utils.Filtering.Internal
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports System.Data.OleDb
Imports DevExpress.XtraCharts
Imports DevExpress.XtraPrintingLinks
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraCharts.Native
Imports System.Xml
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraGrid.Views.Base
Imports System.ComponentModel.DataAnnotations

Namespace QC3x
Partial Public Class Configform
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Export"

    ''' <summary>
    ''' Rebuilds RichTextBox1 from scratch each time it runs. It needs Start.GridView1 to have a
    ''' focused row with a colID value, and C_QCDataset to already hold that row.
    ''' </summary>
    Private Sub Check_Export()
        ' see if export formatting valid

        Dim m, s, SS As String

        ' Loop counter for the colouring pass. It runs over the segments recorded during the scan.
        Dim n As Integer

        ' Scan position in the template, 1-based as Mid and Len expect. Token branches move it
        ' forward inside the loop body.
        Dim fs As Integer
        ' Segment table, one row per output segment starting at row 1. Column 1 holds the
        ' segment's length as the box stores it, and column 2 holds 1 for a token and 0 for a
        ' copied character. It is resized before use.
        Dim Fieldspos(1, 1) As Integer

        'blank richtextbox
        RichTextBox1.Text = ""

        ' Starts empty, so a tab index outside 0 to 3 leaves an empty template. The scan loop then
        ' does nothing and the box stays blank.
        Dim deffile As String = ""

        ' From here on, any runtime error skips the failing statement and continues with the next
        ' one. A failed lookup therefore lets the scan go on with whatever Ordertext held before
        ' the error.
        On Error Resume Next

        ' Each of the four tab pages has its own template box. Surrounding spaces are trimmed, so
        ' they never reach the preview.
        Select Case Me.XtraTabControl2.SelectedTabPageIndex
            Case 0
                deffile = Trim(Me.TextEdit1.Text)
            Case 1
                deffile = Trim(Me.TextEdit6.Text)
            Case 2
                deffile = Trim(Me.TextEdit9.Text)
            Case 3
                deffile = Trim(Me.TextEdit12.Text)
        End Select

        ' The record to preview is taken from the colID cell of the row focused in the main form's
        ' grid. A zero ID ends the method with the box left blank.
        Dim ItemID As Long = Start.GridView1.GetRowCellValue(Start.GridView1.FocusedRowHandle, Start.GridView1.Columns.ColumnByName("colID"))
        If ItemID = 0 Then Exit Sub

        ' Every token below reads its values from this row.
        Dim QRow As QCDataSet.QCviewRow = C_QCDataset.QCview.FindById(ItemID)

        ' A template of length L yields at most L segments, because each loop pass adds exactly
        ' one row. Rows 1 to L are therefore enough, and row 0 is never used.
        ReDim Fieldspos(Len(deffile), 2)
        Dim c As Integer

        ' c counts segments, so after the loop it tells the colouring pass how many rows of
        ' Fieldspos are filled.
        Dim Ordertext As String = ""
        c = 0
        ' Assigning to fs inside the body changes where the next pass begins. The upper bound is
        ' read once, which is sound because deffile does not change.
        For fs = 1 To Len(deffile)

            ' Reset for each pass. It stays 0 only when no token starts at fs, and that sends the
            ' character to the literal branch at the end.
            Dim Changes As Integer = 0
            c = c + 1
            ' Cleared each pass, so a failed lookup below records an empty segment instead of the
            ' previous token's text.
            Ordertext = ""

            Dim Fieldpos As Integer = Fieldspos(1, 2)

            s = "[&BR]"
            ' Every token check compares the template text at fs against the whole token, closing
            ' bracket included. So [&Open] cannot match the start of [&Open.Int], and the order of
            ' the checks does not matter.
            If Mid(deffile, fs, Len(s)) = s Then
                Me.RichTextBox1.Text = Me.RichTextBox1.Text & vbCrLf
                ' Moves fs onto the token's closing bracket. No token starts with a bracket, so
                ' the later checks in this pass fail, and the loop's Next then steps to the first
                ' character after the token.
                fs = fs + Len(s) - 1
                ' The box stores the line break as a single character, so the recorded length
                ' is 1 to match what it holds.
                Fieldspos(c, 1) = 1
                Fieldspos(c, 2) = 1
                Changes = 1
            End If

            s = "[&Name]"
            ' Tokens that copy a text field are trimmed, so the recorded length matches exactly
            ' the characters appended.
            If Mid(deffile, fs, Len(s)) = s Then
                Ordertext = Trim(QRow.Item)
                Me.RichTextBox1.Text = Me.RichTextBox1.Text & Ordertext
                ' For example, with [&Name] at fs = 1 (length 7), fs becomes 7, the bracket, and
                ' the next pass starts at 8.
                fs = fs + Len(s) - 1
                Fieldspos(c, 1) = Len(Ordertext)
                Fieldspos(c, 2) = 1
                Changes = 1
            End If

            s = "[&WKN]"
            If Mid(deffile, fs, Len(s)) = s Then
                Ordertext = Trim(QRow.WKN)
                Me.RichTextBox1.Text = Me.RichTextBox1.Text & Ordertext
                fs = fs + Len(s) - 1
                Fieldspos(c, 1) = Len(Ordertext)
                Fieldspos(c, 2) = 1
                Changes = 1
            End If

            s = "[&ISIN]"
            If Mid(deffile, fs, Len(s)) = s Then
                Ordertext = Trim(QRow.ISIN)
                Me.RichTextBox1.Text = Me.RichTextBox1.Text & Ordertext
                fs = fs + Len(s) - 1
                Fieldspos(c, 1) = Len(Ordertext)
                Fieldspos(c, 2) = 1
                Changes = 1
            End If

            s = "[&CountryCode]"
            If Mid(deffile, fs, Len(s)) = s Then
                ' Takes the first two characters of the trimmed ISIN. For example, an ISIN
                ' beginning "XY" gives "XY", and an ISIN shorter than two characters gives
                ' whatever is there.
                Ordertext = Mid(Trim(QRow.ISIN), 1, 2)
                Me.RichTextBox1.Text = Me.RichTextBox1.Text & Ordertext
                fs = fs + Len(s) - 1
                Fieldspos(c, 1) = Len(Ordertext)
                Fieldspos(c, 2) = 1
                Changes = 1
            End If

            s = "[&Ticker]"
            If Mid(deffile, fs, Len(s)) = s Then
                Ordertext = Trim(QRow.TICKER)
                Me.RichTextBox1.Text = Me.RichTextBox1.Text & Ordertext
                fs = fs + Len(s) - 1
                Fieldspos(c, 1) = Len(Ordertext)
                Fieldspos(c, 2) = 1
                Changes = 1
            End If

            s = "[&Currency]"
            If Mid(deffile, fs, Len(s)) = s Then
                ' Resolves the row's currency ID through the Currencies table and prints that
                ' row's Currency text instead of the ID.
                Ordertext = C_QCDataset.Currencies.FindByCurID(QRow.CurID).Currency
                Me.RichTextBox1.Text = Me.RichTextBox1.Text & Ordertext
                fs = fs + Len(s) - 1
                Fieldspos(c, 1) = Len(Ordertext)
                Fieldspos(c, 2) = 1
                Changes = 1
            End If

            s = "[&CurrencyRate]"
            If Mid(deffile, fs, Len(s)) = s Then
                ' Trim also turns the rate into a string, using the current culture's number
                ' format.
                Ordertext = Trim(QRow.CurRate)
                Me.RichTextBox1.Text = Me.RichTextBox1.Text & Ordertext
                fs = fs + Len(s) - 1
                Fieldspos(c, 1) = Len(Ordertext)
                Fieldspos(c, 2) = 1
                Changes = 1
            End If

            s = "[&Cat.Type]"
            If Mid(deffile, fs, Len(s)) = s Then
                Ordertext = ""
                ' Prints the category's text through its ID. If the lookup raises an error, the
                ' resumed assignment leaves Ordertext as the empty string set just above, and a
                ' zero-length segment is recorded.
                Ordertext = C_QCDataset.CategoryType.FindByCatID(QRow.CategoryTypeID).CategoryType
                Me.RichTextBox1.Text = Me.RichTextBox1.Text & Ordertext
                fs = fs + Len(s) - 1
                Fieldspos(c, 1) = Len(Ordertext)
                Fieldspos(c, 2) = 1
                Changes = 1
            End If

            s = "[&Cat.Region]"
            If Mid(deffile, fs, Len(s)) = s Then
                Ordertext = ""
                Ordertext = C_QCDataset.CategoryRegion.FindByCatID(QRow.CategoryRegionID).CategoryRegion
                Me.RichTextBox1.Text = Me.RichTextBox1.Text & Ordertext
                fs = fs + Len(s) - 1
                Fieldspos(c, 1) = Len(Ordertext)
                Fieldspos(c, 2) = 1
                Changes = 1
            End If

            s = "[&Cat.Sector]"
            If Mid(deffile, fs, Len(s)) = s Then
                Ordertext = ""
                Ordertext = C_QCDataset.CategorySector.FindByCatID(QRow.CategorySectorID).CategorySector
                Me.RichTextBox1.Text = Me.RichTextBox1.Text & Ordertext
                fs = fs + Len(s) - 1
                Fieldspos(c, 1) = Len(Ordertext)
                Fieldspos(c, 2) = 1
                Changes = 1
            End If

            s = "[&Cat.Custom]"
            If Mid(deffile, fs, Len(s)) = s Then
                Ordertext = ""
                Ordertext = C_QCDataset.CategoryCustom.FindByCatID(QRow.CategoryCustomID).CategoryCustom
                Me.RichTextBox1.Text = Me.RichTextBox1.Text & Ordertext
                fs = fs + Len(s) - 1
                Fieldspos(c, 1) = Len(Ordertext)
                Fieldspos(c, 2) = 1
                Changes = 1
            End If

            s = "[&Quote]"
            If Mid(deffile, fs, Len(s)) = s Then
                ' A null quote is shown as "0". Otherwise the number is converted to text with the
                ' default culture format, without a fixed number of decimals.
                If IsDBNull(QRow.Quote) Then
                    Ordertext = "0"
                Else
                    Ordertext = QRow.Quote
                End If
                Me.RichTextBox1.Text = Me.RichTextBox1.Text & Ordertext
                fs = fs + Len(s) - 1
                Fieldspos(c, 1) = Len(Ordertext)
                Fieldspos(c, 2) = 1
                Changes = 1
            End If

            s = "[&Volume]"
            If Mid(deffile, fs, Len(s)) = s Then
                If IsDBNull(QRow.Volume) Then
                    Ordertext = "0"
                Else
                    Ordertext = QRow.Volume
                End If
                Me.RichTextBox1.Text = Me.RichTextBox1.Text & Ordertext
                fs = fs + Len(s) - 1
                Fieldspos(c, 1) = Len(Ordertext)
                Fieldspos(c, 2) = 1
                Changes = 1
            End If

            s = "[&Open]"
            If Mid(deffile, fs, Len(s)) = s Then
                If IsDBNull(QRow.Open1) Then
                    Ordertext = "0"
                Else
                    ' Always four decimals. For example, 12.5 prints as 12.5000, with the
                    ' culture's decimal separator.
                    Ordertext = Format(QRow.Open1, "0.0000")
                End If
                Me.RichTextBox1.Text = Me.RichTextBox1.Text & Ordertext
                fs = fs + Len(s) - 1
                Fieldspos(c, 1) = Len(Ordertext)
                Fieldspos(c, 2) = 1
                Changes = 1
            End If

            s = "[&Open.Int]"
            If Mid(deffile, fs, Len(s)) = s Then
                If IsDBNull(QRow.Open1) Then
                    Ordertext = "0"
                Else
                    ' Int rounds down toward negative infinity. So 12.75 gives "12" and -1.25
                    ' gives "-2".
                    Ordertext = Format(Int(QRow.Open1), "0")
                End If
                Me.RichTextBox1.Text = Me.RichTextBox1.Text & Ordertext
                fs = fs + Len(s) - 1
                Fieldspos(c, 1) = Len(Ordertext)
                Fieldspos(c, 2) = 1
                Changes = 1
            End If

            s = "[&Open.Frac]"
            If Mid(deffile, fs, Len(s)) = s Then
                If IsDBNull(QRow.Open1) Then
                    Ordertext = "0"
                Else
                    ' The fractional part is the value minus its Int, formatted to four decimals.
                    ' For example, 12.75 gives 0.75, formatted "0.7500". The digits after the
                    ' separator, "7500", are kept. For -1.25, Int is -2, so the fraction is again
                    ' 0.75 and the output is "7500".
                    SS = Format((QRow.Open1 - Int(QRow.Open1)), "0.0000")
                    m = InStr(SS, ".")
                    ' The separator depends on the culture, so a comma is searched for when no
                    ' point is found.
                    If m = 0 Then m = InStr(SS, ",")
                    Ordertext = Mid(SS, m + 1)
                End If
                Me.RichTextBox1.Text = Me.RichTextBox1.Text & Ordertext
                fs = fs + Len(s) - 1
                Fieldspos(c, 1) = Len(Ordertext)
                Fieldspos(c, 2) = 1
                Changes = 1
            End If

            s = "[&Close]"
            If Mid(deffile, fs, Len(s)) = s Then
                If IsDBNull(QRow.Close1) Then
                    Ordertext = "0"
                Else
                    Ordertext = Format(QRow.Close1, "0.0000")
                End If
                Me.RichTextBox1.Text = Me.RichTextBox1.Text & Ordertext
                fs = fs + Len(s) - 1
                Fieldspos(c, 1) = Len(Ordertext)
                Fieldspos(c, 2) = 1
                Changes = 1
            End If

            s = "[&Close.Int]"
            If Mid(deffile, fs, Len(s)) = s Then
                If IsDBNull(QRow.Close1) Then
                    Ordertext = "0"
                Else
                    Ordertext = Format(Int(QRow.Close1), "0")
                End If
                Me.RichTextBox1.Text = Me.RichTextBox1.Text & Ordertext
                fs = fs + Len(s) - 1
                Fieldspos(c, 1) = Len(Ordertext)
                Fieldspos(c, 2) = 1
                Changes = 1
            End If

            s = "[&Close.Frac]"
            If Mid(deffile, fs, Len(s)) = s Then
                If IsDBNull(QRow.Close1) Then
                    Ordertext = "0"
                Else
                    ' Same four-digit fraction rule as for the open value, applied to the close
                    ' value.
                    SS = Format((QRow.Close1 - Int(QRow.Close1)), "0.0000")
                    m = InStr(SS, ".")
                    If m = 0 Then m = InStr(SS, ",")
                    Ordertext = Mid(SS, m + 1)
                End If
                Me.RichTextBox1.Text = Me.RichTextBox1.Text & Ordertext
                fs = fs + Len(s) - 1
                Fieldspos(c, 1) = Len(Ordertext)
                Fieldspos(c, 2) = 1
                Changes = 1
            End If

            s = "[&High]"
            If Mid(deffile, fs, Len(s)) = s Then
                If IsDBNull(QRow.High) Then
                    Ordertext = "0"
                Else
                    Ordertext = Format(QRow.High, "0.0000")
                End If
                Me.RichTextBox1.Text = Me.RichTextBox1.Text & Ordertext
                fs = fs + Len(s) - 1
                Fieldspos(c, 1) = Len(Ordertext)
                Fieldspos(c, 2) = 1
                Changes = 1
            End If

            s = "[&High.Int]"
            If Mid(deffile, fs, Len(s)) = s Then
                If IsDBNull(QRow.High) Then
                    Ordertext = "0"
                Else
                    Ordertext = Format(Int(QRow.High), "0")
                End If
                Me.RichTextBox1.Text = Me.RichTextBox1.Text & Ordertext
                fs = fs + Len(s) - 1
                Fieldspos(c, 1) = Len(Ordertext)
                Fieldspos(c, 2) = 1
                Changes = 1
            End If

            s = "[&High.Frac]"
            If Mid(deffile, fs, Len(s)) = s Then
                If IsDBNull(QRow.High) Then
                    Ordertext = "0"
                Else
                    ' Same four-digit fraction rule, applied to the high value.
                    SS = Format((QRow.High - Int(QRow.High)), "0.0000")
                    m = InStr(SS, ".")
                    If m = 0 Then m = InStr(SS, ",")
                    Ordertext = Mid(SS, m + 1)
                End If
                Me.RichTextBox1.Text = Me.RichTextBox1.Text & Ordertext
                fs = fs + Len(s) - 1
                Fieldspos(c, 1) = Len(Ordertext)
                Fieldspos(c, 2) = 1
                Changes = 1
            End If

            s = "[&Low]"
            If Mid(deffile, fs, Len(s)) = s Then
                If IsDBNull(QRow.Low) Then
                    Ordertext = "0"
                Else
                    Ordertext = Format(QRow.Low, "0.0000")
                End If
                Me.RichTextBox1.Text = Me.RichTextBox1.Text & Ordertext
                fs = fs + Len(s) - 1
                Fieldspos(c, 1) = Len(Ordertext)
                Fieldspos(c, 2) = 1
                Changes = 1
            End If

            s = "[&Low.Int]"
            If Mid(deffile, fs, Len(s)) = s Then
                If IsDBNull(QRow.Low) Then
                    Ordertext = "0"
                Else
                    Ordertext = Format(Int(QRow.Low), "0")
                End If
                Me.RichTextBox1.Text = Me.RichTextBox1.Text & Ordertext
                fs = fs + Len(s) - 1
                Fieldspos(c, 1) = Len(Ordertext)
                Fieldspos(c, 2) = 1
                Changes = 1
            End If

            s = "[&Low.Frac]"
            If Mid(deffile, fs, Len(s)) = s Then
                If IsDBNull(QRow.Low) Then
                    Ordertext = "0"
                Else
                    ' Same four-digit fraction rule, applied to the low value.
                    SS = Format((QRow.Low - Int(QRow.Low)), "0.0000")
                    m = InStr(SS, ".")
                    If m = 0 Then m = InStr(SS, ",")
                    Ordertext = Mid(SS, m + 1)
                End If
                Me.RichTextBox1.Text = Me.RichTextBox1.Text & Ordertext
                fs = fs + Len(s) - 1
                Fieldspos(c, 1) = Len(Ordertext)
                Fieldspos(c, 2) = 1
                Changes = 1
            End If

            s = "[&Quote.Int]"
            If Mid(deffile, fs, Len(s)) = s Then
                If IsDBNull(QRow.Quote) Then
                    Ordertext = "0"
                Else
                    ' Integer part of the quote, rounded down by Int like the other .Int tokens. A
                    ' null quote gives "0".
                    Ordertext = Format(Int(QRow.Quote), "0")
                End If
                Me.RichTextBox1.Text = Me.RichTextBox1.Text & Ordertext
                fs = fs + Len(s) - 1
                Fieldspos(c, 1) = Len(Ordertext)
                Fieldspos(c, 2) = 1
                Changes = 1
            End If

            s = "[&Quote.Frac]"
            If Mid(deffile, fs, Len(s)) = s Then
                If IsDBNull(QRow.Quote) Then
                    Ordertext = "0"
                Else
                    ' Same four-digit fraction rule, applied to the quote. The decimal part always
                    ' has four digits, for example 3.5 gives "5000".
                    SS = Format((QRow.Quote - Int(QRow.Quote)), "0.0000")
                    m = InStr(SS, ".")
                    If m = 0 Then m = InStr(SS, ",")
                    Ordertext = Mid(SS, m + 1)
                End If
                Me.RichTextBox1.Text = Me.RichTextBox1.Text & Ordertext
                fs = fs + Len(s) - 1
                Fieldspos(c, 1) = Len(Ordertext)
                Fieldspos(c, 2) = 1
                Changes = 1
            End If

            s = "[&Date]"
            If Mid(deffile, fs, Len(s)) = s Then
                ' "d" is the culture's short date pattern, so the preview's length and order of
                ' parts follow the machine's regional settings.
                Ordertext = Format(QRow.QuoteDate, "d")
                Me.RichTextBox1.Text = Me.RichTextBox1.Text & Ordertext
                fs = fs + Len(s) - 1
                Fieldspos(c, 1) = Len(Ordertext)
                Fieldspos(c, 2) = 1
                Changes = 1
            End If

            s = "[&Date.Day]"
            If Mid(deffile, fs, Len(s)) = s Then
                ' Padded to two digits, so the 5th of a month prints as "05". The month below
                ' follows the same rule.
                Ordertext = Format(DatePart(DateInterval.Day, QRow.QuoteDate, vbSunday, vbFirstJan1), "00")
                Me.RichTextBox1.Text = Me.RichTextBox1.Text & Ordertext
                fs = fs + Len(s) - 1
                Fieldspos(c, 1) = Len(Ordertext)
                Fieldspos(c, 2) = 1
                Changes = 1
            End If

            s = "[&Date.Month]"
            If Mid(deffile, fs, Len(s)) = s Then
                Ordertext = Format(DatePart(DateInterval.Month, QRow.QuoteDate, vbSunday, vbFirstJan1), "00")
                Me.RichTextBox1.Text = Me.RichTextBox1.Text & Ordertext
                fs = fs + Len(s) - 1
                Fieldspos(c, 1) = Len(Ordertext)
                Fieldspos(c, 2) = 1
                Changes = 1
            End If

            s = "[&Date.Year]"
            If Mid(deffile, fs, Len(s)) = s Then
                ' The year is assigned straight to the string, without padding, so a four-digit
                ' year gives four characters.
                Ordertext = DatePart(DateInterval.Year, QRow.QuoteDate, vbSunday, vbFirstJan1)
                Me.RichTextBox1.Text = Me.RichTextBox1.Text & Ordertext
                fs = fs + Len(s) - 1
                Fieldspos(c, 1) = Len(Ordertext)
                Fieldspos(c, 2) = 1
                Changes = 1
            End If

            s = "[&Date.YearYY]"
            If Mid(deffile, fs, Len(s)) = s Then
                ' Keeps characters 3 and 4 of the year, that is, the last two digits of a
                ' four-digit year.
                Ordertext = Mid(DatePart(DateInterval.Year, QRow.QuoteDate, vbSunday, vbFirstJan1), 3, 2)
                Me.RichTextBox1.Text = Me.RichTextBox1.Text & Ordertext
                fs = fs + Len(s) - 1
                Fieldspos(c, 1) = Len(Ordertext)
                Fieldspos(c, 2) = 1
                Changes = 1
            End If

            s = "[&Time]"
            If Mid(deffile, fs, Len(s)) = s Then
                ' "t" is the culture's short time pattern, which may include an AM/PM marker.
                Ordertext = Format(QRow.QuoteDate, "t")
                Me.RichTextBox1.Text = Me.RichTextBox1.Text & Ordertext
                fs = fs + Len(s) - 1
                Fieldspos(c, 1) = Len(Ordertext)
                Fieldspos(c, 2) = 1
                Changes = 1
            End If

            s = "[&Time.Hour]"
            If Mid(deffile, fs, Len(s)) = s Then
                ' Hour and minute are not padded. For example, 9:05 prints "9" for the hour and
                ' "5" for the minute, unlike the two-digit day and month.
                Ordertext = DatePart(DateInterval.Hour, QRow.QuoteDate, vbSunday, vbFirstJan1)
                Me.RichTextBox1.Text = Me.RichTextBox1.Text & Ordertext
                fs = fs + Len(s) - 1
                Fieldspos(c, 1) = Len(Ordertext)
                Fieldspos(c, 2) = 1
                Changes = 1
            End If

            s = "[&Time.Minute]"
            If Mid(deffile, fs, Len(s)) = s Then
                Ordertext = DatePart(DateInterval.Minute, QRow.QuoteDate, vbSunday, vbFirstJan1)
                Me.RichTextBox1.Text = Me.RichTextBox1.Text & Ordertext
                fs = fs + Len(s) - 1
                Fieldspos(c, 1) = Len(Ordertext)
                Fieldspos(c, 2) = 1
                Changes = 1
            End If

            ' No token starts here, so one template character is copied as is. It is marked red at
            ' once and recorded as a one-character non-token segment.
            If Changes = 0 Then
                Me.RichTextBox1.Text = Me.RichTextBox1.Text & Mid(deffile, fs, 1)
                Me.RichTextBox1.SelectionStart = Len(Me.RichTextBox1.Text) - 1
                Me.RichTextBox1.SelectionLength = 1
                Me.RichTextBox1.SelectionColor = Color.Red
                Fieldspos(c, 1) = 1
                Fieldspos(c, 2) = 0
            End If

        Next

        ' Second pass: m1 tracks where each segment begins in the box, adding the recorded lengths
        ' in order. For example, with template "[&WKN];" and WKN "AB12", segment 1 covers
        ' characters 0 to 4 in blue and segment 2 covers character 4 in red.
        Dim m1 As Integer = 0
        For n = 1 To c
            Me.RichTextBox1.SelectionStart = m1
            ' The colouring lines up only if each recorded length equals the characters the box
            ' actually holds. This is why line breaks are stored with length 1.
            Me.RichTextBox1.SelectionLength = Fieldspos(n, 1)
            m1 = m1 + Fieldspos(n, 1)
            ' Recolouring everything here also repaints the red already set for copied characters,
            ' so the final colours depend only on the table.
            If Fieldspos(n, 2) = 1 Then Me.RichTextBox1.SelectionColor = Color.Blue Else Me.RichTextBox1.SelectionColor = Color.Red
        Next

        ' Reached only after the colouring pass. The early exit on a zero ID skips it.
        Log(q(217))

        Exit Sub

    End Sub

#End Region

End Class
End Namespace
