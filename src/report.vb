Imports System.Data.SqlClient
Imports DevExpress.Utils
Imports DevExpress.XtraBars
Imports DevExpress.XtraCharts
Imports DevExpress.XtraNavBar

Namespace QC3x
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class report
    Inherits DevExpress.XtraEditors.XtraForm

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend makes each of these fields reachable from any code in the same assembly, not only
    ''' from this form. WithEvents lets a method subscribe through a Handles clause, and assigning a
    ''' new object to one of these fields moves those handlers from the old object to the new one,
    ''' so assigning Nothing silently detaches them.
    ''' </summary>
    Friend WithEvents PrintPreviewBarItem2 As DevExpress.XtraPrinting.Preview.PrintPreviewBarItem
    Friend WithEvents PrintPreviewBarItem3 As DevExpress.XtraPrinting.Preview.PrintPreviewBarItem
    Friend WithEvents PrintPreviewBarItem4 As DevExpress.XtraPrinting.Preview.PrintPreviewBarItem
    Friend WithEvents PrintPreviewBarItem5 As DevExpress.XtraPrinting.Preview.PrintPreviewBarItem
    Friend WithEvents PrintPreviewBarItem6 As DevExpress.XtraPrinting.Preview.PrintPreviewBarItem
    Friend WithEvents PrintPreviewBarItem7 As DevExpress.XtraPrinting.Preview.PrintPreviewBarItem
    Friend WithEvents PrintPreviewBarItem8 As DevExpress.XtraPrinting.Preview.PrintPreviewBarItem
    Friend WithEvents PrintPreviewBarItem9 As DevExpress.XtraPrinting.Preview.PrintPreviewBarItem
    Friend WithEvents PrintPreviewBarItem10 As DevExpress.XtraPrinting.Preview.PrintPreviewBarItem
    Friend WithEvents PrintPreviewBarItem11 As DevExpress.XtraPrinting.Preview.PrintPreviewBarItem
    Friend WithEvents PrintPreviewBarItem12 As DevExpress.XtraPrinting.Preview.PrintPreviewBarItem
    Friend WithEvents PrintPreviewBarItem13 As DevExpress.XtraPrinting.Preview.PrintPreviewBarItem
    Friend WithEvents PrintPreviewBarItem14 As DevExpress.XtraPrinting.Preview.PrintPreviewBarItem
    Friend WithEvents PrintPreviewBarItem15 As DevExpress.XtraPrinting.Preview.PrintPreviewBarItem
    ''' <summary>
    ''' ZoomBarEditItem1 is a bar edit item, so it shows nothing editable unless some repository
    ''' item has been set as its editor.
    ''' </summary>
    Friend WithEvents ZoomBarEditItem1 As DevExpress.XtraPrinting.Preview.ZoomBarEditItem
    ''' <summary>
    ''' A bar edit item has no editor of its own and draws through a repository item like this one,
    ''' so removing a repository item leaves its bar item without an editor.
    ''' </summary>
    Friend WithEvents PrintPreviewRepositoryItemComboBox1 As DevExpress.XtraPrinting.Preview.PrintPreviewRepositoryItemComboBox
    ''' <summary>
    ''' PrintPreviewBarItem16 through 26 continue the same numbered series; the suffix carries no
    ''' order or meaning that the code shows, so refer to each item by its field rather than by its
    ''' number.
    ''' </summary>
    Friend WithEvents PrintPreviewBarItem16 As DevExpress.XtraPrinting.Preview.PrintPreviewBarItem
    Friend WithEvents PrintPreviewBarItem17 As DevExpress.XtraPrinting.Preview.PrintPreviewBarItem
    Friend WithEvents PrintPreviewBarItem18 As DevExpress.XtraPrinting.Preview.PrintPreviewBarItem
    Friend WithEvents PrintPreviewBarItem19 As DevExpress.XtraPrinting.Preview.PrintPreviewBarItem
    Friend WithEvents PrintPreviewBarItem20 As DevExpress.XtraPrinting.Preview.PrintPreviewBarItem
    Friend WithEvents PrintPreviewBarItem21 As DevExpress.XtraPrinting.Preview.PrintPreviewBarItem
    Friend WithEvents PrintPreviewBarItem22 As DevExpress.XtraPrinting.Preview.PrintPreviewBarItem
    Friend WithEvents PrintPreviewBarItem23 As DevExpress.XtraPrinting.Preview.PrintPreviewBarItem
    Friend WithEvents PrintPreviewBarItem24 As DevExpress.XtraPrinting.Preview.PrintPreviewBarItem
    Friend WithEvents PrintPreviewBarItem25 As DevExpress.XtraPrinting.Preview.PrintPreviewBarItem
    Friend WithEvents PrintPreviewBarItem26 As DevExpress.XtraPrinting.Preview.PrintPreviewBarItem
    ''' <summary>
    ''' PreviewBar2 is a bar of the bar manager and appears only once it is docked into one of the
    ''' dock controls declared further down.
    ''' </summary>
    Friend WithEvents PreviewBar2 As DevExpress.XtraPrinting.Preview.PreviewBar
    Friend WithEvents PrintPreviewStaticItem1 As DevExpress.XtraPrinting.Preview.PrintPreviewStaticItem
    Friend WithEvents BarStaticItem1 As DevExpress.XtraBars.BarStaticItem
    ''' <summary>
    ''' The edit item supplies the slot on a bar, and a progress bar repository item is the kind of
    ''' editor that can render inside it.
    ''' </summary>
    Friend WithEvents ProgressBarEditItem1 As DevExpress.XtraPrinting.Preview.ProgressBarEditItem
    Friend WithEvents RepositoryItemProgressBar1 As DevExpress.XtraEditors.Repository.RepositoryItemProgressBar
    ''' <summary>
    ''' The order in which fields are declared has no effect on where items appear, because a bar's
    ''' item order comes from the links added to that bar.
    ''' </summary>
    Friend WithEvents PrintPreviewBarItem1 As DevExpress.XtraPrinting.Preview.PrintPreviewBarItem
    Friend WithEvents BarButtonItem1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents PrintPreviewStaticItem2 As DevExpress.XtraPrinting.Preview.PrintPreviewStaticItem
    ''' <summary>
    ''' PrintBarManager1 is a BarManager, and its bars can only be shown inside these four dock
    ''' controls. Each must stay on the form for the bar docked on that side to appear.
    ''' </summary>
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    ''' <summary>
    ''' A sub item shows a drop-down of the items linked into it, so removing a link hides the item
    ''' from that menu while its field still exists.
    ''' </summary>
    Friend WithEvents PrintPreviewSubItem1 As DevExpress.XtraPrinting.Preview.PrintPreviewSubItem
    Friend WithEvents PrintPreviewSubItem2 As DevExpress.XtraPrinting.Preview.PrintPreviewSubItem
    Friend WithEvents PrintPreviewSubItem4 As DevExpress.XtraPrinting.Preview.PrintPreviewSubItem
    Friend WithEvents PrintPreviewBarItem27 As DevExpress.XtraPrinting.Preview.PrintPreviewBarItem
    Friend WithEvents PrintPreviewBarItem28 As DevExpress.XtraPrinting.Preview.PrintPreviewBarItem
    ''' <summary>
    ''' BarToolbarsListItem1 builds its entries from the bars of its bar manager at run time, so the
    ''' list follows bars that are added or removed instead of being fixed here.
    ''' </summary>
    Friend WithEvents BarToolbarsListItem1 As DevExpress.XtraBars.BarToolbarsListItem
    Friend WithEvents PrintPreviewSubItem3 As DevExpress.XtraPrinting.Preview.PrintPreviewSubItem
    ''' <summary>
    ''' Each check item keeps a Checked state that toggles on click; items that share a non-zero
    ''' GroupIndex act as a group, where checking one clears the others.
    ''' </summary>
    Friend WithEvents PrintPreviewBarCheckItem1 As DevExpress.XtraPrinting.Preview.PrintPreviewBarCheckItem
    Friend WithEvents PrintPreviewBarCheckItem2 As DevExpress.XtraPrinting.Preview.PrintPreviewBarCheckItem
    Friend WithEvents PrintPreviewBarCheckItem3 As DevExpress.XtraPrinting.Preview.PrintPreviewBarCheckItem
    Friend WithEvents PrintPreviewBarCheckItem4 As DevExpress.XtraPrinting.Preview.PrintPreviewBarCheckItem
    Friend WithEvents PrintPreviewBarCheckItem5 As DevExpress.XtraPrinting.Preview.PrintPreviewBarCheckItem
    Friend WithEvents PrintPreviewBarCheckItem6 As DevExpress.XtraPrinting.Preview.PrintPreviewBarCheckItem
    Friend WithEvents PrintPreviewBarCheckItem7 As DevExpress.XtraPrinting.Preview.PrintPreviewBarCheckItem
    Friend WithEvents PrintPreviewBarCheckItem8 As DevExpress.XtraPrinting.Preview.PrintPreviewBarCheckItem
    Friend WithEvents PrintPreviewBarCheckItem9 As DevExpress.XtraPrinting.Preview.PrintPreviewBarCheckItem
    Friend WithEvents PrintPreviewBarCheckItem10 As DevExpress.XtraPrinting.Preview.PrintPreviewBarCheckItem
    Friend WithEvents PrintPreviewBarCheckItem11 As DevExpress.XtraPrinting.Preview.PrintPreviewBarCheckItem
    Friend WithEvents PrintPreviewBarCheckItem12 As DevExpress.XtraPrinting.Preview.PrintPreviewBarCheckItem
    Friend WithEvents PrintPreviewBarCheckItem13 As DevExpress.XtraPrinting.Preview.PrintPreviewBarCheckItem
    Friend WithEvents PrintPreviewBarCheckItem14 As DevExpress.XtraPrinting.Preview.PrintPreviewBarCheckItem
    Friend WithEvents PrintPreviewBarCheckItem15 As DevExpress.XtraPrinting.Preview.PrintPreviewBarCheckItem
    Friend WithEvents PrintPreviewBarCheckItem16 As DevExpress.XtraPrinting.Preview.PrintPreviewBarCheckItem
    Friend WithEvents PrintPreviewBarCheckItem17 As DevExpress.XtraPrinting.Preview.PrintPreviewBarCheckItem
    ''' <summary>
    ''' A nav bar item appears only through a link placed in a nav bar group, so declaring the field
    ''' alone puts nothing on screen.
    ''' </summary>
    Friend WithEvents NavBarItem6 As DevExpress.XtraNavBar.NavBarItem
    ''' <summary>
    ''' Controls placed on a tab page are hidden together with it whenever another page of the same
    ''' tab control is selected.
    ''' </summary>
    Friend WithEvents XtraTabPage4 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents PanelControl4 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    ''' <summary>
    ''' ComboBoxEdit4 has no selected entry until one is picked or assigned, so code reading its
    ''' EditValue must allow for Nothing.
    ''' </summary>
    Friend WithEvents ComboBoxEdit4 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents NavBarItem7 As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents NavBarItem8 As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents NavBarItem9 As DevExpress.XtraNavBar.NavBarItem
    ''' <summary>
    ''' Each chart control keeps its own series and diagram, so changing one chart leaves the other
    ''' untouched.
    ''' </summary>
    Friend WithEvents ChartControl1 As DevExpress.XtraCharts.ChartControl
    Friend WithEvents ChartControl2 As DevExpress.XtraCharts.ChartControl
    ''' <summary>
    ''' A DataColumn can belong to only one DataTable; adding DataColumn12 to a second table's
    ''' Columns throws ArgumentException unless it is first removed from its current table.
    ''' </summary>
    Friend WithEvents DataColumn12 As System.Data.DataColumn
    ''' <summary>
    ''' A grid column shows data only when its FieldName matches a field of the grid's data source
    ''' or it is set up as unbound; otherwise its cells stay empty.
    ''' </summary>
    Friend WithEvents colTax As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents SimpleButton3 As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' Each CheckEdit holds its own Checked value, and nothing in these declarations links the
    ''' three, so any rule that ties them together has to come from code.
    ''' </summary>
    Friend WithEvents CheckInvest As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CheckValue As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CheckProfit As DevExpress.XtraEditors.CheckEdit
    ''' <summary>
    ''' A CheckButton stays pressed after a click and reports this through Checked, whereas
    ''' SimpleButton2 and SimpleButton3 spring back after each click.
    ''' </summary>
    Friend WithEvents ShowHiddenButton As DevExpress.XtraEditors.CheckButton
    Friend WithEvents BarCheckItem2 As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents CheckEdit2 As DevExpress.XtraEditors.CheckEdit

    ''' <summary>
    ''' A class-level Dim declares a Private field, so these four fields are visible only inside
    ''' this class. They are not WithEvents, so no Handles clause can bind to them. Until code
    ''' assigns them, Loaded1 and Changed start as False and depotId and PieChartNr start as 0.
    ''' </summary>
    Dim Loaded1 As Boolean
    ''' <summary>
    ''' A Long holds 64-bit values, so narrowing depotId with CInt throws OverflowException once it
    ''' passes 2147483647, for example at 2147483648.
    ''' </summary>
    Dim depotId As Long
    Dim Changed As Boolean
    ''' <summary>
    ''' Integer covers -2147483648 to 2147483647; adding 1 to 2147483647 throws OverflowException
    ''' unless integer overflow checks are turned off for the project.
    ''' </summary>
    Dim PieChartNr As Integer
End Class
End Namespace
