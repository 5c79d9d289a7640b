<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRDLC
    Inherits System.Windows.Forms.Form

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
        Me.rv = New Microsoft.Reporting.WinForms.ReportViewer()
        Me.SuspendLayout()
        '
        'rv
        '
        Me.rv.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rv.Location = New System.Drawing.Point(0, 0)
        Me.rv.Name = "rv"
        Me.rv.Size = New System.Drawing.Size(485, 262)
        Me.rv.TabIndex = 0
        '
        'frmRDLC
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(485, 262)
        Me.Controls.Add(Me.rv)
        Me.Name = "frmRDLC"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents rv As Microsoft.Reporting.WinForms.ReportViewer
End Class
