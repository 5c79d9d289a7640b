''' <summary>
''' The Reference Master: doctors and other references who send patients (MstDoctor). The patient
''' entry's reference lookups open it with Tag "Help" to add a missing name.
''' </summary>
Public Class frmDoctorMaster
    ''' <summary>
    ''' Id of the reference last picked in dgv1, read from the hidden DoctorId cell.
    ''' </summary>
    Dim entno As Integer

    Private Sub frmDoctorMaster_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then btnExit_Click(Me, EventArgs.Empty)
    End Sub

    Private Sub frmDoctorMaster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' clr sets the form to insert mode; the list itself is filled in the Shown handler.
        clr()
        Call dgvControl(dgv1)
    End Sub

    ''' <summary>
    ''' Clears every TextBox held directly in the form's Controls collection, then sets "New", the
    ''' default type and active status, and insert mode.
    ''' </summary>
    Private Sub clr()
        For Each c As Control In Me.Controls
            If TypeOf c Is TextBox Then c.Text = ""
        Next
        txtId.Text = "New"
        cmbReferenceType.SelectedItem = "DOCTOR"
        cmbIsActive.SelectedItem = "YES"
        lblmode.Text = "INS"
        btnDelete.Enabled = False
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        clr()
        txtDoctorName.Focus()
    End Sub

    Private Sub btnsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsave.Click
        ' Adding a new reference needs the N right. Editing is gated by lblmode_TextChanged, which
        ' enables Save only with E.
        If lblmode.Text = "INS" AndAlso Not Me.AccessibleDescription.Contains("N") Then MsgBox("Access Denied") : Exit Sub
        ' The id 0 makes the duplicate check below exclude no existing row, while an edit excludes
        ' only its own id.
        If lblmode.Text = "INS" Then txtId.Text = 0
        If txtDoctorName.Text.Trim = "" Then
            MsgBox("Please Enter Reference Name")
            txtDoctorName.Focus()
            Exit Sub
        End If
        ' The lookups find a reference by its name, so a name may stand only once.
        If cn.State = ConnectionState.Closed Then cn.Open()
        ' This check runs on cn, outside the transaction that ProcessData opens on ConCommit.
        CmdCommit = cn.CreateCommand()
        CmdCommit.CommandText = "Select DoctorName From MstDoctor Where DoctorName=@Name And DoctorId<>@Id"
        CmdCommit.Parameters.AddWithValue("@Name", txtDoctorName.Text.Trim)
        CmdCommit.Parameters.AddWithValue("@Id", Val(txtId.Text))
        If CmdCommit.ExecuteScalar() IsNot Nothing Then
            MsgBox("Duplicate Reference Name Found")
            txtDoctorName.Focus()
            Exit Sub
        End If
        ' A successful save ends in clr, which puts "New" back in txtId; the help close below
        ' relies on that.
        ProcessData()
        ' Opened for help from a lookup, the form closes after one successful save.
        If Me.Tag = "Help" AndAlso txtId.Text = "New" Then Me.Tag = "" : Me.Close()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        ' lblmode is set before the check, so a blocked or declined delete must set "EDIT" again.
        lblmode.Text = "DEL"
        ' A reference named on any patient, first or second reference, stays.
        If cn.State = ConnectionState.Closed Then cn.Open()
        CmdCommit = cn.CreateCommand()
        ' The same id is passed twice, once for each reference column of the patient.
        CmdCommit.CommandText = "Select Top 1 PatientId From MstPatient Where DoctorId=@Id Or DoctorId2=@Id2"
        CmdCommit.Parameters.AddWithValue("@Id", Val(txtId.Text))
        CmdCommit.Parameters.AddWithValue("@Id2", Val(txtId.Text))
        If CmdCommit.ExecuteScalar() IsNot Nothing Then
            MsgBox("Can't Delete, Exist in Patient Entry ! ! ! ")
            lblmode.Text = "EDIT"
            Exit Sub
        End If
        ' A Yes runs ProcessData; a No returns to "EDIT", which reapplies the Save and Delete
        ' rights.
        If MsgBox("Are you Sure !, Want to Delete ? ", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then ProcessData() Else lblmode.Text = "EDIT"
    End Sub

    ''' <summary>
    ''' Runs the insert, update or delete named by lblmode in one transaction. The use check for a
    ''' delete is done earlier, in btnDelete_Click. On error it rolls back and keeps the fields for
    ''' correction.
    ''' </summary>
    Private Sub ProcessData()
        ' Closing first means the transaction always starts on a freshly opened connection.
        ConCommit.Close()
        ConCommit.Open()
        Trans = ConCommit.BeginTransaction
        CmdCommit = ConCommit.CreateCommand
        CmdCommit.Transaction = Trans
        CmdCommit.Connection = ConCommit
        Try
            If lblmode.Text = "DEL" Then
                CmdCommit.CommandText = "Delete From MstDoctor Where DoctorId=@Id"
                CmdCommit.Parameters.AddWithValue("@Id", CInt(txtId.Text))
                CmdCommit.ExecuteNonQuery()
            Else
                If lblmode.Text = "INS" Then
                    ' The new row holds only its id at first; the Update below fills it as it does an edit.
                    txtId.Text = Get_Id("MstDoctor", "DoctorId")
                    CmdCommit.CommandText = "Insert Into MstDoctor (DoctorId) Values (@Id)"
                    CmdCommit.Parameters.AddWithValue("@Id", CInt(txtId.Text))
                    CmdCommit.ExecuteNonQuery()
                    ' The insert's @Id is cleared so that the Update can add all its parameters,
                    ' @Id among them, afresh.
                    CmdCommit.Parameters.Clear()
                End If
                ' Only type D (doctor) is printed with "Dr." before the name.
                CmdCommit.CommandText = "Update MstDoctor Set DoctorName=@DoctorName,ReferenceType=@ReferenceType,Degree=@Degree,Speciality=@Speciality," & _
                    "Address=@Address,MobileNo=@MobileNo,PhoneHome=@PhoneHome,ClinicName=@ClinicName,ClinicAddress=@ClinicAddress,ClinicPhone=@ClinicPhone," & _
                    "Fax=@Fax,Email=@Email,Remarks=@Remarks,Commission=@Commission,NoCommission=@NoCommission,OnlineDoctorId=@OnlineDoctorId,IsActive=@IsActive Where DoctorId=@Id"
                With CmdCommit.Parameters
                    ' Names are stored trimmed and in capitals. The duplicate check compares the
                    ' trimmed text as typed.
                    .AddWithValue("@DoctorName", txtDoctorName.Text.Trim.ToUpper)
                    ' Any type other than "DOCTOR" is stored as O.
                    .AddWithValue("@ReferenceType", IIf(cmbReferenceType.Text = "DOCTOR", "D", "O"))
                    .AddWithValue("@Degree", txtDegree.Text)
                    .AddWithValue("@Speciality", txtSpeciality.Text)
                    .AddWithValue("@Address", txtAddress.Text)
                    .AddWithValue("@MobileNo", txtMobileNo.Text)
                    .AddWithValue("@PhoneHome", txtPhoneHome.Text)
                    .AddWithValue("@ClinicName", txtClinicName.Text)
                    .AddWithValue("@ClinicAddress", txtClinicAddress.Text)
                    .AddWithValue("@ClinicPhone", txtClinicPhone.Text)
                    .AddWithValue("@Fax", txtFax.Text)
                    .AddWithValue("@Email", txtEmail.Text)
                    .AddWithValue("@Remarks", txtRemarks.Text)
                    ' Dbl turns the commission text into a number for storage.
                    .AddWithValue("@Commission", Dbl(txtCommission.Text))
                    .AddWithValue("@NoCommission", Dbl(txtNoCommission.Text))
                    .AddWithValue("@OnlineDoctorId", txtOnlineDoctorId.Text)
                    ' The flag is stored as a Boolean, True only when the box reads "YES".
                    .AddWithValue("@IsActive", cmbIsActive.Text = "YES")
                    .AddWithValue("@Id", CInt(txtId.Text))
                End With
                CmdCommit.ExecuteNonQuery()
            End If
            Trans.Commit()
            If lblmode.Text = "INS" Then
                MsgBox("Data Inserted Successfully")
            ElseIf lblmode.Text = "EDIT" Then
                MsgBox("Data Updated Successfully")
            ElseIf lblmode.Text = "DEL" Then
                MsgBox("Data Deleted Successfully")
            End If
            clr()
            ' The list is reloaded so it shows the new, changed or removed name.
            findrecord()
            txtDoctorName.Focus()
        Catch ex As Exception
            Try
                ' Rollback is tried only while the transaction still has a connection, that is,
                ' before any commit or rollback.
                If Not Trans.Connection Is Nothing Then Trans.Rollback()
            Catch ex2 As Exception
                If Not Trans.Connection Is Nothing Then MsgBox("An exception of type " & ex2.GetType().ToString() & " was encountered while attempting to roll back the transaction.")
            End Try
            If lblmode.Text = "INS" Then
                MsgBox("Data Not Inserted " & vbCr & ex.ToString)
            ElseIf lblmode.Text = "EDIT" Then
                MsgBox("Data Not Updated " & vbCr & ex.ToString)
            ElseIf lblmode.Text = "DEL" Then
                MsgBox("Data Not Deleted " & vbCr & ex.ToString)
                lblmode.Text = "EDIT"
            End If
        Finally
            CmdCommit.Dispose()
            ConCommit.Close()
            Trans.Dispose()
        End Try
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        findrecord()
        ' Focus goes to the grid, so Enter there loads the chosen row.
        dgv1.Focus()
    End Sub

    Private Sub findrecord()
        ' A table of its own, so that the search lists of other open forms are left alone.
        Dim t As New DataTable
        ' DoctorId comes first so that the row handlers find it as Cells(0).
        DataAdapter("Select DoctorId,DoctorName,Degree,MobileNo,ClinicName From MstDoctor Order By DoctorName").Fill(t)
        dgv1.DataSource = t
        Call dgvControl(dgv1)
        ' DoctorId stays first and hidden; the row handlers read it as Cells(0).
        dgv1.Columns("DoctorId").Visible = False
        dgv1.Columns("DoctorName").HeaderText = "Reference Name"
        dgv1.Columns("DoctorName").Width = 220
        dgv1.Columns("MobileNo").HeaderText = "Mobile No."
        dgv1.Columns("ClinicName").HeaderText = "Clinic Name"
        dgv1.Columns("ClinicName").Width = 160
    End Sub

    ''' <summary>
    ''' Unlike the Collectionman form, only a double click (or Enter through dgv1_KeyDown) loads a
    ''' row.
    ''' </summary>
    Private Sub dgv1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv1.DoubleClick
        If dgv1.Rows.Count < 1 OrElse dgv1.CurrentRow Is Nothing Then Exit Sub
        entno = dgv1.CurrentRow.Cells(0).Value
        Fil_data(entno)
        txtDoctorName.Focus()
    End Sub

    ''' <summary>
    ''' Needs the V right. It fills every field from the row with this id and switches to "EDIT"; if
    ''' no row is found, nothing changes.
    ''' </summary>
    Private Sub Fil_data(ByVal id As Integer)
        If Not Me.AccessibleDescription.Contains("V") Then
            MsgBox("Access Denied")
            Exit Sub
        End If
        ' The id is an Integer, so it is joined into the query text as digits.
        dr = ExecuteReader("Select * From MstDoctor Where DoctorId=" & id)
        If dr.Read Then
            txtId.Text = dr("DoctorId").ToString
            txtDoctorName.Text = dr("DoctorName").ToString
            ' Only D is shown as "DOCTOR"; every other stored type is shown as "OTHER".
            cmbReferenceType.SelectedItem = IIf(dr("ReferenceType").ToString = "D", "DOCTOR", "OTHER")
            txtDegree.Text = dr("Degree").ToString
            txtSpeciality.Text = dr("Speciality").ToString
            txtAddress.Text = dr("Address").ToString
            txtMobileNo.Text = dr("MobileNo").ToString
            txtPhoneHome.Text = dr("PhoneHome").ToString
            txtClinicName.Text = dr("ClinicName").ToString
            txtClinicAddress.Text = dr("ClinicAddress").ToString
            txtClinicPhone.Text = dr("ClinicPhone").ToString
            txtFax.Text = dr("Fax").ToString
            txtEmail.Text = dr("Email").ToString
            txtRemarks.Text = dr("Remarks").ToString
            txtCommission.Text = dr("Commission").ToString
            txtNoCommission.Text = dr("NoCommission").ToString
            txtOnlineDoctorId.Text = dr("OnlineDoctorId").ToString
            ' A NULL or False flag shows "NO", so an unset reference appears inactive.
            cmbIsActive.SelectedItem = If(IsDBNull(dr("IsActive")) OrElse Not CBool(dr("IsActive")), "NO", "YES")
            lblmode.Text = "EDIT"
        End If
        dr.Close()
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Insert mode always allows Save. Edit mode gives Save to E and Delete to D, and "DEL" leaves
    ''' the buttons as they were.
    ''' </summary>
    Private Sub lblmode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblmode.TextChanged
        If lblmode.Text = "INS" Then
            btnDelete.Enabled = False : btnsave.Enabled = True
        ElseIf lblmode.Text = "EDIT" Then
            btnsave.Enabled = Me.AccessibleDescription.Contains("E")
            btnDelete.Enabled = Me.AccessibleDescription.Contains("D")
        End If
    End Sub

    Private Sub Fields_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDoctorName.KeyPress, cmbReferenceType.KeyPress, txtDegree.KeyPress, txtSpeciality.KeyPress, txtAddress.KeyPress, txtMobileNo.KeyPress, txtPhoneHome.KeyPress, txtEmail.KeyPress, txtClinicName.KeyPress, txtClinicAddress.KeyPress, txtClinicPhone.KeyPress, txtFax.KeyPress, txtCommission.KeyPress, txtNoCommission.KeyPress, txtOnlineDoctorId.KeyPress, txtRemarks.KeyPress, cmbIsActive.KeyPress
        ' Enter moves to the next field; the two percentages take numbers only.
        If sender Is txtCommission OrElse sender Is txtNoCommission Then e.KeyChar = Chr(onlynumber(Asc(e.KeyChar), sender))
        If e.KeyChar = Chr(13) Then SendKeys.Send("{Tab}")
    End Sub

    ''' <summary>
    ''' The list loads after the form is shown. Without the N right, the New button stays disabled.
    ''' </summary>
    Private Sub frmDoctorMaster_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        findrecord()
        txtDoctorName.Focus()
        If Not Me.AccessibleDescription.Contains("N") Then btnNew.Enabled = False
    End Sub

    ''' <summary>
    ''' Enter in the grid loads the current row instead of moving down; dgv1_DoubleClick then puts
    ''' focus on the name.
    ''' </summary>
    Private Sub dgv1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgv1.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            dgv1_DoubleClick(dgv1, EventArgs.Empty)
        End If
    End Sub
End Class
