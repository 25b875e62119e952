Namespace QC3x
Partial Public Class Item
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Shows the item focused in the main grid: the detail fields are bound to Start's
    ''' ItemsBindingSource (which UpdateItems saves), the lookups and grids to the caller's dataset
    ''' (I_QCDataset, which UpdateTrans/UpdateHist/UpdateDocs save), and Hist, Trans and Docs are
    ''' loaded for this item only.
    ''' </summary>
    Private Sub Item_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' All three adapters get the same connection string before any FillBy below runs, so Hist,
        ' Trans and Docs are read from one database.
        HistTableAdapter.Connection.ConnectionString = connectionString
        TransTableAdapter.Connection.ConnectionString = connectionString
        DocsTableAdapter.Connection.ConnectionString = connectionString

        ' Index is used both to position Start's binding source and as the filter for the three
        ' FillBy calls, so the bound detail fields and the grids show the same item.
        Index = CInt(Start.GridView1.GetFocusedRowCellValue("ID"))
        Start.ItemsBindingSource.Position = Start.ItemsBindingSource.Find("ID", Index)

        DepotIDLookUpEdit.Properties.DataSource = I_QCDataset.Depots
        CurIDLookUpEdit.Properties.DataSource = I_QCDataset.Currencies
        ServerIDLookUpEdit.Properties.DataSource = I_QCDataset.Servers
        CategoryTypeIDLookUpEdit.Properties.DataSource = I_QCDataset.CategoryType
        CategoryRegionIDLookUpEdit.Properties.DataSource = I_QCDataset.CategoryRegion
        CategorySectorIDLookUpEdit.Properties.DataSource = I_QCDataset.CategorySector
        CategoryCustomIDLookUpEdit.Properties.DataSource = I_QCDataset.CategoryCustom
        ' Both lookups store "Nr" and display "Name", so TypeTable1 and TypeTable2 need those two
        ' columns. LookUpEdit1's value is what Hist_Quotes reads as the exchange index when it is
        ' called from the form.
        For Each l As DevExpress.XtraEditors.LookUpEdit In {LookUpEdit1, LookUpEdit2}
            l.Properties.ValueMember = "Nr"
            l.Properties.DisplayMember = "Name"
        Next
        LookUpEdit1.Properties.DataSource = TypeTable1
        LookUpEdit2.Properties.DataSource = TypeTable2
        Dim TransTypes As New DataTable
        TransTypes.Columns.Add("Nr", GetType(Byte))
        TransTypes.Columns.Add("Name")
        ' Each row's Nr is the enum value and its text is q(125 + value), so the names must sit in
        ' q in enum order. For example, a type with value 3 is shown as q(128).
        For i As Byte = enumTrans.Buy To enumTrans.ReInvDiv
            TransTypes.Rows.Add(i, q(125 + i))
        Next
        RepositoryItemLookUpEdit1.DataSource = TransTypes
        RepositoryItemLookUpEdit1.ValueMember = "Nr"
        RepositoryItemLookUpEdit1.DisplayMember = "Name"
        Build_RepositoryImagecombobox(RepositoryItemImageComboBox1)
        Build_Imagecombobox(ImageComboBoxEdit1)

        ' Control, bound property, Items column.
        Dim b() As Object = {ItemTextBox, "Text", "Item", WKNTextBox, "Text", "WKN", ISINTextBox, "Text", "ISIN", TICKERTextBox, "Text", "TICKER",
            DepotIDLookUpEdit, "EditValue", "DepotID", CurIDLookUpEdit, "EditValue", "CurID", ServerIDLookUpEdit, "EditValue", "ServerID",
            CategoryTypeIDLookUpEdit, "EditValue", "CategoryTypeID", CategoryRegionIDLookUpEdit, "EditValue", "CategoryRegionID",
            CategorySectorIDLookUpEdit, "EditValue", "CategorySectorID", CategoryCustomIDLookUpEdit, "EditValue", "CategoryCustomID",
            LookUpEdit1, "EditValue", "StockExchange", LookUpEdit2, "EditValue", "HistSource", HideCheckEdit, "EditValue", "Hide",
            SkipCheckEdit, "EditValue", "Skip", ExcludeFromExportCheckEdit, "EditValue", "ExcludeFromExport", SLTextEdit, "EditValue", "SL",
            SBTextEdit, "EditValue", "SB", IVTextEdit, "EditValue", "IV", STTextEdit, "EditValue", "ST", DivTextEdit, "EditValue", "Div",
            TextEdit4, "EditValue", "QuoteFactor", CommentsMemoEdit, "EditValue", "Comments", TextEdit1, "EditValue", "Link", TextEdit3, "EditValue", "Link2"}
        ' b holds triples read with step 3: control, bound property, Items column. An entry added
        ' or removed without all three parts shifts every later binding. Formatting is switched on
        ' for each binding.
        For i As Integer = 0 To b.Length - 1 Step 3
            CType(b(i), Control).DataBindings.Add(b(i + 1), Start.ItemsBindingSource, b(i + 2), True)
        Next

        ' The binding sources point at the whole dataset. FillBy with Index then loads only this
        ' item's rows into I_QCDataset's tables.
        HistBindingSource.DataSource = I_QCDataset
        TransBindingSource.DataSource = I_QCDataset
        DocsBindingSource.DataSource = I_QCDataset
        HistTableAdapter.FillBy(I_QCDataset.Hist, Index)
        TransTableAdapter.FillBy(I_QCDataset.Trans, Index)
        DocsTableAdapter.FillBy(I_QCDataset.Docs, Index)
        Quote_Decimal_Hist(Config.Quote_Decimal_Hist)
        setHistDates()

        ' DataTable.Columns.Add throws when a column of that name already exists, so this assumes
        ' yTable has none of these four columns when the form loads.
        For Each c As String In {"Exchange", "Name", "Ticker", "SearchString"}
            yTable.Columns.Add(c)
        Next
        PopupContainerControl1.Visible = False
        DateEdit3.DateTime = Now
        ImageComboBoxEdit1.EditValue = 1
        SimpleButton18.Enabled = False

        ' ItemTextBox.Text is already filled here by the binding loop above, so this line must
        ' stay after that loop.
        Me.Text = " " & q(153) & " : " & ItemTextBox.Text
        ' t holds pairs read with step 2: control, then its caption from q. The assignment is
        ' late-bound on Object, so every entry must have a Text property.
        Dim t() As Object = {XtraTabPage1, q(34), XtraTabPage2, q(59) & " / " & q(60), XtraTabPage5, q(90), XtraTabPage3, q(313), XtraTabPage4, q(314),
            Label1, q(34), Label2, q(35), Label3, q(36), Label4, q(37), Label10, q(3), Label11, q(42), GroupControl1, q(77),
            Label5, q(84), Label6, q(85), Label12, q(86), Label13, q(87), HideCheckEdit, q(80), SkipCheckEdit, q(82), ExcludeFromExportCheckEdit, q(81),
            Label7, q(59), Label8, q(60), Label19, q(93), Label20, q(94), Label21, q(96), Label9, q(78), LabelControl1, q(88), LabelControl6, q(89),
            SimpleButton20, q(565), SimpleButton21, q(565), GroupControl2, q(335), Label14, q(83), Label15, q(277), Label16, q(278), Label17, q(490),
            SimpleButton16, q(349), LabelControl2, q(460), LabelControl3, q(461), LabelControl4, q(463), SimpleButton15, q(315), SimpleButton1, q(10),
            SimpleButton26, q(596), SimpleButton25, q(595)}
        For i As Integer = 0 To t.Length - 1 Step 2
            t(i).Text = t(i + 1)
        Next
        ' Same pair layout as t, but it sets the grid columns' Caption. colType and colFileType
        ' share q(461).
        Dim c2() As Object = {colTransDate, q(110), colType, q(461), colShares, q(112), colPrice, q(114), colFee, q(113), colTax, q(91),
            colCurrencyRate, q(43), colTotal, q(115), colQuoteDate, q(39), colQuote, q(38), colVolume, q(49), colOpen1, q(50), colClose1, q(51),
            colLow, q(52), colHigh, q(53), colDocID, q(459), colDocDate, q(460), colFileType, q(461), colFileName, q(462), colName, q(463)}
        For i As Integer = 0 To c2.Length - 1 Step 2
            c2(i).Caption = c2(i + 1)
        Next
        ' The two button groups share one set of tooltips: 13 and 8 use q(317), 12 and 9 use
        ' q(318), and 11 and 10 use q(319).
        SimpleButton13.ToolTip = q(317)
        SimpleButton12.ToolTip = q(318)
        SimpleButton11.ToolTip = q(319)
        SimpleButton8.ToolTip = q(317)
        SimpleButton9.ToolTip = q(318)
        SimpleButton10.ToolTip = q(319)
    End Sub

End Class
End Namespace
