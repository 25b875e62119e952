Namespace QC3x
    'Dataset of the charts: ChartHist and ChartHistBenchmark (Chart.Charting, series members such as
    '"ChartHist.QuoteDate"), CurHist (currency chart in the settings) and CategoryType.
    Partial Public Class DataSet1
        Inherits Global.System.Data.DataSet

        Private tableChartHist As Global.System.Data.DataTable

        Private tableChartHistBenchmark As Global.System.Data.DataTable

        Private tableCurHist As Global.System.Data.DataTable

        Private tableCategoryType As Global.System.Data.DataTable

        Public Sub New()
            MyBase.New
            Me.BeginInit
            Me.DataSetName = "DataSet1"
            Me.tableChartHist = MyBase.Tables.Add("ChartHist")
            Me.tableChartHist.Columns.Add("QuoteDate", GetType(Date))
            Me.tableChartHist.Columns.Add("Volume", GetType(Long))
            Me.tableChartHist.Columns.Add("Quote", GetType(Double))
            Me.tableChartHist.Columns.Add("Open1", GetType(Double))
            Me.tableChartHist.Columns.Add("High", GetType(Double))
            Me.tableChartHist.Columns.Add("Low", GetType(Double))
            Me.tableChartHistBenchmark = MyBase.Tables.Add("ChartHistBenchmark")
            Me.tableChartHistBenchmark.Columns.Add("QuoteDate", GetType(Date))
            Me.tableChartHistBenchmark.Columns.Add("Quote", GetType(Double))
            Me.tableCurHist = MyBase.Tables.Add("CurHist")
            Me.tableCurHist.Columns.Add("QuoteDate", GetType(Date))
            Me.tableCurHist.Columns.Add("Quote", GetType(Double))
            Me.tableCategoryType = MyBase.Tables.Add("CategoryType")
            Me.tableCategoryType.Columns.Add("CatID", GetType(Integer))
            Me.tableCategoryType.Columns.Add("CategoryType", GetType(String))
            Me.EndInit
        End Sub

        Public ReadOnly Property ChartHist() As Global.System.Data.DataTable
            Get
                Return Me.tableChartHist
            End Get
        End Property

        Public ReadOnly Property ChartHistBenchmark() As Global.System.Data.DataTable
            Get
                Return Me.tableChartHistBenchmark
            End Get
        End Property

        Public ReadOnly Property CurHist() As Global.System.Data.DataTable
            Get
                Return Me.tableCurHist
            End Get
        End Property

        Public ReadOnly Property CategoryType() As Global.System.Data.DataTable
            Get
                Return Me.tableCategoryType
            End Get
        End Property
    End Class
End Namespace
