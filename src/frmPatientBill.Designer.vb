<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPatientBill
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPatientBill))
        Me.crvPatientBill = New CrystalDecisions.Windows.Forms.CrystalReportViewer
        Me.SuspendLayout()
        '
        'crvPatientBill
        '
        Me.crvPatientBill.ActiveViewIndex = -1
        Me.crvPatientBill.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.crvPatientBill.DisplayGroupTree = False
        Me.crvPatientBill.Dock = System.Windows.Forms.DockStyle.Fill
        Me.crvPatientBill.Location = New System.Drawing.Point(0, 0)
        Me.crvPatientBill.Name = "crvPatientBill"
        Me.crvPatientBill.SelectionFormula = ""
        Me.crvPatientBill.ShowGroupTreeButton = False
        Me.crvPatientBill.Size = New System.Drawing.Size(678, 393)
        Me.crvPatientBill.TabIndex = 0
        Me.crvPatientBill.ViewTimeSelectionFormula = ""
        '
        'frmPatientBill
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(678, 393)
        Me.Controls.Add(Me.crvPatientBill)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmPatientBill"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents crvPatientBill As CrystalDecisions.Windows.Forms.CrystalReportViewer
End Class
