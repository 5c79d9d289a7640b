Partial Class frmPatientReportSetting
    Inherits System.Windows.Forms.Form

    Friend WithEvents btnDPhone As System.Windows.Forms.Button
    Friend WithEvents cmbAPhone As System.Windows.Forms.ComboBox
    Friend WithEvents lblPhone As System.Windows.Forms.Label
    Friend WithEvents txtSPhone As System.Windows.Forms.TextBox

    Friend WithEvents txtNPhone As System.Windows.Forms.TextBox
    Friend WithEvents txtCPhone As System.Windows.Forms.TextBox
    Friend WithEvents chkIPhone As System.Windows.Forms.CheckBox
    Friend WithEvents chkUPhone As System.Windows.Forms.CheckBox
    Friend WithEvents chkBPhone As System.Windows.Forms.CheckBox
    Friend WithEvents chkPhone As System.Windows.Forms.CheckBox
    Friend WithEvents chkAddress As System.Windows.Forms.CheckBox
    Friend WithEvents chkLabName As System.Windows.Forms.CheckBox
    Friend WithEvents lblReportFormat As System.Windows.Forms.Label
    Friend WithEvents cmbFormat As System.Windows.Forms.ComboBox
    Friend WithEvents pnlMargin As System.Windows.Forms.Panel
    Friend WithEvents chkFooter5 As System.Windows.Forms.CheckBox
    Friend WithEvents lblFooter5 As System.Windows.Forms.Label
    Friend WithEvents chkFooter4 As System.Windows.Forms.CheckBox
    Friend WithEvents lblFooter4 As System.Windows.Forms.Label
    Friend WithEvents chkFooter3 As System.Windows.Forms.CheckBox
    Friend WithEvents lblFooter3 As System.Windows.Forms.Label
    Friend WithEvents rtbFooter5 As System.Windows.Forms.RichTextBox
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tbrFont As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tbrBold As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbrItalic As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbrUnderline As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents rtbFooter3 As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbFooter2 As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbFooter1 As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbFooter4 As System.Windows.Forms.RichTextBox
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tbrColor As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblFormat As System.Windows.Forms.Label
    Friend WithEvents cmbBoxLine As System.Windows.Forms.ComboBox
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents lblNew As System.Windows.Forms.Label
    Friend WithEvents chkSetAsDefault As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtPrefixLabNo As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents cmbPrinter As System.Windows.Forms.ComboBox
    Friend WithEvents lblDefaultPrinter As System.Windows.Forms.Label
    Friend WithEvents chkBlankSpace As System.Windows.Forms.CheckBox
    Friend WithEvents pnlHeader As System.Windows.Forms.Panel
    Friend WithEvents btnCloseHeader As System.Windows.Forms.Button
    Friend WithEvents rtbHeader6 As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbHeader7 As System.Windows.Forms.RichTextBox
    Friend WithEvents chkHeader7 As System.Windows.Forms.CheckBox
    Friend WithEvents lblHeader7 As System.Windows.Forms.Label
    Friend WithEvents chkHeader6 As System.Windows.Forms.CheckBox
    Friend WithEvents lblHeader6 As System.Windows.Forms.Label
    Friend WithEvents rtbHeader4 As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbHeader3 As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbHeader2 As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbHeader1 As System.Windows.Forms.RichTextBox

End Class
