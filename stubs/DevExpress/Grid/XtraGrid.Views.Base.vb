' Stand-in for the DevExpress WinForms suite (DevExpress.XtraGrid.Views.Base): only what QC's code uses, over WinForms.
Namespace DevExpress.XtraGrid.Views.Base

    ''' <summary>
    ''' Declares the base view, its event argument classes and delegates. BaseView.EndInit clears
    ''' Initializing and then calls the overridable OnEndInit, so a subclass can finish its setup
    ''' after initialization.
    ''' </summary>
    Public Enum ShowFilterPanelMode
        [Default] = 0
        ShowAlways = 1
        Never = 2
    End Enum

    Public Class BaseView
        Inherits Global.System.ComponentModel.Component
        Implements Global.System.ComponentModel.ISupportInitialize
        Public Property Name As String = ""
        Public Property ViewCaption As String = ""
        Public Property GridControl As Global.DevExpress.XtraGrid.GridControl
        Friend Initializing As Boolean

        Public Sub BeginInit() Implements Global.System.ComponentModel.ISupportInitialize.BeginInit
            Initializing = True
        End Sub

        Public Sub EndInit() Implements Global.System.ComponentModel.ISupportInitialize.EndInit
            Initializing = False
            OnEndInit()
        End Sub

        Friend Overridable Sub OnEndInit()
        End Sub
    End Class

    Public Class ColumnView
        Inherits BaseView
    End Class

    Public Class RowObjectEventArgs
        Inherits Global.System.EventArgs
        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Row As Object
        Public Sub New(rowHandle As Integer, row As Object)
            Me.RowHandle = rowHandle
            Me.Row = row
        End Sub
    End Class

    Public Class ValidateRowEventArgs
        Inherits RowObjectEventArgs
        Public Property Valid As Boolean = True
        Public Property ErrorText As String = ""
        Public Sub New(rowHandle As Integer, row As Object)
            MyBase.New(rowHandle, row)
        End Sub
    End Class

    Public Class FocusedRowChangedEventArgs
        Inherits Global.System.EventArgs
        Public ReadOnly Property PrevFocusedRowHandle As Integer
        Public ReadOnly Property FocusedRowHandle As Integer
        Public Sub New(prevFocusedRowHandle As Integer, focusedRowHandle As Integer)
            Me.PrevFocusedRowHandle = prevFocusedRowHandle
            Me.FocusedRowHandle = focusedRowHandle
        End Sub
    End Class

    ''' <summary>
    ''' Has no Handled property, unlike DevExpress, where a handler sets Handled to suppress the
    ''' default painting.
    ''' </summary>
    Public Class CustomDrawEventArgs
        Inherits Global.System.EventArgs
        Public ReadOnly Property Graphics As Graphics
        Public ReadOnly Property Bounds As Rectangle
        Public ReadOnly Property Appearance As Global.DevExpress.Utils.AppearanceObject
        Public Sub New(graphics As Graphics, bounds As Rectangle, appearance As Global.DevExpress.Utils.AppearanceObject)
            Me.Graphics = graphics
            Me.Bounds = bounds
            Me.Appearance = appearance
        End Sub
    End Class

    ''' <summary>
    ''' Empty in this stub, unlike DevExpress, whose version derives from CustomDrawEventArgs and
    ''' carries the row handle, column and cell value.
    ''' </summary>
    Public Class RowCellCustomDrawEventArgs
        Inherits Global.System.EventArgs
    End Class

    ' FilterControl is the filter editor's text box (its criteria text).
    Public Class FilterControlEventArgs
        Inherits Global.System.EventArgs
        Public ReadOnly Property FilterControl As Object
        Public Sub New(filterControl As Object)
            Me.FilterControl = filterControl
        End Sub
    End Class

    ' Unbound columns: the handler supplies Value when IsGetData and stores it when IsSetData.
    Public Class CustomColumnDataEventArgs
        Inherits Global.System.EventArgs
        Public ReadOnly Property Column As Global.DevExpress.XtraGrid.Columns.GridColumn
        Public ReadOnly Property ListSourceRowIndex As Integer
        Public ReadOnly Property Row As Object
        Public ReadOnly Property IsGetData As Boolean
        Public ReadOnly Property IsSetData As Boolean
        Public Property Value As Object
        Public Sub New(column As Global.DevExpress.XtraGrid.Columns.GridColumn, listSourceRowIndex As Integer, row As Object, value As Object, isGetData As Boolean)
            Me.Column = column
            Me.ListSourceRowIndex = listSourceRowIndex
            Me.Row = row
            Me.Value = value
            Me.IsGetData = isGetData
            IsSetData = Not isGetData
        End Sub
    End Class

    Public Delegate Sub FocusedRowChangedEventHandler(sender As Object, e As FocusedRowChangedEventArgs)

    Public Delegate Sub RowObjectEventHandler(sender As Object, e As RowObjectEventArgs)

    Public Delegate Sub ValidateRowEventHandler(sender As Object, e As ValidateRowEventArgs)

    Public Delegate Sub CustomDrawEventHandler(sender As Object, e As CustomDrawEventArgs)

    Public Delegate Sub FilterControlEventHandler(sender As Object, e As FilterControlEventArgs)

    Public Delegate Sub CustomColumnDataEventHandler(sender As Object, e As CustomColumnDataEventArgs)

End Namespace
