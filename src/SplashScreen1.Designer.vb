Namespace QC3x
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SplashScreen1
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Version = New DevExpress.XtraEditors.LabelControl()
        Me.Status = New DevExpress.XtraEditors.LabelControl()
        Me.Prog = New DevExpress.XtraEditors.ProgressBarControl()
        CType(Me.Prog.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Version
        '
        Me.Version.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Version.Location = New System.Drawing.Point(20, 20)
        Me.Version.Name = "Version"
        Me.Version.Size = New System.Drawing.Size(360, 24)
        Me.Version.TabIndex = 0
        Me.Version.Text = "Version"
        '
        'Status
        '
        Me.Status.Location = New System.Drawing.Point(20, 60)
        Me.Status.Name = "Status"
        Me.Status.Size = New System.Drawing.Size(360, 16)
        Me.Status.TabIndex = 1
        Me.Status.Text = ""
        '
        'Prog
        '
        Me.Prog.Location = New System.Drawing.Point(20, 90)
        Me.Prog.Name = "Prog"
        Me.Prog.Size = New System.Drawing.Size(360, 18)
        Me.Prog.TabIndex = 2
        '
        'SplashScreen1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(400, 130)
        Me.Controls.Add(Me.Prog)
        Me.Controls.Add(Me.Status)
        Me.Controls.Add(Me.Version)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "SplashScreen1"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SplashScreen1"
        Me.TopMost = True
        CType(Me.Prog.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Version As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Status As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Prog As DevExpress.XtraEditors.ProgressBarControl
End Class
End Namespace
