' Designer-side half of a DevExpress XtraForm named Chart. Dispose releases the designer's
' component container before the base form is torn down. The fields hold toolbar toggle and check
' items, plus state for a fixed-series feature: a draw mode, a vertical Double offset, a
' horizontal TimeSpan offset, two Short positions, a chart ConstantLine, and a Win32 cursor-moving
' import.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraCharts
Imports System.Data.OleDb

Namespace QC3x
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Chart
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container can be Nothing when no container-tracked components were added, so the
        ' guard avoids a null reference; managed members are touched only when disposing is True.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs whether or not the container existed, so the form's own handle and controls are
        ' always released.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring these WithEvents lets Handles clauses elsewhere in the partial class attach to
    ''' their events.
    ''' </summary>
    Friend WithEvents BarToggleSwitchItem11 As DevExpress.XtraBars.BarToggleSwitchItem
    Friend WithEvents BarToggleSwitchItem12 As DevExpress.XtraBars.BarToggleSwitchItem
    Friend WithEvents BarToggleSwitchItem13 As DevExpress.XtraBars.BarToggleSwitchItem
    Friend WithEvents BarToggleSwitchItem14 As DevExpress.XtraBars.BarToggleSwitchItem
    Friend WithEvents BarToggleSwitchItem15 As DevExpress.XtraBars.BarToggleSwitchItem
    Friend WithEvents BarToggleSwitchItem16 As DevExpress.XtraBars.BarToggleSwitchItem
    Friend WithEvents BarCheckItem2 As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents BarCheckItem4 As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents BarCheckItem5 As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents BarCheckItem7 As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents BarCheckItem8 As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents BarCheckItem9 As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents BarCheckItem10 As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents BarCheckItem11 As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents BarCheckItem6 As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents BarToolbarsListItem2 As DevExpress.XtraBars.BarToolbarsListItem
    Friend WithEvents BarToggleSwitchItem17 As DevExpress.XtraBars.BarToggleSwitchItem
    Friend WithEvents BarToggleSwitchItem18 As DevExpress.XtraBars.BarToggleSwitchItem
    Friend WithEvents BarSubItem6 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BarCheckItem12 As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents BarCheckItem13 As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents BarCheckItem14 As DevExpress.XtraBars.BarCheckItem

#Region "Global Variables"
    Dim QCDataset_BindingContext As BindingContext
    Dim CURS As Cursor
    Dim customSeriesCount As Integer
    Dim ElementCount As Integer
    ''' <summary>
    ''' No type is given, so the constant takes Integer from its literal.
    ''' </summary>
    Const UnDo = 6
#End Region

#Region "Rigidly Fixed Series - 11/10/2021"
    Dim drawmode As Integer
    Dim FixSeries As Short
    Dim dy As Double
    ''' <summary>
    ''' The horizontal offset is a time span while the vertical one is a Double, so horizontal
    ''' positions are time values and vertical ones are numbers.
    ''' </summary>
    Dim dx As TimeSpan
    ''' <summary>
    ''' Short limits these positions to -32768 through 32767.
    ''' </summary>
    Dim xpos As Short
    Dim ypos As Short
    Dim line As ConstantLine
    ''' <summary>
    ''' Binds to the user32 SetCursorPos function, which moves the mouse pointer to screen
    ''' coordinates and returns nonzero on success.
    ''' </summary>
    Private Declare Function SetCursorPos Lib "user32" (ByVal X As Integer, ByVal Y As Integer) As Integer
#End Region
End Class
End Namespace
