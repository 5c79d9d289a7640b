<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRateMaster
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRateMaster))
        Me.panel1 = New System.Windows.Forms.Panel()
        Me.dgv1 = New System.Windows.Forms.DataGridView()
        Me.txtSearchProfileName = New System.Windows.Forms.TextBox()
        Me.lblSearch = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.chkReferencewise = New System.Windows.Forms.CheckBox()
        Me.gridReference = New gridtxt1()
        Me.btnRemove = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.panel1.SuspendLayout()
        CType(Me.dgv1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'panel1
        '
        Me.panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panel1.Controls.Add(Me.dgv1)
        Me.panel1.Location = New System.Drawing.Point(3, 34)
        Me.panel1.Name = "panel1"
        Me.panel1.Size = New System.Drawing.Size(996, 530)
        Me.panel1.TabIndex = 20
        '
        'dgv1
        '
        Me.dgv1.BackgroundColor = System.Drawing.Color.White
        Me.dgv1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv1.Location = New System.Drawing.Point(3, 3)
        Me.dgv1.Name = "dgv1"
        Me.dgv1.Size = New System.Drawing.Size(987, 521)
        Me.dgv1.TabIndex = 2
        '
        'txtSearchProfileName
        '
        Me.txtSearchProfileName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSearchProfileName.Location = New System.Drawing.Point(71, 6)
        Me.txtSearchProfileName.Name = "txtSearchProfileName"
        Me.txtSearchProfileName.Size = New System.Drawing.Size(235, 20)
        Me.txtSearchProfileName.TabIndex = 61
        '
        'lblSearch
        '
        Me.lblSearch.AutoSize = True
        Me.lblSearch.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblSearch.ForeColor = System.Drawing.Color.Navy
        Me.lblSearch.Location = New System.Drawing.Point(3, 10)
        Me.lblSearch.Name = "lblSearch"
        Me.lblSearch.Size = New System.Drawing.Size(47, 13)
        Me.lblSearch.TabIndex = 62
        Me.lblSearch.Text = "Search"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(54, 10)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(11, 13)
        Me.Label4.TabIndex = 63
        Me.Label4.Text = ":"
        '
        'btnSave
        '
        Me.btnSave.BackgroundImage = CType(resources.GetObject("btnSave.BackgroundImage"), System.Drawing.Image)
        Me.btnSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Location = New System.Drawing.Point(429, 566)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(78, 29)
        Me.btnSave.TabIndex = 21
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.BackgroundImage = CType(resources.GetObject("btnClose.BackgroundImage"), System.Drawing.Image)
        Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(514, 566)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(78, 29)
        Me.btnClose.TabIndex = 11
        Me.btnClose.Text = "&Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'chkReferencewise
        '
        Me.chkReferencewise.AutoSize = True
        Me.chkReferencewise.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chkReferencewise.ForeColor = System.Drawing.Color.Navy
        Me.chkReferencewise.Location = New System.Drawing.Point(311, 8)
        Me.chkReferencewise.Name = "chkReferencewise"
        Me.chkReferencewise.Size = New System.Drawing.Size(179, 17)
        Me.chkReferencewise.TabIndex = 64
        Me.chkReferencewise.Text = "Referencewise Commission"
        Me.chkReferencewise.UseVisualStyleBackColor = True
        '
        'gridReference
        '
        Me.gridReference.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.gridReference.CheckValue = False
        Me.gridReference.DbQuery = "Select DoctorId,DoctorName From MstDoctor Where IsActive=True"
        Me.gridReference.HelpFrm = Nothing
        Me.gridReference.Location = New System.Drawing.Point(506, 5)
        Me.gridReference.Name = "gridReference"
        Me.gridReference.Size = New System.Drawing.Size(237, 22)
        Me.gridReference.TabIndex = 124
        Me.gridReference.TabNm = Nothing
        Me.gridReference.TxtBkCo = System.Drawing.Color.Empty
        Me.gridReference.TxtSeBkCo = System.Drawing.Color.Empty
        Me.gridReference.Visible = False
        '
        'btnRemove
        '
        Me.btnRemove.Location = New System.Drawing.Point(854, 7)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(75, 23)
        Me.btnRemove.TabIndex = 125
        Me.btnRemove.Text = "Remove Reference Commission"
        Me.btnRemove.UseVisualStyleBackColor = True
        Me.btnRemove.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(491, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(11, 13)
        Me.Label1.TabIndex = 126
        Me.Label1.Text = ":"
        '
        'frmRateMaster
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1002, 596)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnRemove)
        Me.Controls.Add(Me.gridReference)
        Me.Controls.Add(Me.chkReferencewise)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblSearch)
        Me.Controls.Add(Me.txtSearchProfileName)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.panel1)
        Me.Controls.Add(Me.btnClose)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmRateMaster"
        Me.Text = "Rate Master"
        Me.panel1.ResumeLayout(False)
        CType(Me.dgv1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtSearchProfileName As System.Windows.Forms.TextBox
    Private WithEvents btnClose As System.Windows.Forms.Button
    Private WithEvents dgv1 As System.Windows.Forms.DataGridView
    Private WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents lblSearch As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents chkReferencewise As System.Windows.Forms.CheckBox
    Friend WithEvents gridReference As gridtxt1
    Friend WithEvents btnRemove As Button
    Friend WithEvents Label1 As Label
End Class
