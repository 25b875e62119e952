Namespace QC3x
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ServerTest
    Inherits DevExpress.XtraEditors.XtraForm

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ServerTest))
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.ProgressBarControl1 = New DevExpress.XtraEditors.ProgressBarControl()
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.Id = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Server = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Kurs = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Open1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.High = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Low = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Close1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Volume = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Status = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.ProgressBarControl1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Location = New System.Drawing.Point(480, 265)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(75, 23)
        Me.SimpleButton1.TabIndex = 0
        Me.SimpleButton1.Text = "ok"
        '
        'ProgressBarControl1
        '
        Me.ProgressBarControl1.Location = New System.Drawing.Point(12, 220)
        Me.ProgressBarControl1.Name = "ProgressBarControl1"
        Me.ProgressBarControl1.Size = New System.Drawing.Size(451, 23)
        Me.ProgressBarControl1.TabIndex = 1
        '
        'GridControl1
        '
        Me.GridControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GridControl1.Location = New System.Drawing.Point(0, 0)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(576, 200)
        Me.GridControl1.TabIndex = 2
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Id, Me.Server, Me.Kurs, Me.Volume, Me.Open1, Me.High, Me.Low, Me.Close1, Me.Status})
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsCustomization.AllowColumnMoving = False
        Me.GridView1.OptionsCustomization.AllowGroup = False
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'Id
        '
        Me.Id.Caption = "Id"
        Me.Id.FieldName = "Id"
        Me.Id.Name = "Id"
        Me.Id.Visible = True
        Me.Id.VisibleIndex = 0
        Me.Id.Width = 30
        '
        'Server
        '
        Me.Server.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Server.AppearanceHeader.Options.UseFont = True
        Me.Server.AppearanceHeader.Options.UseTextOptions = True
        Me.Server.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.Server.Caption = "Server"
        Me.Server.FieldName = "Server"
        Me.Server.Name = "Server"
        Me.Server.Visible = True
        Me.Server.VisibleIndex = 1
        Me.Server.Width = 102
        '
        'Kurs
        '
        Me.Kurs.AppearanceCell.Options.UseTextOptions = True
        Me.Kurs.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.Kurs.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Kurs.AppearanceHeader.Options.UseFont = True
        Me.Kurs.AppearanceHeader.Options.UseTextOptions = True
        Me.Kurs.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.Kurs.Caption = "Kurs"
        Me.Kurs.Name = "Kurs"
        Me.Kurs.Visible = True
        Me.Kurs.VisibleIndex = 2
        Me.Kurs.Width = 102
        '
        'Open1
        '
        Me.Open1.AppearanceCell.Options.UseTextOptions = True
        Me.Open1.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.Open1.AppearanceHeader.Options.UseTextOptions = True
        Me.Open1.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.Open1.Caption = "Open"
        Me.Open1.Name = "Open1"
        Me.Open1.Visible = True
        Me.Open1.VisibleIndex = 4
        '
        'High
        '
        Me.High.AppearanceCell.Options.UseTextOptions = True
        Me.High.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.High.AppearanceHeader.Options.UseTextOptions = True
        Me.High.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.High.Caption = "High"
        Me.High.Name = "High"
        Me.High.Visible = True
        Me.High.VisibleIndex = 5
        '
        'Low
        '
        Me.Low.AppearanceCell.Options.UseTextOptions = True
        Me.Low.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.Low.AppearanceHeader.Options.UseTextOptions = True
        Me.Low.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.Low.Caption = "Low"
        Me.Low.Name = "Low"
        Me.Low.Visible = True
        Me.Low.VisibleIndex = 6
        '
        'Close1
        '
        Me.Close1.AppearanceCell.Options.UseTextOptions = True
        Me.Close1.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.Close1.AppearanceHeader.Options.UseTextOptions = True
        Me.Close1.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.Close1.Caption = "Close"
        Me.Close1.Name = "Close1"
        Me.Close1.Visible = True
        Me.Close1.VisibleIndex = 7
        '
        'Volume
        '
        Me.Volume.AppearanceHeader.Options.UseTextOptions = True
        Me.Volume.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.Volume.Caption = "Volume"
        Me.Volume.Name = "Volume"
        Me.Volume.Visible = True
        Me.Volume.VisibleIndex = 3
        '
        'Status
        '
        Me.Status.AppearanceCell.Options.UseTextOptions = True
        Me.Status.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.Status.AppearanceHeader.Options.UseTextOptions = True
        Me.Status.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.Status.Caption = "Status"
        Me.Status.Name = "Status"
        Me.Status.Visible = True
        Me.Status.VisibleIndex = 8
        Me.Status.Width = 102
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Location = New System.Drawing.Point(480, 220)
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(75, 23)
        Me.SimpleButton2.TabIndex = 3
        Me.SimpleButton2.Text = "Abbruch"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 250)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Label1"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(13, 270)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(38, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Label2"
        '
        'SimpleButton3
        '
        Me.SimpleButton3.Location = New System.Drawing.Point(311, 265)
        Me.SimpleButton3.Name = "SimpleButton3"
        Me.SimpleButton3.Size = New System.Drawing.Size(152, 23)
        Me.SimpleButton3.TabIndex = 6
        Me.SimpleButton3.Text = "ok"
        '
        'ServerTest
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(576, 313)
        Me.Controls.Add(Me.SimpleButton3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.SimpleButton2)
        Me.Controls.Add(Me.GridControl1)
        Me.Controls.Add(Me.ProgressBarControl1)
        Me.Controls.Add(Me.SimpleButton1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.IconOptions.Icon = CType(resources.GetObject("ServerTest.IconOptions.Icon"), System.Drawing.Icon)
        Me.Name = "ServerTest"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ServerTest"
        CType(Me.ProgressBarControl1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ProgressBarControl1 As DevExpress.XtraEditors.ProgressBarControl
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents Server As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Kurs As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Status As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Id As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents SimpleButton3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Volume As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Open1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents High As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Low As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Close1 As DevExpress.XtraGrid.Columns.GridColumn
End Class
End Namespace
