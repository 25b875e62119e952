' TEMPORARY (dx branch only): declaration placeholders until the dataset branch lands. Never merged.
Namespace QC3x
    Partial Public Class QCDataSet
        Partial Public Class HistDataTable
            Inherits Global.System.Data.DataTable
        End Class
    End Class
    Public Class DataSet1
        Inherits Global.System.Data.DataSet
    End Class
    Namespace QCDataSetTableAdapters
        Public Class ItemsTableAdapter
            Inherits Global.System.ComponentModel.Component
        End Class
        Public Class TransTableAdapter
            Inherits Global.System.ComponentModel.Component
        End Class
        Public Class ServersTableAdapter
            Inherits Global.System.ComponentModel.Component
        End Class
        Public Class CurrenciesTableAdapter
            Inherits Global.System.ComponentModel.Component
        End Class
        Public Class CurHistTableAdapter
            Inherits Global.System.ComponentModel.Component
        End Class
        Public Class DocsTableAdapter
            Inherits Global.System.ComponentModel.Component
        End Class
        Public Class CategoryCustomTableAdapter
            Inherits Global.System.ComponentModel.Component
        End Class
    End Namespace
End Namespace
