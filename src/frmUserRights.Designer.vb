<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUserRights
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUserRights))
        Me.lbltitle = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.dgvUrights = New System.Windows.Forms.DataGridView()
        Me.Sr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MenuId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Sr1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Sr2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MainMenu = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SubMenu = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.All = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.UFormShow = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.UAddNew = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.UEdit = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.UView = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.UDelete = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.UShowReport = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.UPrintReport = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.cmbcmpname = New System.Windows.Forms.ComboBox()
        Me.lblcmpname = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.lblno = New System.Windows.Forms.Label()
        Me.Text2 = New System.Windows.Forms.TextBox()
        Me.lblyes = New System.Windows.Forms.Label()
        Me.Text1 = New System.Windows.Forms.TextBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.btnexit1 = New System.Windows.Forms.Button()
        Me.btnsave1 = New System.Windows.Forms.Button()
        Me.chkRights = New System.Windows.Forms.CheckedListBox()
        Me.cmbusername = New System.Windows.Forms.ComboBox()
        Me.lblusername = New System.Windows.Forms.Label()
        Me.lblType = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        CType(Me.dgvUrights, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbltitle
        '
        Me.lbltitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbltitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltitle.ForeColor = System.Drawing.Color.Navy
        Me.lbltitle.Location = New System.Drawing.Point(-7, 1)
        Me.lbltitle.Name = "lbltitle"
        Me.lbltitle.Size = New System.Drawing.Size(820, 28)
        Me.lbltitle.TabIndex = 2
        Me.lbltitle.Text = "USER RIGHTS"
        Me.lbltitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.dgvUrights)
        Me.Panel1.Controls.Add(Me.cmbcmpname)
        Me.Panel1.Controls.Add(Me.lblcmpname)
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.chkRights)
        Me.Panel1.Controls.Add(Me.cmbusername)
        Me.Panel1.Controls.Add(Me.lblusername)
        Me.Panel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel1.Location = New System.Drawing.Point(3, 32)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(810, 427)
        Me.Panel1.TabIndex = 3
        '
        'dgvUrights
        '
        Me.dgvUrights.AllowUserToAddRows = False
        Me.dgvUrights.AllowUserToDeleteRows = False
        Me.dgvUrights.AllowUserToResizeRows = False
        Me.dgvUrights.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvUrights.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Sr, Me.MenuId, Me.Sr1, Me.Sr2, Me.MainMenu, Me.SubMenu, Me.All, Me.UFormShow, Me.UAddNew, Me.UEdit, Me.UView, Me.UDelete, Me.UShowReport, Me.UPrintReport})
        Me.dgvUrights.Location = New System.Drawing.Point(5, 182)
        Me.dgvUrights.Name = "dgvUrights"
        Me.dgvUrights.ReadOnly = True
        Me.dgvUrights.RowHeadersVisible = False
        Me.dgvUrights.Size = New System.Drawing.Size(800, 239)
        Me.dgvUrights.TabIndex = 6573
        '
        'Sr
        '
        Me.Sr.HeaderText = "Sr"
        Me.Sr.Name = "Sr"
        Me.Sr.ReadOnly = True
        Me.Sr.Width = 30
        '
        'MenuId
        '
        Me.MenuId.HeaderText = "MenuId"
        Me.MenuId.Name = "MenuId"
        Me.MenuId.ReadOnly = True
        Me.MenuId.Visible = False
        '
        'Sr1
        '
        Me.Sr1.HeaderText = "Sr1"
        Me.Sr1.Name = "Sr1"
        Me.Sr1.ReadOnly = True
        Me.Sr1.Visible = False
        '
        'Sr2
        '
        Me.Sr2.HeaderText = "Sr2"
        Me.Sr2.Name = "Sr2"
        Me.Sr2.ReadOnly = True
        Me.Sr2.Visible = False
        '
        'MainMenu
        '
        Me.MainMenu.HeaderText = "Main Menu"
        Me.MainMenu.Name = "MainMenu"
        Me.MainMenu.ReadOnly = True
        Me.MainMenu.Width = 150
        '
        'SubMenu
        '
        Me.SubMenu.HeaderText = "Sub Menu"
        Me.SubMenu.Name = "SubMenu"
        Me.SubMenu.ReadOnly = True
        Me.SubMenu.Width = 200
        '
        'All
        '
        Me.All.HeaderText = "All"
        Me.All.Name = "All"
        Me.All.ReadOnly = True
        Me.All.Width = 50
        '
        'UFormShow
        '
        Me.UFormShow.HeaderText = "Form"
        Me.UFormShow.Name = "UFormShow"
        Me.UFormShow.ReadOnly = True
        Me.UFormShow.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.UFormShow.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.UFormShow.Width = 50
        '
        'UAddNew
        '
        Me.UAddNew.HeaderText = "Add"
        Me.UAddNew.Name = "UAddNew"
        Me.UAddNew.ReadOnly = True
        Me.UAddNew.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.UAddNew.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.UAddNew.Width = 50
        '
        'UEdit
        '
        Me.UEdit.HeaderText = "Edit"
        Me.UEdit.Name = "UEdit"
        Me.UEdit.ReadOnly = True
        Me.UEdit.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.UEdit.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.UEdit.Width = 50
        '
        'UView
        '
        Me.UView.HeaderText = "View"
        Me.UView.Name = "UView"
        Me.UView.ReadOnly = True
        Me.UView.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.UView.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.UView.Width = 50
        '
        'UDelete
        '
        Me.UDelete.HeaderText = "Delete"
        Me.UDelete.Name = "UDelete"
        Me.UDelete.ReadOnly = True
        Me.UDelete.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.UDelete.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.UDelete.Width = 50
        '
        'UShowReport
        '
        Me.UShowReport.HeaderText = "Show"
        Me.UShowReport.Name = "UShowReport"
        Me.UShowReport.ReadOnly = True
        Me.UShowReport.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.UShowReport.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.UShowReport.Width = 50
        '
        'UPrintReport
        '
        Me.UPrintReport.HeaderText = "Print"
        Me.UPrintReport.Name = "UPrintReport"
        Me.UPrintReport.ReadOnly = True
        Me.UPrintReport.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.UPrintReport.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.UPrintReport.Width = 50
        '
        'cmbcmpname
        '
        Me.cmbcmpname.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbcmpname.FormattingEnabled = True
        Me.cmbcmpname.Location = New System.Drawing.Point(663, 41)
        Me.cmbcmpname.Name = "cmbcmpname"
        Me.cmbcmpname.Size = New System.Drawing.Size(173, 24)
        Me.cmbcmpname.TabIndex = 6572
        Me.cmbcmpname.Visible = False
        '
        'lblcmpname
        '
        Me.lblcmpname.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcmpname.Location = New System.Drawing.Point(529, 41)
        Me.lblcmpname.Name = "lblcmpname"
        Me.lblcmpname.Size = New System.Drawing.Size(128, 21)
        Me.lblcmpname.TabIndex = 6571
        Me.lblcmpname.Text = "Company Name"
        Me.lblcmpname.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblcmpname.Visible = False
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.lblno)
        Me.Panel3.Controls.Add(Me.Text2)
        Me.Panel3.Controls.Add(Me.lblyes)
        Me.Panel3.Controls.Add(Me.Text1)
        Me.Panel3.Location = New System.Drawing.Point(8, 139)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(173, 37)
        Me.Panel3.TabIndex = 6567
        '
        'lblno
        '
        Me.lblno.AutoSize = True
        Me.lblno.Location = New System.Drawing.Point(142, 9)
        Me.lblno.Name = "lblno"
        Me.lblno.Size = New System.Drawing.Size(28, 16)
        Me.lblno.TabIndex = 3
        Me.lblno.Text = "NO"
        '
        'Text2
        '
        Me.Text2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Text2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Text2.Location = New System.Drawing.Point(104, 6)
        Me.Text2.Name = "Text2"
        Me.Text2.Size = New System.Drawing.Size(31, 22)
        Me.Text2.TabIndex = 2
        '
        'lblyes
        '
        Me.lblyes.AutoSize = True
        Me.lblyes.Location = New System.Drawing.Point(46, 9)
        Me.lblyes.Name = "lblyes"
        Me.lblyes.Size = New System.Drawing.Size(35, 16)
        Me.lblyes.TabIndex = 1
        Me.lblyes.Text = "YES"
        '
        'Text1
        '
        Me.Text1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Text1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Text1.Location = New System.Drawing.Point(8, 6)
        Me.Text1.Name = "Text1"
        Me.Text1.Size = New System.Drawing.Size(31, 22)
        Me.Text1.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.btnexit1)
        Me.Panel2.Controls.Add(Me.btnsave1)
        Me.Panel2.Location = New System.Drawing.Point(187, 138)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(173, 38)
        Me.Panel2.TabIndex = 6566
        '
        'btnexit1
        '
        Me.btnexit1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnexit1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnexit1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnexit1.Location = New System.Drawing.Point(88, 5)
        Me.btnexit1.Name = "btnexit1"
        Me.btnexit1.Size = New System.Drawing.Size(77, 25)
        Me.btnexit1.TabIndex = 66
        Me.btnexit1.Text = "E &X I T"
        Me.btnexit1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnexit1.UseVisualStyleBackColor = True
        '
        'btnsave1
        '
        Me.btnsave1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnsave1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnsave1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnsave1.Location = New System.Drawing.Point(6, 5)
        Me.btnsave1.Name = "btnsave1"
        Me.btnsave1.Size = New System.Drawing.Size(77, 25)
        Me.btnsave1.TabIndex = 999
        Me.btnsave1.Text = "&S A V E"
        Me.btnsave1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnsave1.UseVisualStyleBackColor = True
        '
        'chkRights
        '
        Me.chkRights.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.chkRights.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRights.FormattingEnabled = True
        Me.chkRights.Items.AddRange(New Object() {"Form        -  Enable Form ", "Add          -  Add New Entry ", "Edit          -  Edit Entry ", "View         - View Entry", "Delete      - Delete Entry", "Show        - Show Report / Document", "Print         - Print Report / Document", "No Rights", "All Rights"})
        Me.chkRights.Location = New System.Drawing.Point(366, 3)
        Me.chkRights.Name = "chkRights"
        Me.chkRights.Size = New System.Drawing.Size(281, 172)
        Me.chkRights.TabIndex = 2
        '
        'cmbusername
        '
        Me.cmbusername.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbusername.FormattingEnabled = True
        Me.cmbusername.Location = New System.Drawing.Point(142, 3)
        Me.cmbusername.Name = "cmbusername"
        Me.cmbusername.Size = New System.Drawing.Size(218, 24)
        Me.cmbusername.TabIndex = 1
        '
        'lblusername
        '
        Me.lblusername.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblusername.Location = New System.Drawing.Point(37, 6)
        Me.lblusername.Name = "lblusername"
        Me.lblusername.Size = New System.Drawing.Size(100, 21)
        Me.lblusername.TabIndex = 0
        Me.lblusername.Text = "User Name "
        Me.lblusername.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblType
        '
        Me.lblType.AutoSize = True
        Me.lblType.BackColor = System.Drawing.SystemColors.Control
        Me.lblType.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblType.ForeColor = System.Drawing.Color.Navy
        Me.lblType.Location = New System.Drawing.Point(659, 7)
        Me.lblType.Name = "lblType"
        Me.lblType.Size = New System.Drawing.Size(59, 20)
        Me.lblType.TabIndex = 508
        Me.lblType.Text = "Admin"
        '
        'frmUserRights
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(816, 462)
        Me.Controls.Add(Me.lblType)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lbltitle)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmUserRights"
        Me.Panel1.ResumeLayout(False)
        CType(Me.dgvUrights, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbltitle As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblType As System.Windows.Forms.Label
    Friend WithEvents lblusername As System.Windows.Forms.Label
    Friend WithEvents cmbusername As System.Windows.Forms.ComboBox
    Friend WithEvents chkRights As System.Windows.Forms.CheckedListBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btnexit1 As System.Windows.Forms.Button
    Friend WithEvents btnsave1 As System.Windows.Forms.Button
    Friend WithEvents Text1 As System.Windows.Forms.TextBox
    Friend WithEvents lblno As System.Windows.Forms.Label
    Friend WithEvents Text2 As System.Windows.Forms.TextBox
    Friend WithEvents lblyes As System.Windows.Forms.Label
    Friend WithEvents cmbcmpname As System.Windows.Forms.ComboBox
    Friend WithEvents lblcmpname As System.Windows.Forms.Label
    Friend WithEvents dgvUrights As System.Windows.Forms.DataGridView
    Friend WithEvents Sr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MenuId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Sr1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Sr2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MainMenu As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SubMenu As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents All As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents UFormShow As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents UAddNew As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents UEdit As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents UView As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents UDelete As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents UShowReport As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents UPrintReport As System.Windows.Forms.DataGridViewCheckBoxColumn
End Class
