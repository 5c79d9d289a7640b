' Fills and drives the field pickers of a report configuration form. When the form is shown, its
' Tag picks a common master table and key column and decides which table fields are loaded into
' dgvPatient and dgvTransaction. The user then moves fields from the pickers into dgvReport, or
' into dgvGroup when that grid is visible, by double-click or Enter. The up and down buttons
' reorder report, group and title rows. CommonTableName, CommonShortName, CommonFieldName,
' CommonCol, DetailSummary and FormLoaded are set here and kept in class fields for the rest of
' the form. The pickers stay empty until the Shown handler has filled them.
Partial Public Class frmReportConfiguration
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shown runs once the form is on screen, so the Tag and the designer controls are in place by
    ''' then. The handler sets the shared report state, prepares all five grids, fills the pickers,
    ''' and only then marks the form as loaded.
    ''' </summary>
    Private Sub frmReportConfiguration_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' The Tag chooses the common table, its short alias and key field. CommonCol is built as
        ' alias + field + "00", for example "MPat1" + "PatientId" + "00". Any unlisted Tag falls
        ' back to the patient table, the same as "PTR".
        Select Case Me.Tag
            Case Is = "CMR", "CLR", "PTR"
                CommonTableName = "MstPatient"
                CommonShortName = "MPat1"
                CommonFieldName = "PatientId"
                CommonCol = "MPat1PatientId00"
            Case Is = "PRF"
                CommonTableName = "MstCatagory"
                CommonShortName = "MCat1"
                CommonFieldName = "CatagoryId"
                CommonCol = "MCat1CatagoryId00"
            Case Is = "REF"
                CommonTableName = "MstDoctor"
                CommonShortName = "MDoc1"
                CommonFieldName = "DoctorId"
                CommonCol = "MDoc1DoctorId00"
            Case Else
                CommonTableName = "MstPatient"
                CommonShortName = "MPat1"
                CommonFieldName = "PatientId"
                CommonCol = "MPat1PatientId00"
        End Select
        ' The radio button is read only here, so DetailSummary shows the Detail/Summary choice at
        ' the moment the form is shown.
        If rdbDetail.Checked = True Then
            DetailSummary = "DTL"
        Else
            DetailSummary = "SMR"
        End If
        ' btnAddView stays enabled when AccessibleDescription is Nothing or contains "N". With any
        ' other value, for example "Y", the button is disabled.
        If Me.AccessibleDescription Is Nothing OrElse Me.AccessibleDescription.Contains("N") Then
        Else
            btnAddView.Enabled = False
        End If
        ' Each grid passes through dgvControl before rows are added. AddReportField trims its
        ' values to dgv.ColumnCount, so the columns must already exist when the fields below are
        ' added.
        dgvControl(dgvPatient)
        dgvControl(dgvReport)
        dgvControl(dgvGroup)
        dgvControl(dgvTitle)
        dgvControl(dgvTransaction)

        ' Every Tag gets the Space and SrNo entries first, so they head the picker list.
        AddReportField(dgvPatient, "Space", "Spac1", "Space", "Blank Space", "Text", 0.1, 0, "", "Right", 0, "None", "None", "N", "N")
        AddReportField(dgvPatient, "SrNo", "SrNo1", "SrNo", "Sr", "Integer", 0.4, 0, "", "Right", 0, "None", "None", "N", "N")
        ' This Select has no Case Else. A Tag outside the listed codes keeps only Space and SrNo
        ' in the pickers, even though the first Select gave it the patient table.
        Select Case Me.Tag
            Case Is = "PTR", "CMR", "CLR"
                ' "PTR", "CMR" and "CLR" share one field list. Only "CMR" adds DoctorCharge and
                ' the Commission/StaffExpenses pair. A "PTR" report therefore offers two or three
                ' fewer patient fields than a "CMR" one, depending on how the row is counted.
                AddReportField(dgvPatient, "MstPatient", "MPat1", "EntDate", "Patient Date", "DateTime", 1, 0, "dd/MM/yyyy", "Left", 0, "None", "None", "N", "N")
                AddReportField(dgvPatient, "MstPatient", "MPat1", "CaseNo", "Lab No", "Integer", 0.5, 0, "", "Right", 0, "None", "None", "N", "N")
                AddReportField(dgvPatient, "MstPatient", "MPat1", "InvoiceNo", "Invoice No.", "Integer", 0.5, 0, "", "Right", 0, "None", "None", "N", "N")
                AddReportField(dgvPatient, "MstPatient", "MPat1", "PatientName", "Patient's Name", "Text", 2.5, 0, "", "Left", 0, "None", "None", "N", "N")
                AddReportField(dgvPatient, "MstPatient", "MPat1", "Gender", "Sex", "Text", 0.6, 0, "", "Left", 0, "None", "None", "N", "N")
                AddReportField(dgvPatient, "MstPatient", "MPat1", "MobNo", "Patient's Mobile No.", "Text", 2.5, 0, "", "Left", 0, "None", "None", "N", "N")
                AddReportField(dgvPatient, "MstPatient", "MPat1", "Age", "Patient's Age", "Decimal", 0.2, 0, "", "Right", 0, "None", "None", "N", "N")
                AddReportField(dgvPatient, "MstPatient", "MPat1", "AgeType", "Age Type", "Text", 0, 0, "", "Left", 0, "None", "None", "N", "N")
                AddReportField(dgvPatient, "MstPatient", "MPat1", "ChargeType", "Charges Type", "Text", 2.5, 0, "", "Left", 0, "None", "None", "N", "N")
                AddReportField(dgvPatient, "MstPatient", "MPat1", "Cost", "Patient Charges", "Decimal", 0.7, 0, "", "Right", 0, "None", "None", "N", "N")
                If Tag = "CMR" Then AddReportField(dgvPatient, "MstPatient", "MPat1", "DoctorCharge", "Doctor Charges", "Decimal", 0.7, 0, "", "Right", 0, "None", "None", "N", "N")
                ' DiscPer passes 2 as its Dec argument, unlike the zero used for most decimal
                ' fields here.
                AddReportField(dgvPatient, "MstPatient", "MPat1", "DiscPer", "Discount %", "Decimal", 0.5, 2, "", "Right", 0, "None", "None", "N", "N")
                AddReportField(dgvPatient, "MstPatient", "MPat1", "Discount", "Discount", "Decimal", 0.7, 0, "", "Right", 0, "None", "None", "N", "N")
                AddReportField(dgvPatient, "MstPatient", "MPat1", "ServiceChargePer", "Service Charge %", "Decimal", 0.5, 0, "", "Right", 0, "None", "None", "N", "N")
                AddReportField(dgvPatient, "MstPatient", "MPat1", "ServiceCharge", "Service Charge", "Decimal", 0.7, 0, "", "Right", 0, "None", "None", "N", "N")
                AddReportField(dgvPatient, "MstPatient", "MPat1", "PayableAmount", "Payable Amount", "Decimal", 0.7, 0, "", "Right", 0, "None", "None", "N", "N")
                AddReportField(dgvPatient, "MstPatient", "MPat1", "Advance", "Paid Amount", "Decimal", 0.7, 0, "", "Right", 0, "None", "None", "N", "N")
                AddReportField(dgvPatient, "MstPatient", "MPat1", "DueAmount", "Due Amount", "Decimal", 0.7, 0, "", "Right", 0, "None", "None", "N", "N")
                AddReportField(dgvPatient, "MstPatient", "MPat1", "Expenses", "Expenses", "Decimal", 0.7, 0, "", "Right", 0, "None", "None", "N", "N")
                If Tag = "CMR" Then
                    AddReportField(dgvPatient, "Commission", "Comm1", "Commission", "Commission", "Decimal", 0.7, 0, "", "Right", 0, "None", "None", "N", "N")
                    AddReportField(dgvPatient, "StaffExpenses", "Comm1", "StaffExpenses", "Staff Expenses", "Decimal", 0.7, 0, "", "Right", 0, "None", "None", "N", "N")
                End If
                AddReportField(dgvPatient, "MstCollectionman", "MCol", "CollectionmanName", "Collectionman Name", "Text", 2.5, 0, "", "Left", 0, "None", "None", "N", "N")
                AddReportField(dgvPatient, "MstDoctor", "MDoc1", "DoctorName", "Doctor's Name", "Text", 2.5, 0, "", "Left", 0, "None", "None", "N", "N")
                AddReportField(dgvPatient, "MstDoctor", "MDoc1", "Degree", "Doctor's Degree", "Text", 2.5, 0, "", "Left", 0, "None", "None", "N", "N")
                AddReportField(dgvPatient, "MstDoctor", "MDoc1", "Address", "Doctor's Address", "Text", 2.5, 0, "", "Left", 0, "None", "None", "N", "N")
                AddReportField(dgvPatient, "MstDoctor", "MDoc1", "ClinicAddress", "Clinic Address", "Text", 2.5, 0, "", "Left", 0, "None", "None", "N", "N")
                AddReportField(dgvPatient, "MstDoctor", "MDoc1", "ClinicName", "Clinic Name", "Text", 2.5, 0, "", "Left", 0, "None", "None", "N", "N")
                AddReportField(dgvPatient, "MstDoctor", "MDoc1", "ClinicPhone", "Clinic Phone", "Text", 2.5, 0, "", "Left", 0, "None", "None", "N", "N")
                AddReportField(dgvPatient, "MstDoctor", "MDoc1", "MobileNo", "Doctor's Mobile No.", "Text", 2.5, 0, "", "Left", 0, "None", "None", "N", "N")
                AddReportField(dgvPatient, "MstDoctor", "MDoc1", "PhoneHome", "Doctor's Home Phone No.", "Text", 2.5, 0, "", "Left", 0, "None", "None", "N", "N")
                AddReportField(dgvPatient, "MstDoctor", "MDoc1", "Commission", "Doctor's Commission %", "Decimal", 0.5, 2, "", "Right", 0, "None", "None", "N", "N")
                AddReportField(dgvPatient, "MstDoctor", "MDoc1", "EMail", "Doctor's EMail", "Text", 2.5, 0, "", "Left", 0, "None", "None", "N", "N")
                AddReportField(dgvPatient, "MstDoctor", "MDoc1", "Fax", "Doctor's Fax", "Text", 2.5, 0, "", "Left", 0, "None", "None", "N", "N")
                AddReportField(dgvPatient, "MstUser", "MUsr1", "FullName", "User's Full Name", "Text", 2.5, 0, "", "Left", 0, "None", "None", "N", "N")
                AddReportField(dgvPatient, "MstUser", "MUsr1", "NmUser", "User's Id", "Text", 2.5, 0, "", "Left", 0, "None", "None", "N", "N")

                ' Only these patient-type Tags fill dgvTransaction. For "PRF" and "REF" that grid
                ' is prepared but gets no rows.
                AddReportField(dgvTransaction, "MstCatagory", "MCat1", "CatagoryName", "Profile Name", "Text", 2.5, 0, "", "Left", 0, "None", "None", "N", "N")
                AddReportField(dgvTransaction, "MstCatagory", "MCat1", "PrintingName", "Profile Printing Name", "Text", 2.5, 0, "", "Left", 0, "None", "None", "N", "N")
                AddReportField(dgvTransaction, "TrnCharges", "TChg1", "Cost", "Test Charge", "Decimal", 0.7, 0, "", "Right", 0, "None", "None", "N", "N")
                AddReportField(dgvTransaction, "TrnCharges", "TChg1", "Discount", "Test Discount", "Decimal", 0.7, 0, "", "Right", 0, "None", "None", "N", "N")
                AddReportField(dgvTransaction, "TrnCharges", "TChg1", "Expenses", "Test Expenses", "Decimal", 0.7, 0, "", "Right", 0, "None", "None", "N", "N")
                AddReportField(dgvTransaction, "TrnCharges", "TChg1", "LabCharge", "Test Lab Charge", "Decimal", 0.7, 0, "", "Right", 0, "None", "None", "N", "N")
                AddReportField(dgvTransaction, "TrnCharges", "TChg1", "UrgentCharge", "Test Urgent Charge", "Decimal", 0.7, 0, "", "Right", 0, "None", "None", "N", "N")
                AddReportField(dgvTransaction, "MstTest", "MTst1", "TestCode", "Test Code", "Text", 1.5, 0, "", "Left", 0, "None", "None", "N", "N")
                AddReportField(dgvTransaction, "MstTest", "MTst1", "TestName", "Test Name", "Text", 2.5, 0, "", "Left", 0, "None", "None", "N", "N")
                AddReportField(dgvTransaction, "MstTest", "MTst1", "PrintingName", "Test Printing Name", "Text", 2.5, 0, "", "Left", 0, "None", "None", "N", "N")
                ' The TrnTestSub fields pass "Y" as the Repeat argument. Every other field in this
                ' handler passes "N".
                AddReportField(dgvTransaction, "TrnTestSub", "TTsb1", "Result", "Test Result", "Text", 2.5, 0, "", "Left", 0, "None", "None", "Y", "N")
                AddReportField(dgvTransaction, "TrnTestSub", "TTsb1", "UnitName", "Unit Name", "Text", 1.5, 0, "", "Left", 0, "None", "None", "Y", "N")
                AddReportField(dgvTransaction, "TrnTestSub", "TTsb1", "NormalRange", "Normal Range", "Text", 2.5, 0, "", "Left", 0, "None", "None", "Y", "N")
                AddReportField(dgvTransaction, "TrnTestSub", "TTsb1", "LowerRange", "Lower Range", "Decimal", 2.5, 0, "", "Left", 0, "None", "None", "Y", "N")
                AddReportField(dgvTransaction, "TrnTestSub", "TTsb1", "UpperRange", "Upper Range", "Decimal", 2.5, 0, "", "Left", 0, "None", "None", "Y", "N")
                AddReportField(dgvTransaction, "TrnTestSub", "TTsb1", "NA", "Normal/AbNormal", "Text", 1, 0, "", "Left", 0, "None", "None", "Y", "N")
                AddReportField(dgvTransaction, "MstTestGroup", "MGrp1", "TestGroupName", "Test Group Name", "Text", 2.5, 0, "", "Left", 0, "None", "None", "N", "N")
                AddReportField(dgvTransaction, "MstTestGroup", "MGrp1", "PrintingName", "Test Group Printing Name", "Text", 2.5, 0, "", "Left", 0, "None", "None", "N", "N")
            Case Is = "PRF"
                ' "PRF" lists profile (MstCatagory) fields only. "REF" below lists the same doctor
                ' fields that the patient Tags also offer.
                AddReportField(dgvPatient, "MstCatagory", "MCat1", "CatagoryName", "Profile Name", "Text", 2.5, 0, "", "Left", 0, "None", "None", "N", "N")
                AddReportField(dgvPatient, "MstCatagory", "MCat1", "PrintingName", "Printing Name", "Text", 2.5, 0, "", "Left", 0, "None", "None", "N", "N")
                AddReportField(dgvPatient, "MstCatagory", "MCat1", "CatagoryNote", "Note", "Text", 250, 0, "", "Left", 0, "None", "None", "N", "N")
                AddReportField(dgvPatient, "MstCatagory", "MCat1", "Cost", "Patient Charge", "Decimal", 0.7, 0, "", "Right", 0, "None", "None", "N", "N")
                AddReportField(dgvPatient, "MstCatagory", "MCat1", "Expenses", "Expenses", "Decimal", 0.7, 0, "", "Right", 0, "None", "None", "N", "N")
                AddReportField(dgvPatient, "MstCatagory", "MCat1", "LabCharge", "Lab Charge", "Decimal", 0.7, 0, "", "Right", 0, "None", "None", "N", "N")
                AddReportField(dgvPatient, "MstCatagory", "MCat1", "UrgentCharge", "Urgent Charge", "Decimal", 0.7, 0, "", "Right", 0, "None", "None", "N", "N")
                AddReportField(dgvPatient, "MstCatagory", "MCat1", "IsActive", "Active/Inactive", "YesNo", 3, 0, "", "Left", 0, "None", "None", "N", "N")
            Case Is = "REF"
                AddReportField(dgvPatient, "MstDoctor", "MDoc1", "DoctorName", "Doctor's Name", "Text", 2.5, 0, "", "Left", 0, "None", "None", "N", "N")
                AddReportField(dgvPatient, "MstDoctor", "MDoc1", "Degree", "Doctor's Degree", "Text", 2.5, 0, "", "Left", 0, "None", "None", "N", "N")
                AddReportField(dgvPatient, "MstDoctor", "MDoc1", "Address", "Doctor's Address", "Text", 2.5, 0, "", "Left", 0, "None", "None", "N", "N")
                AddReportField(dgvPatient, "MstDoctor", "MDoc1", "ClinicAddress", "Clinic Address", "Text", 2.5, 0, "", "Left", 0, "None", "None", "N", "N")
                AddReportField(dgvPatient, "MstDoctor", "MDoc1", "ClinicName", "Clinic Name", "Text", 2.5, 0, "", "Left", 0, "None", "None", "N", "N")
                AddReportField(dgvPatient, "MstDoctor", "MDoc1", "ClinicPhone", "Clinic Phone", "Text", 2.5, 0, "", "Left", 0, "None", "None", "N", "N")
                AddReportField(dgvPatient, "MstDoctor", "MDoc1", "MobileNo", "Doctor's Mobile No.", "Text", 2.5, 0, "", "Left", 0, "None", "None", "N", "N")
                AddReportField(dgvPatient, "MstDoctor", "MDoc1", "PhoneHome", "Doctor's Home Phone No.", "Text", 2.5, 0, "", "Left", 0, "None", "None", "N", "N")
                AddReportField(dgvPatient, "MstDoctor", "MDoc1", "Commission", "Doctor's Commission %", "Decimal", 0.5, 2, "", "Right", 0, "None", "None", "N", "N")
                AddReportField(dgvPatient, "MstDoctor", "MDoc1", "EMail", "Doctor's EMail", "Text", 2.5, 0, "", "Left", 0, "None", "None", "N", "N")
                AddReportField(dgvPatient, "MstDoctor", "MDoc1", "Fax", "Doctor's Fax", "Text", 2.5, 0, "", "Left", 0, "None", "None", "N", "N")
        End Select
        ' FormLoaded is set only after both pickers are filled. Code that checks it therefore sees
        ' complete picker lists.
        FormLoaded = True

        ' The combo handler is called directly once. This makes it run even when assigning the Tag
        ' to SelectedValue on the next line leaves the value unchanged.
        cmbOption_SelectedValueChanged(Me, EventArgs.Empty)
        cmbOption.SelectedValue = Me.Tag
        ' The fields panel is given a fixed size and position after the combo handling, so the
        ' values here are the final ones.
        pnlFields.Size = New System.Drawing.Size(983, 292)
        pnlFields.Location = New System.Drawing.Point(3, 106)
        ' clr() runs last, after the pickers and combo are set. Focus then goes to the Detail
        ' option.
        clr()
        rdbDetail.Focus()

    End Sub
    ''' <summary>
    ''' Adds one picker row with its values in grid column order: table, alias, field, caption,
    ''' type, length, decimals, format, alignment, group, group total, last total, repeat and group
    ''' break. For example, a picker with 13 columns receives the first 13 values and loses
    ''' GroupBreak.
    ''' </summary>
    Private Sub AddReportField(ByVal dgv As DataGridView, ByVal TableName As String, ByVal TableShortName As String, ByVal FieldName As String, _
                               ByVal Description As String, ByVal DataType As String, ByVal Length As Decimal, ByVal Dec As Integer, _
                               ByVal Format As String, ByVal Alignment As String, ByVal Group As Integer, ByVal GroupTotal As String, _
                               ByVal LastTotal As String, ByVal Repeat As String, ByVal GroupBreak As String)
        ' The pickers have no Group Break column. Windows drops a value past the last column, but
        ' Mono refuses it, so only as many values as the grid has columns are added.
        dgv.Rows.Add(New Object() {TableName, TableShortName, FieldName, Description, DataType, Length, Dec, Format, Alignment, Group, GroupTotal, _
                     LastTotal, Repeat, GroupBreak}.Take(dgv.ColumnCount).ToArray())
    End Sub
    ''' <summary>
    ''' Reads column metadata for one table through cn.GetSchema("Columns"). The restriction array
    ''' holds catalog, schema, table and column, and only the table slot is filled, so every column
    ''' of tblName comes back.
    ''' </summary>
    Public Function CheckColumn(ByVal tblName As String) As Boolean
        Dim dtfields As DataTable = cn.GetSchema("Columns", New String() {Nothing, Nothing, tblName, Nothing})

        ' Creating another DataTable to store only the column name and its data type 
        Dim dtFieldList As New DataTable
        ' Each entry pairs a column name with a type label. The label is mapped from the
        ' provider's numeric Data_Type code.
        dtFieldList.Columns.Add("FieldName")
        dtFieldList.Columns.Add("DataType")

        Dim strDatatype As String
        For i As Integer = 0 To dtfields.Rows.Count - 1
            ' The label is cleared on each pass so that no value carries over from the previous
            ' column.
            strDatatype = ""
            ' Some common data types; others keep their provider type code
            Select Case dtfields.Rows(i)("Data_Type")
                Case Is = 130
                    strDatatype = "Text"
                Case Is = 131
                    strDatatype = "Decimal"
                Case Is = 3
                    strDatatype = "Integer"
                Case Is = 17
                    strDatatype = "Byte"
                Case Is = 7
                    strDatatype = "DateTime"
                Case Is = 11
                    strDatatype = "YesNo"
                Case Is = 5
                    strDatatype = "Double"
                Case Else
                    strDatatype = dtfields.Rows(i)("Data_Type")
            End Select
            ' Column_Name and the label are added together, keeping names and types aligned row by
            ' row.
            dtFieldList.Rows.Add(dtfields.Rows(i)("Column_Name"), strDatatype)
        Next
        ' The function returns True on every path that gets this far.
        Return True
    End Function
    ''' <summary>
    ''' Enter always copies the current patient field into dgvReport, whether or not dgvGroup is
    ''' visible. Double-click, by contrast, checks the group grid first. Tab and Escape both send
    ''' focus to dgvReport.
    ''' </summary>
    Private Sub dgvPatient_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvPatient.KeyDown
        If e.KeyCode = Keys.Enter Then
            AddInTest1()
        End If
        If e.KeyCode = Keys.Tab Then dgvReport.Focus()
        If e.KeyCode = Keys.Escape Then dgvReport.Focus()

    End Sub
    ''' <summary>
    ''' Same key handling as dgvPatient, but the field is taken from the transaction picker through
    ''' AddInTest2.
    ''' </summary>
    Private Sub dgvTransaction_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvTransaction.KeyDown
        If e.KeyCode = Keys.Enter Then
            AddInTest2()
        End If
        If e.KeyCode = Keys.Tab Then dgvReport.Focus()
        If e.KeyCode = Keys.Escape Then dgvReport.Focus()
    End Sub
    ''' <summary>
    ''' The move applies to dgvGroup while it is visible, and otherwise to dgvReport. Nothing
    ''' happens when no cell is current or the current row is already first.
    ''' </summary>
    Private Sub btnUp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUp.Click
        If dgvGroup.Visible = True Then
            If dgvGroup.CurrentCell Is Nothing Then Exit Sub
            If dgvGroup.CurrentCell.RowIndex = 0 Then Exit Sub
            MoveGroupRow(-1)
        Else
            If dgvReport.CurrentCell Is Nothing Then Exit Sub
            If dgvReport.CurrentCell.RowIndex = 0 Then Exit Sub
            MoveRow(-1)
        End If
    End Sub
    ''' <summary>
    ''' The mirror of btnUp. For example, with RowCount 5 and the current row at index 4, the click
    ''' is ignored because the row is already last.
    ''' </summary>
    Private Sub btnDown_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDown.Click
        If dgvGroup.Visible = True Then
            If dgvGroup.CurrentCell Is Nothing Then Exit Sub
            If dgvGroup.CurrentCell.RowIndex = dgvGroup.RowCount - 1 Then Exit Sub
            MoveGroupRow(1)
        Else
            If dgvReport.CurrentCell Is Nothing Then Exit Sub
            If dgvReport.CurrentCell.RowIndex = dgvReport.RowCount - 1 Then Exit Sub
            MoveRow(1)
        End If
    End Sub
    ''' <summary>
    ''' Title rows move independently of the report and group grids. The click is ignored when there
    ''' is no current cell or the row is already at the top.
    ''' </summary>
    Private Sub btnUpTitle_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUpTitle.Click
        If dgvTitle.CurrentCell IsNot Nothing Then
            If dgvTitle.CurrentCell.RowIndex = 0 Then Exit Sub
            MoveTitleRow(-1)
        End If
    End Sub
    ''' <summary>
    ''' The click is ignored when the current title row is the last one, that is, RowCount - 1.
    ''' </summary>
    Private Sub btnDownTitle_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDownTitle.Click
        If dgvTitle.CurrentCell IsNot Nothing Then
            If dgvTitle.CurrentCell.RowIndex = dgvTitle.RowCount - 1 Then Exit Sub
            MoveTitleRow(1)
        End If
    End Sub
    ''' <summary>
    ''' A double-click adds the field to the group list when dgvGroup is showing. Otherwise it adds
    ''' the field to the report columns.
    ''' </summary>
    Private Sub dgvPatient_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgvPatient.MouseDoubleClick
        If dgvGroup.Visible = True Then
            AddInGroup1()
            Exit Sub
        Else
            AddInTest1()
        End If
    End Sub
    ''' <summary>
    ''' Same routing as the patient picker, using the transaction-side add methods.
    ''' </summary>
    Private Sub dgvTransaction_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgvTransaction.MouseDoubleClick
        If dgvGroup.Visible = True Then
            AddInGroup2()
            Exit Sub
        Else
            AddInTest2()
        End If
    End Sub
    ''' <summary>
    ''' Copies the selected patient picker row into dgvReport as a new report column. It relies on
    ''' dgvPatient having a current cell.
    ''' </summary>
    Private Sub AddInTest1()
        ' Duplicate check: a row matches when both the table name and the field name equal the
        ' picker row's values. Yes on the first match stops the search and goes on to add a second
        ' copy. No leaves without adding anything.
        For ik As Integer = 0 To dgvReport.Rows.Count - 1
            With dgvPatient.Rows(dgvPatient.CurrentCell.RowIndex)
                If .Cells("PTableName").Value = dgvReport.Rows(ik).Cells("RTableName").Value Then
                    If .Cells("PFieldName").Value = dgvReport.Rows(ik).Cells("RFieldName").Value Then
                        If MsgBox("Item Already Selected ! ! ! , Want to Add Again ? ", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                            Exit For
                        Else
                            Exit Sub
                        End If
                    End If
                End If
            End With
        Next
        ' The new row starts with CdReportConfiguration, then a serial of Rows.Count + 1, so with
        ' 3 existing rows it gets 4. The picker values follow in column order, and the last two
        ' cells are always "N" and "Y".
        With dgvPatient.Rows(dgvPatient.CurrentCell.RowIndex)
            dgvReport.Rows.Add(CdReportConfiguration,
                               dgvReport.Rows.Count + 1, .Cells("PTableName").Value, .Cells("PTableShortName").Value, .Cells("PFieldName").Value,
                               .Cells("PDescription").Value, _
                               .Cells("PDataType").Value, .Cells("PLength").Value, .Cells("PDecimal").Value, .Cells("PFormat").Value, .Cells("PAlignment").Value, .Cells("PGroup").Value, .Cells("PGroupTotal").Value, _
                               .Cells("PLastTotal").Value, .Cells("PRepeat").Value, "N", "Y")
        End With
        ' The new last row becomes current. Its Sr cell tooltip shows the source as table.field,
        ' for example "MstPatient.PatientName".
        dgvReport.CurrentCell = dgvReport.Rows(dgvReport.RowCount - 1).Cells("Sr")
        dgvReport.Rows(dgvReport.CurrentRow.Index).Cells("Sr").ToolTipText = dgvReport.Rows(dgvReport.CurrentRow.Index).Cells("RTableName").Value & "." & dgvReport.Rows(dgvReport.CurrentRow.Index).Cells("RFieldName").Value
        ' PageSize is called after every add, once the new row is in the grid.
        PageSize()
    End Sub
End Class
