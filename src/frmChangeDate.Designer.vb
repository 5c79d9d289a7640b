<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmChangeDate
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmChangeDate))
        Me.lblSystemDate = New System.Windows.Forms.Label()
        Me.dtpSystemDate = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnSystemDate = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblSystemDate
        '
        Me.lblSystemDate.AutoSize = True
        Me.lblSystemDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSystemDate.ForeColor = System.Drawing.Color.Maroon
        Me.lblSystemDate.Location = New System.Drawing.Point(12, 105)
        Me.lblSystemDate.Name = "lblSystemDate"
        Me.lblSystemDate.Size = New System.Drawing.Size(93, 18)
        Me.lblSystemDate.TabIndex = 0
        Me.lblSystemDate.Text = "System Date"
        '
        'dtpSystemDate
        '
        Me.dtpSystemDate.CustomFormat = "dd/MM/yyyy"
        Me.dtpSystemDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpSystemDate.Location = New System.Drawing.Point(129, 104)
        Me.dtpSystemDate.Name = "dtpSystemDate"
        Me.dtpSystemDate.Size = New System.Drawing.Size(86, 20)
        Me.dtpSystemDate.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Maroon
        Me.Label1.Location = New System.Drawing.Point(111, 105)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(12, 18)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = ":"
        '
        'btnSystemDate
        '
        Me.btnSystemDate.Location = New System.Drawing.Point(222, 103)
        Me.btnSystemDate.Name = "btnSystemDate"
        Me.btnSystemDate.Size = New System.Drawing.Size(48, 23)
        Me.btnSystemDate.TabIndex = 3
        Me.btnSystemDate.Text = "Set"
        Me.btnSystemDate.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(114, 157)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(75, 23)
        Me.btnExit.TabIndex = 4
        Me.btnExit.Text = "Exit"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'frmChangeDate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(292, 266)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnSystemDate)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dtpSystemDate)
        Me.Controls.Add(Me.lblSystemDate)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmChangeDate"
        Me.Text = "Change System Date"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblSystemDate As System.Windows.Forms.Label
    Friend WithEvents dtpSystemDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnSystemDate As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
End Class
