<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProfileNoteMaster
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblmode = New System.Windows.Forms.Label
        Me.lbltitle = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.lblProfileNoteId = New System.Windows.Forms.Label
        Me.txtId = New System.Windows.Forms.TextBox
        Me.lblProfileNoteName = New System.Windows.Forms.Label
        Me.txtProfileNoteName = New System.Windows.Forms.TextBox
        Me.lblProfileNoteDesc = New System.Windows.Forms.Label
        Me.rtbProfileNoteDesc = New System.Windows.Forms.RichTextBox
        Me.btnNew = New System.Windows.Forms.Button
        Me.btnsave = New System.Windows.Forms.Button
        Me.btnSearch = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        Me.dgv1 = New System.Windows.Forms.DataGridView
        Me.Panel2.SuspendLayout()
        CType(Me.dgv1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblmode
        '
        Me.lblmode.AutoSize = True
        Me.lblmode.Location = New System.Drawing.Point(384, 9)
        Me.lblmode.Name = "lblmode"
        Me.lblmode.Text = "INS"
        Me.lblmode.Visible = False
        '
        'lbltitle
        '
        Me.lbltitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lbltitle.ForeColor = System.Drawing.Color.Navy
        Me.lbltitle.Location = New System.Drawing.Point(0, 0)
        Me.lbltitle.Name = "lbltitle"
        Me.lbltitle.Size = New System.Drawing.Size(421, 30)
        Me.lbltitle.Text = "Profile Note Master"
        Me.lbltitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.lblProfileNoteId)
        Me.Panel2.Controls.Add(Me.txtId)
        Me.Panel2.Controls.Add(Me.lblProfileNoteName)
        Me.Panel2.Controls.Add(Me.txtProfileNoteName)
        Me.Panel2.Controls.Add(Me.lblProfileNoteDesc)
        Me.Panel2.Controls.Add(Me.rtbProfileNoteDesc)
        Me.Panel2.Controls.Add(Me.btnNew)
        Me.Panel2.Controls.Add(Me.btnsave)
        Me.Panel2.Controls.Add(Me.btnSearch)
        Me.Panel2.Controls.Add(Me.btnDelete)
        Me.Panel2.Controls.Add(Me.btnExit)
        Me.Panel2.Location = New System.Drawing.Point(5, 35)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(410, 325)
        '
        'lblProfileNoteId
        '
        Me.lblProfileNoteId.AutoSize = True
        Me.lblProfileNoteId.Location = New System.Drawing.Point(34, 21)
        Me.lblProfileNoteId.Name = "lblProfileNoteId"
        Me.lblProfileNoteId.Text = "Note Id"
        '
        'txtId
        '
        Me.txtId.Location = New System.Drawing.Point(146, 17)
        Me.txtId.Name = "txtId"
        Me.txtId.ReadOnly = True
        Me.txtId.Size = New System.Drawing.Size(76, 20)
        Me.txtId.TabStop = False
        '
        'lblProfileNoteName
        '
        Me.lblProfileNoteName.AutoSize = True
        Me.lblProfileNoteName.Location = New System.Drawing.Point(34, 51)
        Me.lblProfileNoteName.Name = "lblProfileNoteName"
        Me.lblProfileNoteName.Text = "Note Name"
        '
        'txtProfileNoteName
        '
        Me.txtProfileNoteName.Location = New System.Drawing.Point(146, 47)
        Me.txtProfileNoteName.Name = "txtProfileNoteName"
        Me.txtProfileNoteName.Size = New System.Drawing.Size(250, 20)
        Me.txtProfileNoteName.TabIndex = 0
        '
        'lblProfileNoteDesc
        '
        Me.lblProfileNoteDesc.AutoSize = True
        Me.lblProfileNoteDesc.Location = New System.Drawing.Point(34, 80)
        Me.lblProfileNoteDesc.Name = "lblProfileNoteDesc"
        Me.lblProfileNoteDesc.Text = "Note"
        '
        'rtbProfileNoteDesc
        '
        Me.rtbProfileNoteDesc.Location = New System.Drawing.Point(146, 76)
        Me.rtbProfileNoteDesc.Name = "rtbProfileNoteDesc"
        Me.rtbProfileNoteDesc.Size = New System.Drawing.Size(250, 200)
        Me.rtbProfileNoteDesc.TabIndex = 1
        Me.rtbProfileNoteDesc.Text = ""
        '
        'btnNew
        '
        Me.btnNew.Location = New System.Drawing.Point(37, 285)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(66, 29)
        Me.btnNew.TabIndex = 3
        Me.btnNew.Text = "&NEW"
        '
        'btnsave
        '
        Me.btnsave.Location = New System.Drawing.Point(102, 285)
        Me.btnsave.Name = "btnsave"
        Me.btnsave.Size = New System.Drawing.Size(66, 29)
        Me.btnsave.TabIndex = 2
        Me.btnsave.Text = "&SAVE"
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(167, 285)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(66, 29)
        Me.btnSearch.TabIndex = 4
        Me.btnSearch.Text = "S&EARCH"
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(232, 285)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(66, 29)
        Me.btnDelete.TabIndex = 5
        Me.btnDelete.Text = "&DELETE"
        '
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(297, 285)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(66, 29)
        Me.btnExit.TabIndex = 6
        Me.btnExit.Text = "E&XIT"
        '
        'dgv1
        '
        Me.dgv1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv1.Location = New System.Drawing.Point(5, 366)
        Me.dgv1.Name = "dgv1"
        Me.dgv1.Size = New System.Drawing.Size(410, 200)
        Me.dgv1.TabIndex = 1
        '
        'frmProfileNoteMaster
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = My.MySettings.Default.Color
        Me.ClientSize = New System.Drawing.Size(420, 572)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.dgv1)
        Me.Controls.Add(Me.lblmode)
        Me.Controls.Add(Me.lbltitle)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmProfileNoteMaster"
        Me.Text = "Profile Note Master"
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.dgv1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents lblmode As System.Windows.Forms.Label
    Private WithEvents lbltitle As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Private WithEvents lblProfileNoteId As System.Windows.Forms.Label
    Private WithEvents txtId As System.Windows.Forms.TextBox
    Private WithEvents lblProfileNoteName As System.Windows.Forms.Label
    Private WithEvents txtProfileNoteName As System.Windows.Forms.TextBox
    Private WithEvents lblProfileNoteDesc As System.Windows.Forms.Label
    Friend WithEvents rtbProfileNoteDesc As System.Windows.Forms.RichTextBox
    Private WithEvents btnNew As System.Windows.Forms.Button
    Private WithEvents btnsave As System.Windows.Forms.Button
    Private WithEvents btnSearch As System.Windows.Forms.Button
    Private WithEvents btnDelete As System.Windows.Forms.Button
    Private WithEvents btnExit As System.Windows.Forms.Button
    Private WithEvents dgv1 As System.Windows.Forms.DataGridView
End Class
