' Imports and exports security transactions between QIF text files and the SQL Server tables
' Trans, Items, Currencies and CurHist, using one tab of the form for each direction. On the
' import side, choosing a file runs QIF_Preview_Import, which parses the file's records into the
' Trans_Import table. TransactionCheck marks each record against the depot grid on Start and the
' date range, and SimpleButton1_Click then writes the marked rows. On the export side,
' QIF_Preview_Export reads stored transactions into Trans_Export and marks those inside the range,
' and SimpleButton4_Click writes them to a file. Both previews rebuild their table inside
' Dataset11 on every call. They read ImportFrom/ImportTo and ExportFrom/ExportTo, which only the
' date editor handlers set, so marking depends on the editors already holding a range.
Imports System.Data.SqlClient
Namespace QC3x
Public Class Transactions
    ''' <summary>
    ''' Path of the chosen import file. While it is empty, QIF_Preview_Import only binds a fresh
    ''' empty table. FormClosing empties it again.
    ''' </summary>
    Dim Importfile As String = ""
    Dim Exportfile As String = ""
    ''' <summary>
    ''' Each of these always refers to the table currently stored in Dataset11 under the same name.
    ''' GetTable_Import and GetTable_Export remove the old table through this reference, and the
    ''' previews store the new table back here.
    ''' </summary>
    Dim Trans_Import As New DataTable
    Dim Trans_Export As New DataTable
    Dim Dataset11 As New DataSet
    ''' <summary>
    ''' Importlines counts rows marked importable during a preview, then counts rows actually
    ''' inserted during SimpleButton1_Click. Exportlines counts rows marked for export. Both are
    ''' Int16, so a count above 32767 overflows.
    ''' </summary>
    Dim Importlines As Int16 = 0
    Dim Exportlines As Int16 = 0
    ''' <summary>
    ''' A record or stored transaction is marked only when its date lies between From and To,
    ''' inclusive. Until a date editor handler sets these fields they hold Date's default value, so
    ''' only records whose date was never set can match.
    ''' </summary>
    Dim ImportFrom As Date
    Dim ImportTo As Date
    Dim ExportFrom As Date
    Dim ExportTo As Date
    ''' <summary>
    ''' The minimum starts at year 3000 and the maximum at year 1000, so the first real date
    ''' replaces both. If no date is read, these sentinel values stay and are written into the date
    ''' editors as they are.
    ''' </summary>
    Dim MinDate As Date = DateSerial(3000, 1, 1)
    Dim MaxDate As Date = DateSerial(1000, 1, 1)
    Dim MinDateEx As Date = DateSerial(3000, 1, 1)
    Dim MaxDateEx As Date = DateSerial(1000, 1, 1)
    ''' <summary>
    ''' These flags choose the progress bar text in ProgressBarControl1_CustomDisplayText. This
    ''' class only ever sets them to True.
    ''' </summary>
    Dim Exporting As Boolean = False
    Dim Importing As Boolean = False

    ''' <summary>
    ''' Drops any existing Trans_Import table from Dataset11 and adds a fresh, empty one with the
    ''' import columns. Values are placed by position, so the column order must match the 14-value
    ''' array that TransactionCheck passes to Rows.Add. The removal uses the Trans_Import field, so
    ''' the caller has to store the returned table in that field, as QIF_Preview_Import does.
    ''' Otherwise the next call would try to remove a table the collection no longer holds.
    ''' </summary>
    Function GetTable_Import() As DataTable
        Dim table As New DataTable
        If Dataset11.Tables.Contains("Trans_Import") Then
            Dataset11.Tables.Remove(Trans_Import)
        End If
        table = Dataset11.Tables.Add("Trans_Import")
        With table
            .Columns.Add("Import", GetType(System.Boolean))
            .Columns.Add("Date", GetType(System.DateTime))
            .Columns.Add("WKN", GetType(System.String))
            .Columns.Add("ISIN", GetType(System.String))
            .Columns.Add("Name", GetType(System.String))
            .Columns.Add("Type", GetType(System.String))
            .Columns.Add("Price", GetType(System.Double))
            .Columns.Add("Shares", GetType(System.Double))
            ' Shares2 differs from Shares only for split records, where it holds the new share
            ' count.
            .Columns.Add("Shares2", GetType(System.Double))
            .Columns.Add("Total", GetType(System.Double))
            .Columns.Add("Currency", GetType(System.String))
            .Columns.Add("CurrencyRate", GetType(System.Double))
            .Columns.Add("Fee", GetType(System.Double))
            .Columns.Add("Tax", GetType(System.Double))
        End With
        GetTable_Import = table
    End Function
    ''' <summary>
    ''' Same rebuild for the export side. Its 13 columns line up with the array QIF_Preview_Export
    ''' adds for each row, and it has no Shares2 column.
    ''' </summary>
    Function GetTable_Export() As DataTable
        Dim table As New DataTable
        If Dataset11.Tables.Contains("Trans_Export") Then
            Dataset11.Tables.Remove(Trans_Export)
        End If
        table = Dataset11.Tables.Add("Trans_Export")
        With table
            .Columns.Add("Export", GetType(System.Boolean))
            .Columns.Add("Date", GetType(System.DateTime))
            .Columns.Add("WKN", GetType(System.String))
            .Columns.Add("ISIN", GetType(System.String))
            .Columns.Add("Name", GetType(System.String))
            .Columns.Add("Type", GetType(System.String))
            .Columns.Add("Price", GetType(System.Double))
            .Columns.Add("Shares", GetType(System.Double))
            .Columns.Add("Total", GetType(System.Double))
            .Columns.Add("Currency", GetType(System.String))
            .Columns.Add("CurrencyRate", GetType(System.Double))
            .Columns.Add("Fee", GetType(System.Double))
            .Columns.Add("Tax", GetType(System.Double))
        End With
        GetTable_Export = table
    End Function
    ''' <summary>
    ''' Sets captions, column headers, alignment and the initial enabled states, then fills the
    ''' export preview and shows the import tab. The radio buttons that target a single item are
    ''' enabled only when Start's depot grid has a focused data row, and their text then names that
    ''' item.
    ''' </summary>
    Private Sub Transactions_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Text = q(606)
        ' Clearing the path raises ButtonEdit7_EditValueChanged. With Importfile empty, the
        ' preview only binds an empty table.
        ButtonEdit7.EditValue = ""
        ' Without data rows in Start's grid, only the whole-depot choice (RadioButton2) stays
        ' enabled.
        If Start.GridView1.DataRowCount > 0 Then
            If Start.GridView1.IsDataRow(Start.GridView1.FocusedRowHandle) Then
                RadioButton1.Text = q(608) & " " & q(34) & ": " & Start.GridView1.GetFocusedRowCellValue("Item")
                RadioButton1.Enabled = True
            Else
                RadioButton1.Text = q(608) & " " & q(34) & ":"
                RadioButton1.Enabled = False
            End If
            RadioButton2.Text = q(608) & " " & q(32) & ": " & Start.XtraTabControl1.SelectedTabPage.Text
            RadioButton2.Enabled = True
            RadioButton1.Checked = True
            RadioButton2.Checked = True
        Else
            RadioButton1.Text = q(608) & " " & q(34) & ": "
            RadioButton2.Text = q(608) & " " & q(32) & ": " & Start.XtraTabControl1.SelectedTabPage.Text
            RadioButton1.Enabled = False
            RadioButton2.Enabled = True
            RadioButton1.Checked = True
            RadioButton2.Checked = True
        End If
        GroupControl1.Text = q(616) & " " & q(376)
        GroupControl2.Text = q(616) & " " & q(617)
        SimpleButton1.Text = q(250)
        SimpleButton4.Text = q(207)
        SimpleButton3.Text = q(595)
        SimpleButton2.Text = q(595)
        Label27.Text = q(251)
        Label2.Text = q(609)
        Label3.Text = q(609)
        LabelControl3.Text = q(277)
        LabelControl4.Text = q(278)
        LabelControl5.Text = ""
        LabelControl6.Text = ""
        ' Rows from an earlier opening are cleared, because Dataset11 lives as long as the form
        ' instance does.
        If Dataset11.Tables.Contains("Trans_Export") Then
            Dataset11.Tables("Trans_Export").Rows.Clear()
        End If
        If Dataset11.Tables.Contains("Trans_Import") Then
            Dataset11.Tables("Trans_Import").Rows.Clear()
        End If
        XtraTabPage1.Text = q(607)
        XtraTabPage2.Text = q(631)
        LabelControl1.Visible = True
        LabelControl2.Visible = False
        LabelControl9.Visible = False
        LabelControl10.Visible = False
        LabelControl1.Text = q(620)
        ' The import and export buttons stay disabled until a preview marks at least one row.
        SimpleButton1.Enabled = False
        SimpleButton4.Enabled = False
        colImport.Caption = q(250)
        colTransDate.Caption = q(110)
        colISIN.Caption = q(36)
        colWKN.Caption = q(35)
        colName.Caption = q(34)
        colType.Caption = q(613)
        colPrice.Caption = q(114)
        colShares.Caption = q(112)
        colShares2.Caption = q(627)
        colTax.Caption = q(91)
        colFee.Caption = q(113)
        colTotal.Caption = q(115)
        colCurrency.Caption = q(42)
        colCurrencyRate.Caption = q(43)
        GridColumn1.Caption = q(207)
        GridColumn3.Caption = q(110)
        GridColumn4.Caption = q(36)
        GridColumn5.Caption = q(35)
        GridColumn6.Caption = q(34)
        GridColumn7.Caption = q(613)
        GridColumn8.Caption = q(112)
        GridColumn10.Caption = q(114)
        GridColumn11.Caption = q(113)
        GridColumn12.Caption = q(91)
        GridColumn13.Caption = q(115)
        GridColumn14.Caption = q(42)
        GridColumn15.Caption = q(43)

        colTransDate.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        GridColumn3.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        colType.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        GridColumn7.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        colWKN.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        GridColumn5.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        colISIN.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        GridColumn4.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        colCurrency.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        GridColumn14.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center

        CheckEdit1.Checked = False
        CheckEdit1.Text = q(610)

        GroupControl4.Text = q(633) & " " & q(376)
        GroupControl3.Text = q(633) & " " & q(617)
        LabelControl8.Text = q(277)
        LabelControl7.Text = q(278)
        RadioButton3.Text = q(634) & " " & q(32) & ": " & Start.XtraTabControl1.SelectedTabPage.Text
        If Start.GridView1.IsDataRow(Start.GridView1.FocusedRowHandle) Then
            RadioButton4.Text = q(634) & " " & q(34) & ": " & Start.GridView1.GetFocusedRowCellValue("Item")
            RadioButton4.Enabled = True
        Else
            RadioButton4.Text = q(634) & " " & q(34) & ":"
            RadioButton4.Enabled = False
        End If

        ' Setting False and then True makes RadioButton3 raise CheckedChanged at least once. Its
        ' handler then applies the bold font and runs QIF_Preview_Export, even if the button was
        ' already checked.
        RadioButton3.Checked = False
        RadioButton3.Checked = True
        ProgressBarControl1.Visible = False
        ' The previews enable these editors again once they have run with data.
        DateEdit1.Enabled = False
        DateEdit2.Enabled = False
        DateEdit3.Enabled = False
        DateEdit4.Enabled = False
        For i As Int16 = 0 To GridView3.Columns.Count - 1
            GridView3.Columns(i).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Next
        For i As Int16 = 0 To GridView1.Columns.Count - 1
            GridView1.Columns(i).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Next
        ' The first pass writes the data's first and last dates into DateEdit4 and DateEdit3.
        ' Their EditValueChanged handler copies that range into ExportFrom and ExportTo and
        ' previews again. The second pass then marks rows against that range. For example, on
        ' first opening both fields still hold Date's default, so the first pass marks nothing.
        QIF_Preview_Export(True)
        QIF_Preview_Export(True)
        GridView1.BestFitColumns()
        GridView3.BestFitColumns()
        XtraTabControl1.SelectedTabPage = XtraTabPage1
    End Sub
    Private Sub QIF_Preview_Import(Setdate As Boolean)
        Dim line As String
        ' MDY is used when the file has no option line.
        Dim D_Option As String = "MDY"
        Dim Date1 As Date
        Dim Qd As Double
        Dim Qh As Double
        Dim I As Double = 0
        Dim WKN As String = ""
        Dim ISIN As String = ""
        Dim Name As String = ""
        Dim Currency As String = ""
        Dim CurrencyRate As Double = 1
        Dim Typ As String = ""
        Dim TotalR As Double = 0
        Dim TaxR As Double = 0
        Dim FeeR As Double = 0
        Dim BaseCurrency As String

        ' Reassigning the field keeps it pointing at the table Dataset11 now holds (see
        ' GetTable_Import).
        Trans_Import = GetTable_Import()
        BaseCurrency = Configform.BaseCurrency
        GridControl2.DataSource = Dataset11.Tables("Trans_Import")
        colTransDate.FieldName = "Date"

        If Importfile <> "" Then
            Importlines = 0
            MinDate = DateSerial(3000, 1, 1)
            MaxDate = DateSerial(1000, 1, 1)
            Dim reader As System.IO.StreamReader
            ' The file is decoded with Encoding.Default rather than detected from its content.
            reader = My.Computer.FileSystem.OpenTextFileReader(Importfile, System.Text.Encoding.Default)
            Try
                Do While reader.Peek <> -1
                    ' The inner Try isolates each line. A parse error is logged and only that line
                    ' is lost, while the accumulators keep what earlier lines of the record set.
                    Try
                        line = reader.ReadLine
                        ' Mid(line, 1) returns the whole line, so this is a plain equality test.
                        If Mid(line, 1) = "!Option:MDY" Then
                            D_Option = "MDY"
                            Continue Do
                        ElseIf Mid(line, 1) = "!Option:MDY" Then
                            D_Option = "DMY"
                            Continue Do
                        ElseIf Mid(line, 1) = "!Option:MDY" Then
                            D_Option = "YMD"
                            Continue Do
                        ElseIf line = "!Type:Invst" Then
                        ElseIf line = "!Type:Bank" Then
                        ElseIf line = "!Type:Cash" Then
                        ElseIf line = "!Type:CCard" Then
                        ElseIf Mid(line, 1, 1) = "D" Then
                            ' In DMY mode the date is parsed with the current culture. A failed
                            ' TryParse leaves Date1 at Date's default, and MinDate and MaxDate are
                            ' not updated.
                            If D_Option = "DMY" Then
                                DateTime.TryParse(Mid(line, 2), Date1)
                            End If
                            If D_Option = "MDY" Then
                                ' The invariant parse reads the month first, matching the M.d.yyyy
                                ' dates written by SimpleButton4_Click. Only this branch updates
                                ' MinDate and MaxDate.
                                Date1 = DateTime.Parse(Mid(line, 2), System.Globalization.CultureInfo.InvariantCulture)
                                If Date1 < MinDate Then
                                    MinDate = Date1
                                End If
                                If Date1 > MaxDate Then
                                    MaxDate = Date1
                                End If
                            End If
                        ElseIf Mid(line, 1, 1) = "Q" Then
                            ' For a split record, the Q value holds two numbers written as
                            ' old|new. For every other type, Shares2 equals Shares. For example,
                            ' "Q10|20" gives Qd 10 and Qh 20, and the import later uses 20 / 10 =
                            ' 2 as the split ratio. The N line must therefore come before the Q
                            ' line in the record; otherwise Double.Parse fails on the pipe.
                            If Typ = "WP-Splitt" Then
                                Dim temp() As String = Split(Mid(line, 2), "|")
                                Qd = Double.Parse(temp(0), System.Globalization.CultureInfo.InvariantCulture)
                                Qh = Double.Parse(temp(1), System.Globalization.CultureInfo.InvariantCulture)
                            Else
                                Qd = Double.Parse(Mid(line, 2), System.Globalization.CultureInfo.InvariantCulture)
                                Qh = Qd
                            End If
                        ElseIf Mid(line, 1, 1) = "U" Then
                            ' RemoveDots keeps only the last dot, so an amount written with dots
                            ' as thousands separators still parses. For example, "U1.234.56"
                            ' becomes "U1234.56", and the invariant parse reads 1234.56. Q values
                            ' at the Split above are parsed without this step.
                            TotalR = Double.Parse(Mid(RemoveDots(line), 2), System.Globalization.CultureInfo.InvariantCulture)
                        ElseIf Mid(line, 1, 1) = "I" Then
                            I = Double.Parse(Mid(RemoveDots(line), 2), System.Globalization.CultureInfo.InvariantCulture)
                        ElseIf Mid(line, 1, 1) = "~" Then
                            WKN = Mid(line, 2)
                        ElseIf Mid(line, 1, 1) = "@" Then
                            ISIN = Mid(line, 2)
                        ElseIf Mid(line, 1, 1) = "Y" Then
                            Name = Mid(line, 2)
                        ElseIf Mid(line, 1, 1) = "N" Then
                            Typ = Mid(line, 2)
                        ElseIf Mid(line, 1, 1) = "O" Then
                            ' The O line carries at least twelve pipe-separated amounts. Fields 0,
                            ' 2, 3, 4, 7 and 9 are summed into TaxR, and fields 1, 5, 6, 8, 10 and
                            ' 11 into FeeR. A shorter line throws at the first missing index; the
                            ' line is then logged, and TaxR and FeeR keep whatever was summed
                            ' before that point.
                            Dim temp() As String = Split(Mid(line, 2), "|")
                            TaxR = Double.Parse(RemoveDots(temp(0)), System.Globalization.CultureInfo.InvariantCulture)
                            TaxR = TaxR + Double.Parse(RemoveDots(temp(2)), System.Globalization.CultureInfo.InvariantCulture)
                            TaxR = TaxR + Double.Parse(RemoveDots(temp(3)), System.Globalization.CultureInfo.InvariantCulture)
                            TaxR = TaxR + Double.Parse(RemoveDots(temp(4)), System.Globalization.CultureInfo.InvariantCulture)
                            TaxR = TaxR + Double.Parse(RemoveDots(temp(7)), System.Globalization.CultureInfo.InvariantCulture)
                            TaxR = TaxR + Double.Parse(RemoveDots(temp(9)), System.Globalization.CultureInfo.InvariantCulture)
                            FeeR = Double.Parse(RemoveDots(temp(1)), System.Globalization.CultureInfo.InvariantCulture)
                            FeeR = FeeR + Double.Parse(RemoveDots(temp(5)), System.Globalization.CultureInfo.InvariantCulture)
                            FeeR = FeeR + Double.Parse(RemoveDots(temp(6)), System.Globalization.CultureInfo.InvariantCulture)
                            FeeR = FeeR + Double.Parse(RemoveDots(temp(8)), System.Globalization.CultureInfo.InvariantCulture)
                            FeeR = FeeR + Double.Parse(RemoveDots(temp(10)), System.Globalization.CultureInfo.InvariantCulture)
                            FeeR = FeeR + Double.Parse(RemoveDots(temp(11)), System.Globalization.CultureInfo.InvariantCulture)
                        ElseIf Mid(line, 1, 1) = "F" Then
                            Currency = Mid(line, 2)
                        ElseIf Mid(line, 1, 1) = "^" Then
                            ' The rate is the net amount divided by price times shares. For
                            ' example, I 20, Q 5, U 100, tax 5 and fee 5 give 1 / (20 * 5 / 90) =
                            ' 0.9. Double division does not throw: a zero price or share count
                            ' makes the divisor zero and the rate infinite. Records in the base
                            ' currency keep the rate of 1.
                            If BaseCurrency <> Currency Then
                                CurrencyRate = 1 / (I * Qd / (TotalR - TaxR - FeeR))
                            End If
                            ' TaxR is passed in the position of TransactionCheck's Fee parameter
                            ' and FeeR in the Tax position. The row's Fee column therefore gets
                            ' TaxR, and its Tax column gets FeeR.
                            TransactionCheck(Trans_Import, Date1, WKN, ISIN, Name, Typ, I, Qd, Qh, TotalR, Currency, CurrencyRate, TaxR, FeeR)
                            ' The reset keeps values from one record out of the next. A record
                            ' without a D line therefore carries Date's default value.
                            Name = ""
                            WKN = ""
                            ISIN = ""
                            Currency = ""
                            CurrencyRate = 1
                            Typ = ""
                            Date1 = Nothing
                            Qd = 0
                            Qh = 0
                            I = 0
                            TaxR = 0
                            FeeR = 0
                            TotalR = 0
                        End If
                    Catch ex As Exception
                        LogExc(ex)
                        Continue Do
                    End Try
                Loop
            Catch ex As Exception
                ' Errors that escape the per-line handler, such as failures of the reader itself,
                ' end the loop here; the labels below still show what was collected.
                LogExc(ex)
            End Try
            GridView3.BestFitColumns()
            ' Shows the total records parsed next to the number marked for import.
            LabelControl1.Text = q(611) & ": " & Dataset11.Tables("Trans_Import").Rows.Count
            LabelControl2.Text = q(612) & ": " & Importlines
            LabelControl1.Visible = True
            LabelControl2.Visible = True
            If Importlines > 0 Then
                SimpleButton1.Enabled = True
            End If
            ' Without a D line in the file, the sentinels from above are written into the editors.
            If Setdate Then
                DateEdit1.EditValue = MinDate
                DateEdit2.EditValue = MaxDate
            End If
            DateEdit1.Enabled = True
            DateEdit2.Enabled = True
        End If
    End Sub
    Private Function RemoveDots(ByVal st As String) As String
        Dim C As Int32
        Dim temp As Int32 = 0
        Dim retSt As String = ""
        For C = Len(st) To 1 Step -1
            If Mid(st, C, 1) = "." Then
                temp = temp + 1
                If temp <= 1 Then
                    retSt = Mid(st, C, 1) + retSt
                End If
            Else
                retSt = Mid(st, C, 1) + retSt
            End If
        Next
        RemoveDots = retSt
    End Function
    ''' <summary>
    ''' Returns the currency code of the item at a row handle in Start's depot grid, looked up by
    ''' the row's CurID in the currencies table. Group rows have no CurID and get the fixed code
    ''' "EUR". A CurID outside the Int16 range makes CShort throw, and an unknown ID makes
    ''' FindByCurID return Nothing, so reading .Currency throws.
    ''' </summary>
    Private Function GetCur(ByVal rowhandle As Int16) As String
        Dim Currency As String = "EUR"
        If Not Start.GridView1.IsGroupRow(rowhandle) Then
            Dim Curid As Int16 = CShort(Start.GridView1.GetRowCellValue(rowhandle, "CurID"))
            Currency = Start.QCDataSet.Currencies.FindByCurID(Curid).Currency
        End If
        GetCur = Currency
    End Function
    ''' <summary>
    ''' Decides the Import flag for one parsed record and appends the record to Trans. With
    ''' RadioButton1 the record must match the focused item by ISIN or WKN. With RadioButton2 it
    ''' must match any visible data row of the depot by a non-empty ISIN or WKN. In both modes the
    ''' date must lie within ImportFrom..ImportTo and the currency must equal the item's currency.
    ''' Every record is added, marked or not, so the preview shows the whole file. The ByRef
    ''' parameters are only read.
    ''' </summary>
    Private Sub TransactionCheck(ByRef Trans As System.Data.DataTable, ByRef Date1 As DateTime, ByRef WKN As String, ByRef ISIN As String, ByRef Name As String, ByRef Type As String, ByRef Price As Double, ByRef Shares As Double, ByRef Shares2 As Double, ByRef Total As Double, ByRef Currency As String, ByRef CurrencyRate As Double, ByRef Fee As Double, ByRef Tax As Double)
        Dim Imp As Boolean
        Try
            If RadioButton1.Checked Then
                ' Unlike the whole-depot branch below, empty identifiers are not excluded here.
                If (Start.GridView1.GetFocusedRowCellValue("ISIN") = ISIN Or Start.GridView1.GetFocusedRowCellValue("WKN") = WKN) And Date1 >= ImportFrom And Date1 <= ImportTo And Currency = GetCur(Start.GridView1.FocusedRowHandle) Then
                    Imp = True
                Else
                    Imp = False
                End If
            End If
            If RadioButton2.Checked Then
                ' The loop stops at the first matching row. A non-matching row sets Imp to False,
                ' so the flag reflects the last row checked.
                For r As Integer = 0 To Start.GridView1.RowCount - 1
                    Dim row As Integer = Start.GridView1.GetVisibleRowHandle(r)
                    If Start.GridView1.IsGroupRow(row) Then
                    Else
                        If ((Start.GridView1.GetRowCellValue(row, "ISIN").ToString = ISIN And ISIN <> "") Or (Start.GridView1.GetRowCellValue(row, "WKN").ToString = WKN And WKN <> "")) And Date1 >= ImportFrom And Date1 <= ImportTo And Currency = GetCur(row) Then
                            Imp = True
                            Exit For
                        Else
                            Imp = False
                        End If
                    End If
                Next
                ' With CheckEdit1 checked, records for securities that are not in the depot are
                ' marked too, as long as they carry a WKN or ISIN and fall in the date range.
                ' SimpleButton1_Click then creates the item.
                If CheckEdit1.Checked And Date1 >= ImportFrom And Date1 <= ImportTo And (WKN <> "" Or ISIN <> "") Then
                    Imp = True
                End If
            End If
            If Imp Then
                ' Gives the preview's marked count, and it decides whether SimpleButton1 is
                ' enabled.
                Importlines = Importlines + 1
            End If
            Trans.Rows.Add({Imp, Date1, WKN, ISIN, Name, Type, Price, Shares, Shares2, Total, Currency, CurrencyRate, Fee, Tax})
        Catch ex As Exception
            LogExc(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Opens a single-file dialog limited to .qif files. The path is stored in Importfile before
    ''' ButtonEdit7's value changes, because that change starts the preview that reads Importfile.
    ''' Cancelling leaves FileName empty, so nothing changes.
    ''' </summary>
    Private Sub ButtonEdit7_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit7.ButtonClick
        XtraOpenFileDialog1.FileName = ""
        XtraOpenFileDialog1.ValidateNames = True
        XtraOpenFileDialog1.CheckFileExists = True
        XtraOpenFileDialog1.CheckPathExists = True
        XtraOpenFileDialog1.Multiselect = False
        XtraOpenFileDialog1.Filter = "Finanzmanager (QIF)|*.qif"
        XtraOpenFileDialog1.ShowDialog()
        If XtraOpenFileDialog1.FileName <> "" Then
            Importfile = XtraOpenFileDialog1.FileName
            ButtonEdit7.EditValue = Importfile
        End If
    End Sub

    ''' <summary>
    ''' The first pass writes the file's first and last dates into DateEdit1 and DateEdit2. Their
    ''' handler copies them into ImportFrom and ImportTo and previews again. The second pass then
    ''' marks records against that range. For a newly chosen file, the first pass is still checked
    ''' against the previous range.
    ''' </summary>
    Private Sub ButtonEdit7_EditValueChanged(sender As Object, e As EventArgs) Handles ButtonEdit7.EditValueChanged
        QIF_Preview_Import(True)
        QIF_Preview_Import(True)
    End Sub

    ''' <summary>
    ''' Shared by RadioButton1 and RadioButton2, and bolds whichever is checked. CheckEdit1 only
    ''' matters for the whole-depot choice, so it is disabled and cleared while the single-item
    ''' choice is checked. The preview is redone because the marks depend on the choice.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged, RadioButton2.CheckedChanged
        Dim controller As RadioButton = CType(sender, RadioButton)

        If Not RadioButton1.Checked Then
            RadioButton1.Font = New Font("Tahoma", 8.25, FontStyle.Regular)
        End If
        If Not RadioButton2.Checked Then
            RadioButton2.Font = New Font("Tahoma", 8.25, FontStyle.Regular)
        End If
        If RadioButton1.Checked Then
            CheckEdit1.Enabled = False
        Else
            CheckEdit1.Enabled = True
        End If
        If RadioButton1.Checked Then
            CheckEdit1.Checked = False
        End If
        If controller.Checked Then
            controller.Font = New Font("Tahoma", 8.25, FontStyle.Bold)
        End If
        ' Runs the preview again only when a file has been chosen.
        If ButtonEdit7.EditValue <> "" Then
            QIF_Preview_Import(True)
        End If
    End Sub

    ''' <summary>
    ''' Writes every row marked Import to the database, in this order per row: find the target item
    ''' ID (Transid), create the currency and item if needed, map the type name to a numeric type,
    ''' check for an identical stored transaction, insert into Trans, and store the rate in CurHist
    ''' for foreign currencies. Importlines is reset and then counts inserted rows, which the
    ''' progress bar text shows. At the end, Start's tables are reloaded and the tab selected at the
    ''' start is restored.
    ''' </summary>
    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        Dim con As New SqlConnection(connectionString)
        Dim com As New SqlCommand("", con)
        Dim Anz As Int32
        Dim Transid As Int32 = -1
        Dim I As Int32
        Dim Selected As Int32
        Dim DepotID As Int16
        Dim Tabnr As Int16 = Start.XtraTabControl1.SelectedTabPageIndex
        Dim CurID As Int16
        Importing = True
        ' Each run starts with Multiimport False and Multiask True. A duplicate is then shown in
        ' Trans_Multi and is inserted only if Multiimport is True afterwards.
        Multiimport = False
        Multiask = True
        Dim InsertedCurs As String = ""
        LabelControl5.Text = ""
        LabelControl6.Text = ""
        Dim Anzcurs As Int16 = 0
        Dim Newcur As Int16 = 0
        Importlines = 0
        SimpleButton1.Enabled = False
        ProgressBarControl1.Visible = True
        ProgressBarControl1.EditValue = 0
        Log("---------- " & q(625))

        ' The count of marked rows becomes the progress bar maximum, so the bar advances once per
        ' marked row.
        For I = 0 To Trans_Import.Rows.Count - 1
            If Trans_Import.Rows(I).Item("Import") = True Then
                Selected = Selected + 1
            End If
        Next
        ' DepotID is used only for newly created items. Without data rows it is read from the
        ' selected tab page's Tooltip, which must hold a number; otherwise CInt throws outside any
        ' Try.
        If Start.GridView1.DataRowCount > 0 Then
            DepotID = CShort(Start.GridView1.GetFocusedRowCellValue("DepotID"))
        Else
            DepotID = CInt(Start.XtraTabControl1.SelectedTabPage.Tooltip)
        End If
        Dim BaseCurrency As String
        BaseCurrency = Configform.BaseCurrency
        Try
            ProgressBarControl1.Properties.Step = 1
            ProgressBarControl1.Properties.PercentView = True
            ProgressBarControl1.Properties.Maximum = Selected
            ProgressBarControl1.Properties.Minimum = 0
            ProgressBarControl1.Properties.ShowTitle = True
            ProgressBarControl1.Properties.PercentView = False
            ProgressBarControl1.Update()
            For Each row As DataRow In Dataset11.Tables("Trans_Import").Rows
                Try
                    ' Reset for each row, so a row never reuses the previous row's item.
                    Transid = -1
                    If row("Import") = True Then
                        ' In single-item mode, every marked row goes to the focused item.
                        If RadioButton1.Checked Then
                            Transid = CInt(Start.GridView1.GetFocusedRowCellValue("ID"))
                        End If
                        ' Whole-depot mode repeats TransactionCheck's ISIN/WKN and currency match
                        ' but without the date test, and takes the first matching visible row.
                        If RadioButton2.Checked Then
                            For r As Integer = 0 To Start.GridView1.RowCount - 1
                                Dim row2 As Integer = Start.GridView1.GetVisibleRowHandle(r)
                                If Start.GridView1.IsGroupRow(row2) Then
                                Else
                                    If ((Start.GridView1.GetRowCellValue(row2, "ISIN").ToString = row("ISIN") And row("ISIN") <> "") Or (Start.GridView1.GetRowCellValue(row2, "WKN").ToString = row("WKN") And row("WKN") <> "")) And row("Currency") = GetCur(row2) Then
                                        Transid = Start.GridView1.GetRowCellValue(row2, "ID")
                                        Exit For
                                    End If
                                End If
                            Next
                            ' No matching item and CheckEdit1 checked: the currency and the item
                            ' are created. ExecuteScalar returns Nothing when the currency is not
                            ' found.
                            If Transid = -1 And CheckEdit1.Checked Then
                                con.Open()
                                com.CommandText = "Select CurID from Currencies where Currency=@Currency"
                                com.Parameters.Clear()
                                com.Parameters.AddWithValue("@Currency", row("Currency"))
                                Dim CID As New Object
                                CID = com.ExecuteScalar
                                Newcur = 0
                                If CID Is Nothing Then
                                    ' A new currency is inserted under the placeholder code '111',
                                    ' its CurID is read back, and then it is renamed to the first
                                    ' three characters of the record's currency. Start's
                                    ' currencies table is then refilled so GetCur can find the new
                                    ' code.
                                    com.CommandText = "Insert Currencies (Currency) Values ('111')"
                                    I = com.ExecuteNonQuery
                                    com.CommandText = "Select CurID from Currencies where Currency='111'"
                                    Newcur = com.ExecuteScalar()
                                    com.CommandText = "Update Currencies Set Currency=@Currency where Currency='111'"
                                    com.Parameters.Clear()
                                    com.Parameters.AddWithValue("@Currency", Mid(row("Currency"), 1, 3))
                                    com.ExecuteNonQuery()
                                    Start.CurrenciesTableAdapter.Fill(Start.QCDataSet.Currencies)
                                    InsertedCurs = InsertedCurs & Mid(row("Currency"), 1, 3) & " "
                                    Log(q(623) & ": " & Mid(row("Currency"), 1, 3))
                                Else
                                    Newcur = CInt(CID)
                                End If
                                ' Follows the same pattern with the placeholder name 'QCnew':
                                ' insert, read the ID back (@@IDENTITY, this connection's insert),
                                ' then rename to the record's Name.
                                com.CommandText = "Insert Items (Item, Depotid,ISIN,WKN,CurID) Values ('QCnew'," & DepotID & ",@ISIN,@WKN,'" & Newcur & "')"
                                com.Parameters.Clear()
                                com.Parameters.AddWithValue("@ISIN", row("ISIN"))
                                com.Parameters.AddWithValue("@WKN", row("WKN"))
                                I = com.ExecuteNonQuery
                                com.CommandText = "Select ID FROM Items WHERE ID=@@IDENTITY"
                                Transid = com.ExecuteScalar
                                com.CommandText = "Update Items SET Item=@Name WHERE ID=" & Transid
                                com.Parameters.Clear()
                                com.Parameters.AddWithValue("@Name", row("Name"))
                                com.ExecuteNonQuery()
                                com.Parameters.Clear()
                                con.Close()
                                Log(q(624) & ": " & row("Name") & " [" & row("Currency") & "], " & q(36) & ":" & row("ISIN") & ", " & q(35) & ":" & row("WKN"))
                                ' Adds the new item to Start's view, and DoEvents lets the window
                                ' repaint.
                                Start.Add_QCView_Row(Transid)
                                My.Application.DoEvents()
                            End If
                        End If
                        ' Counted for every marked row in a foreign currency, including rows later
                        ' skipped for their type.
                        If row("Currency") <> BaseCurrency Then
                            Anzcurs = Anzcurs + 1
                        End If
                        ' The connection is opened and closed once for each marked row.
                        con.Open()
                        Dim temptype As Int16 = 1
                        Dim skipline As Boolean = False
                        ' These are the same type names QIF_Preview_Export writes, each mapped to
                        ' a numeric Trans.Type from 1 to 4. A split gets 99 and is not inserted.
                        ' Sells and withdrawals get negative shares, and income types store the
                        ' record total as the price. These changes are written into the
                        ' Trans_Import row itself. Unknown names are logged and the row is
                        ' skipped.
                        Select Case row("Type")
                            Case "Kauf"
                                temptype = 1
                            Case "Verkauf"
                                temptype = 2
                                row("Shares") = -row("Shares")
                            Case "DivIn", "DivAus", "Payout", "Retwshrs", "IntrInc", "OthrInc"
                                temptype = 3
                                row("Price") = row("Total")
                            Case "Retshrs"
                                temptype = 4
                            Case "WP-Einlage"
                                temptype = 1
                            Case "WP-Entnahme"
                                temptype = 2
                                row("Shares") = -row("Shares")
                            Case "WP-Splitt"
                                temptype = 99
                            Case Else
                                skipline = True
                                Log(q(614) & ". " & q(615) & ": " & row("Type") & " (" & row("Name") & ")")
                        End Select
                        If temptype = 99 Then
                            ' A split needs confirmation and passes the ratio Shares2 / Shares;
                            ' for example, 20 / 10 gives 2.
                            If DevExpress.XtraEditors.XtraMessageBox.Show(q(628), "QuoteCompiler", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                                SplitForm.Splitting(Transid, row("Date"), row("Shares2") / row("Shares"))
                            End If
                        End If
                        If Not skipline And Not temptype = 99 Then
                            ' Duplicate test: same item, same date to the second, and equal
                            ' shares, price, type, rate, fee and tax. Shares already carries the
                            ' sign set above. If no row matches, ExecuteScalar returns Nothing,
                            ' which converts to 0 in Anz.
                            com.CommandText = "Select TransID from Trans Where ID=" & Transid & " AND TransDate='" & Format(row("Date"), "yyyyMMdd HH:mm:ss") & "' AND Shares=" & Str(row("Shares")) & " AND Price=" & Str(row("Price")) & " AND Type=" & temptype & " AND CurrencyRate=" & Str(row("CurrencyRate")) & " AND Fee=" & Str(row("Fee")) & " AND Tax=" & Str(row("Tax"))
                            Anz = com.ExecuteScalar()
                            If Anz > 0 And Multiask Then
                                ' MultiText describes the matching stored transaction for the
                                ' Trans_Multi dialog.
                                MultiText = "Id:" & Anz & ":: " & row("Date") & ", " & row("Name") & ", " & row("Type") & ", " & row("Shares") & " " & q(112) & ", " & q(114) & "=" & row("Price") & " " & row("Currency")
                                Trans_Multi.ShowDialog()
                            End If
                            If Anz = 0 Or Multiimport Then
                                ' Each number reaches the SQL text through Str, which always writes a
                                ' dot as decimal separator. The yyyyMMdd HH:mm:ss literal is read by SQL
                                ' Server the same way whatever its language setting.
                                com.CommandText = "Insert Trans (ID,TransDate, Shares, Price, Type,CurrencyRate, Fee, Tax) Values (" & Transid & ",'" & Format(row("Date"), "yyyyMMdd HH:mm:ss") & "'," & Str(row("Shares")) & "," & Str(row("Price")) & "," & temptype & "," & Str(row("CurrencyRate")) & "," & Str(row("Fee")) & "," & Str(row("Tax")) & ")"
                                Log(com.CommandText)
                                Anz = com.ExecuteNonQuery
                                Log(q(613) & ": " & row("Name") & " - " & row("Type") & " - " & row("Date"))
                                ' Counts only actual inserts; the progress bar shows this count
                                ' through CustomDisplayText.
                                Importlines = Importlines + 1
                                ' Stores the row's rate for its date in CurHist. Any error from
                                ' this insert is swallowed, and the Trans row is already written
                                ' by then.
                                If row("Currency") <> BaseCurrency Then
                                    com.CommandText = "Select CurID from Currencies where Currency=@Currency"
                                    com.Parameters.Clear()
                                    com.Parameters.AddWithValue("@Currency", row("Currency"))
                                    CurID = com.ExecuteScalar()
                                    com.Parameters.Clear()
                                    com.CommandText = "Insert CurHist (CurID,QuoteDate, Quote) Values (" & CurID & ",'" & Format(row("Date"), "yyyyMMdd HH:mm:ss") & "'," & Str(row("CurrencyRate")) & ")"
                                    Try
                                        Anz = com.ExecuteNonQuery
                                    Catch ex As Exception

                                    End Try

                                End If
                            End If
                        End If
                        ' Advances for every marked row, including skipped ones, matching the
                        ' maximum set above.
                        ProgressBarControl1.PerformStep()
                        ProgressBarControl1.Update()
                        con.Close()
                    End If
                Catch ex As Exception
                    LogExc(ex)
                End Try
            Next
        Catch ex As Exception
            LogExc(ex)
        End Try
        ' Reloads Start's tables so the new rows and items appear there.
        Start.Fill_Tables()
        Start.TransTableAdapter.Fill(Start.QCDataSet.Trans)
        SimpleButton1.Enabled = True
        Start.XtraTabControl1.SelectedTabPageIndex = Tabnr
        ProgressBarControl1.Refresh()
        SimpleButton1.Enabled = False
        ' Summary: the currency codes created during this run and the number of foreign-currency
        ' rows.
        If InsertedCurs <> "" Then
            LabelControl5.Text = q(621) & ": " & InsertedCurs
        End If
        If Anzcurs > 0 Then
            LabelControl6.Text = q(622) & ": " & Anzcurs
        End If
        Log("---------- " & q(626))
        My.Application.DoEvents()
    End Sub

    ''' <summary>
    ''' The option changes which records are marked, so the preview is redone.
    ''' </summary>
    Private Sub CheckEdit1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckEdit1.CheckedChanged
        If ButtonEdit7.EditValue <> "" Then
            QIF_Preview_Import(True)
        End If
    End Sub
    ''' <summary>
    ''' Handles both editors. It copies the range and previews with Setdate False, so the editors
    ''' are not overwritten, which would raise this handler again.
    ''' </summary>
    Private Sub DateEdit1_EditValueChanged(sender As Object, e As EventArgs) Handles DateEdit1.EditValueChanged, DateEdit2.EditValueChanged
        ImportFrom = DateEdit1.EditValue
        ImportTo = DateEdit2.EditValue
        QIF_Preview_Import(False)
    End Sub

    ''' <summary>
    ''' Cancelling keeps focus in the editor while the start date is after the end date. DateEdit1's
    ''' Validating is also handled by DateEdit2_Validating, so an invalid range flags both editors.
    ''' </summary>
    Private Sub DateEdit1_Validating(sender As Object, e As ComponentModel.CancelEventArgs) Handles DateEdit1.Validating
        If DateEdit1.EditValue > DateEdit2.EditValue Then
            DxErrorProvider1.SetError(DateEdit1, q(618))
            e.Cancel = True
        End If
    End Sub
    Private Sub DateEdit2_Validating(sender As Object, e As ComponentModel.CancelEventArgs) Handles DateEdit1.Validating, DateEdit2.Validating
        If DateEdit1.EditValue > DateEdit2.EditValue Then
            DxErrorProvider1.SetError(DateEdit2, q(618))
            e.Cancel = True
        End If
    End Sub
    ''' <summary>
    ''' Runs once validation has passed. It clears every error mark and copies the range again.
    ''' </summary>
    Private Sub DateEdit2_Validated(sender As Object, e As EventArgs) Handles DateEdit1.Validated, DateEdit2.Validated
        DxErrorProvider1.ClearErrors()
        ImportFrom = DateEdit1.EditValue
        ImportTo = DateEdit2.EditValue
    End Sub
    ''' <summary>
    ''' Clearing Importfile means the next opening starts without a file.
    ''' </summary>
    Private Sub Transactions_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        XtraOpenFileDialog1.FileName = ""
        Importfile = ""
    End Sub

    ''' <summary>
    ''' Draws the current counter on the progress bar. Neither flag is ever reset, so once both are
    ''' set the export text is shown, being assigned last.
    ''' </summary>
    Private Sub ProgressBarControl1_CustomDisplayText(sender As Object, e As DevExpress.XtraEditors.Controls.CustomDisplayTextEventArgs) Handles ProgressBarControl1.CustomDisplayText
        If Importing Then e.DisplayText = q(619) & ": " & Importlines
        If Exporting Then e.DisplayText = q(637) & ": " & Exportlines
        My.Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Both close buttons share this handler.
    ''' </summary>
    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click, SimpleButton3.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Same bolding for the export choices. The preview reruns with Setdate True, so the editors
    ''' reset to the new data's range.
    ''' </summary>
    Private Sub RadioButton3_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton4.CheckedChanged, RadioButton3.CheckedChanged
        Dim controller As RadioButton = CType(sender, RadioButton)

        If Not RadioButton3.Checked Then
            RadioButton3.Font = New Font("Tahoma", 8.25, FontStyle.Regular)
        End If
        If Not RadioButton4.Checked Then
            RadioButton4.Font = New Font("Tahoma", 8.25, FontStyle.Regular)
        End If
        If controller.Checked Then
            controller.Font = New Font("Tahoma", 8.25, FontStyle.Bold)
        End If
        QIF_Preview_Export(True)
    End Sub

    ''' <summary>
    ''' The export editors are reversed: DateEdit4 holds the start and DateEdit3 the end.
    ''' </summary>
    Private Sub DateEdit3_EditValueChanged(sender As Object, e As EventArgs) Handles DateEdit3.EditValueChanged, DateEdit4.EditValueChanged
        ExportFrom = DateEdit4.EditValue
        ExportTo = DateEdit3.EditValue
        QIF_Preview_Export(False)
    End Sub

    ''' <summary>
    ''' Same range check as DateEdit1_Validating, with DateEdit4 as the start and DateEdit3 as the
    ''' end.
    ''' </summary>
    Private Sub DateEdit3_Validating(sender As Object, e As ComponentModel.CancelEventArgs) Handles DateEdit3.Validating
        If DateEdit4.EditValue > DateEdit3.EditValue Then
            DxErrorProvider1.SetError(DateEdit3, q(618))
            e.Cancel = True
        End If
    End Sub
    Private Sub DateEdit4_Validating(sender As Object, e As ComponentModel.CancelEventArgs) Handles DateEdit4.Validating
        If DateEdit4.EditValue > DateEdit3.EditValue Then
            DxErrorProvider1.SetError(DateEdit4, q(618))
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Clears the error marks and copies the validated export range.
    ''' </summary>
    Private Sub DateEdit3_Validated(sender As Object, e As EventArgs) Handles DateEdit3.Validated, DateEdit4.Validated
        DxErrorProvider1.ClearErrors()
        ExportFrom = DateEdit4.EditValue
        ExportTo = DateEdit3.EditValue
    End Sub
    ''' <summary>
    ''' Rebuilds Trans_Export from the database, in date order. With RadioButton4 it reads all
    ''' transactions of the focused item; otherwise it reads those of every item in the depot of
    ''' Start's selected tab. A row is marked for export when its date lies in ExportFrom..ExportTo.
    ''' When Setdate is True, the first and last dates found go into DateEdit4 and DateEdit3.
    ''' </summary>
    Private Sub QIF_Preview_Export(Setdate As Boolean)
        Dim con As New SqlConnection(connectionString)
        Dim com As New SqlCommand("", con)
        Dim reader As SqlDataReader
        Dim Date1 As Date
        Dim Shares As Double
        Dim Price As Double = 0
        Dim WKN As String = ""
        Dim ISIN As String = ""
        Dim Name As String = ""
        Dim Currency As String = ""
        Dim CurrencyRate As Double = 1
        Dim TypTrans As String = ""
        Dim Total As Double = 0
        Dim Tax As Double = 0
        Dim Fee As Double = 0
        Dim Import As Boolean
        Dim BaseCurrency As String
        Trans_Export = GetTable_Export()
        BaseCurrency = Configform.BaseCurrency
        GridControl1.DataSource = Dataset11.Tables("Trans_Export")
        GridColumn3.FieldName = "Date"
        Exportlines = 0
        MinDateEx = DateSerial(3000, 1, 1)
        MaxDateEx = DateSerial(1000, 1, 1)
        Try
            con.Open()
            If RadioButton4.Checked Then
                ' Total is computed in SQL: type 3 uses minus the price, and all other types use
                ' shares × price + fee + tax. For example, 10 shares at 5 with fee 1 and tax 0
                ' give 51. A sale stored as -10 shares gives -50 + 1 = -49, which the export
                ' writes as 49.
                com.CommandText = "Select Trans.TransDate, Trans.Shares, Trans.Price, Trans.Fee, Trans.Tax, Trans.Type, Trans.CurrencyRate, Items.WKN, Items.ISIN, Items.Item, Currencies.Currency,CASE WHEN Trans.Type=3 THEN (-Price) ELSE (Shares*Price+Fee+Tax) END AS Total From Trans Join Items on Trans.ID=Items.ID Join Currencies on Items.CurID=Currencies.CurID where Trans.ID=" & Start.GridView1.GetFocusedRowCellValue("ID") & " Order by Trans.Transdate"
            Else
                ' The depot ID comes from the selected tab page's Tooltip text.
                com.CommandText = "Select Trans.TransDate, Trans.Shares, Trans.Price, Trans.Fee, Trans.Tax, Trans.Type, Trans.CurrencyRate, Items.WKN, Items.ISIN, Items.Item, Currencies.Currency,CASE WHEN Trans.Type=3 THEN (-Price) ELSE (Shares*Price+Fee+Tax) END AS Total From Trans Join Items on Trans.ID=Items.ID Join Currencies on Items.CurID=Currencies.CurID where Items.DepotID=" & CInt(Start.XtraTabControl1.SelectedTabPage.Tooltip) & " Order by Trans.Transdate"
            End If
            reader = com.ExecuteReader
            Do While reader.Read
                Try
                    Date1 = reader.GetValue(0)
                    If Not reader.IsDBNull(1) Then
                        Shares = CDbl(reader.GetValue(1))
                    Else
                        Shares = 0
                    End If
                    If Not reader.IsDBNull(2) Then
                        Price = CDbl(reader.GetValue(2))
                    Else
                        Price = 0
                    End If
                    ' Fee, tax, rate and the text columns are read without a NULL check. A NULL
                    ' makes CDbl or CStr throw, and the per-row Catch logs it and leaves that
                    ' transaction out of the preview.
                    Fee = CDbl(reader.GetValue(3))
                    Tax = CDbl(reader.GetValue(4))
                    ' Only four types get a name. Any other type leaves TypTrans empty, since it
                    ' is reset after each row.
                    Select Case reader.GetValue(5)
                        Case enumTrans.Buy
                            TypTrans = "Kauf"
                        Case enumTrans.Sell
                            TypTrans = "Verkauf"
                        Case enumTrans.Div
                            TypTrans = "DivIn"
                        Case enumTrans.ReInvDiv
                            TypTrans = "Retshrs"
                    End Select
                    CurrencyRate = CDbl(reader.GetValue(6))
                    WKN = CStr(reader.GetValue(7))
                    ISIN = CStr(reader.GetValue(8))
                    Name = CStr(reader.GetValue(9))
                    Currency = CStr(reader.GetValue(10))
                    Total = CDbl(reader.GetValue(11))
                    If Date1 < MinDateEx Then
                        MinDateEx = Date1
                    End If
                    If Date1 > MaxDateEx Then
                        MaxDateEx = Date1
                    End If
                    ' Both ends of the range are inclusive.
                    If Date1 >= ExportFrom And Date1 <= ExportTo Then
                        Import = True
                    Else
                        Import = False
                    End If
                    Trans_Export.Rows.Add({Import, Date1, WKN, ISIN, Name, TypTrans, Price, Shares, Total, Currency, CurrencyRate, Fee, Tax})
                    If Import Then
                        Exportlines = Exportlines + 1
                    End If
                    Currency = ""
                    WKN = ""
                    ISIN = ""
                    Name = ""
                    CurrencyRate = 1
                    TypTrans = ""
                    Date1 = Nothing
                    Shares = 0
                    Price = 0
                    Fee = 0
                    Tax = 0
                    Total = 0
                Catch ex As Exception
                    LogExc(ex)
                End Try
            Loop
            con.Close()
        Catch ex As Exception
            LogExc(ex)
        End Try
        GridView3.BestFitColumns()
        LabelControl9.Text = q(611) & ": " & Dataset11.Tables("Trans_Export").Rows.Count
        LabelControl10.Text = q(632) & ": " & Exportlines
        LabelControl9.Visible = True
        LabelControl10.Visible = True
        If Exportlines > 0 Then
            SimpleButton4.Enabled = True
        End If
        ' Without rows, the sentinels from above are written into the editors.
        If Setdate Then
            DateEdit4.EditValue = MinDateEx
            DateEdit3.EditValue = MaxDateEx
        End If
        DateEdit3.Enabled = True
        DateEdit4.Enabled = True
    End Sub

    ''' <summary>
    ''' Writes the marked rows of Trans_Export to a chosen file, in the record layout
    ''' QIF_Preview_Import reads. The file starts with an "!Option:MDY" header, followed by one
    ''' block per row ending with "^". Cancelling the dialog writes nothing.
    ''' </summary>
    Private Sub SimpleButton4_Click(sender As Object, e As EventArgs) Handles SimpleButton4.Click
        Exporting = True
        XtraSaveFileDialog1.FileName = ""
        XtraSaveFileDialog1.CheckPathExists = True
        XtraSaveFileDialog1.Filter = "Finanzmanager (QIF)|*.qif"
        XtraSaveFileDialog1.ShowDialog()
        If XtraSaveFileDialog1.FileName <> "" Then
            Exportfile = XtraSaveFileDialog1.FileName
            ' FreeFile returns an unused file number for the FileOpen/PrintLine calls below.
            Dim lfile As Int16 = FreeFile()
            Try
                Dim line As String
                SimpleButton4.Enabled = False
                ProgressBarControl1.Visible = True
                ProgressBarControl1.EditValue = 0
                Log("---------- " & q(635))
                Dim I As Int16
                Dim Selected As Int16
                ' The marked rows become the progress bar maximum.
                For I = 0 To Trans_Export.Rows.Count - 1
                    If Trans_Export.Rows(I).Item("Export") = True Then
                        Selected = Selected + 1
                    End If
                Next
                ProgressBarControl1.Properties.Step = 1
                ProgressBarControl1.Properties.PercentView = True
                ProgressBarControl1.Properties.Maximum = Selected
                ProgressBarControl1.Properties.Minimum = 0
                ProgressBarControl1.Properties.ShowTitle = True
                ProgressBarControl1.Properties.PercentView = False
                ' OpenMode.Output creates the file or overwrites an existing one.
                FileOpen(lfile, Exportfile, OpenMode.Output)
                line = "!Option:MDY"
                PrintLine(lfile, line)
                line = "!Type:Invst"
                PrintLine(lfile, line)
                For Each row As DataRow In Dataset11.Tables("Trans_Export").Rows
                    Try
                        If row("Export") = True Then
                            ' Month first, then day and year, without leading zeros and separated
                            ' by dots, matching the MDY header. The date is written as both the D
                            ' and the V line.
                            line = Month(row("Date")) & "." & DateAndTime.Day(row("Date")) & "." & Year(row("Date"))
                            PrintLine(lfile, "D" & line)
                            PrintLine(lfile, "V" & line)
                            PrintLine(lfile, "N" & row("Type"))
                            PrintLine(lfile, "F" & row("Currency"))
                            ' G carries the inverse of the stored rate. The import does not read
                            ' G; it derives the rate from U, I, Q and O instead.
                            PrintLine(lfile, "G" & 1 / row("CurrencyRate"))
                            PrintLine(lfile, "Y" & row("Name"))
                            PrintLine(lfile, "~" & row("WKN"))
                            PrintLine(lfile, "@" & row("ISIN"))
                            ' The value is formatted in the current culture, then commas become
                            ' dots, so the import's invariant parse reads it back.
                            PrintLine(lfile, "I" & Replace(row("Price"), ",", "."))
                            ' Shares and total are written without a sign; on import,
                            ' SimpleButton1_Click restores the sign from the N type.
                            PrintLine(lfile, "Q" & Replace(Math.Abs(row("Shares")), ",", "."))
                            PrintLine(lfile, "U" & Replace(Format(Math.Abs(row("Total")), "0.00"), ",", "."))
                            ' Only field 3 (fee) and field 6 (tax) are non-zero. On import, field
                            ' 3 is summed into TaxR and field 6 into FeeR. QIF_Preview_Import
                            ' passes TaxR as Fee and FeeR as Tax, so a re-imported row gets back
                            ' the same Fee and Tax.
                            PrintLine(lfile, "O0.00|0.00|0.00|" & Replace(Format(row("Fee"), "0.00"), ",", ".") & "|0.00|0.00|" & Replace(Format(row("Tax"), "0.00"), ",", ".") & "|0.00|0.00|0.00|0.00|0.00")
                            ' The $ line repeats the unsigned total in the same format as the U
                            ' line.
                            PrintLine(lfile, "$" & Replace(Format(Math.Abs(row("Total")), "0.00"), ",", "."))
                            PrintLine(lfile, "^")
                            ProgressBarControl1.PerformStep()
                            ProgressBarControl1.Update()
                        End If
                    Catch ex As Exception
                        LogExc(ex)
                    End Try
                    Log("---------- " & q(636))
                Next
                FileClose(lfile)
            Catch ex As Exception
                LogExc(ex)
            End Try
        End If
    End Sub

End Class
End Namespace
