''' <summary>
''' The login window opens this form while the company in MstCmp is not registered. It takes the
''' lab's details into MstCmp (row CdCmp 1, made here when missing). Registering is the maker's: the
''' form never marks the company registered, so sign-in keeps coming back here until it is.
''' </summary>
Public Class frmRegistrationForm

    ''' <summary>
    ''' The period pickers start at AccFrom and AccTo and are replaced by the stored dates when row
    ''' 1 has them.
    ''' </summary>
    Private Sub frmRegistrationForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dtpPer1.Value = AccFrom
        dtpPer2.Value = AccTo
        ' Only row CdCmp 1 is read; if it is missing, the fields stay blank.
        dr = ExecuteReader("Select * From MstCmp Where CdCmp=1")
        If dr.Read Then
            txtCmpName.Text = dr("CmpNmE").ToString
            txtShortName.Text = dr("ShortName").ToString
            txtContactPerson.Text = dr("ContactPerson").ToString
            txtAdd1.Text = dr("Add1").ToString
            txtAdd2.Text = dr("Add2").ToString
            txtAdd3.Text = dr("Add3").ToString
            txtCity.Text = dr("City").ToString
            txtPhone.Text = dr("Phone").ToString
            txtMobile.Text = dr("Mobile").ToString
            txtEmail.Text = dr("Email").ToString
            txtGstNo.Text = dr("GstNo").ToString
            txtPanNo.Text = dr("PanNo").ToString
            ' A Null period leaves the default from AccFrom or AccTo in place.
            If Not IsDBNull(dr("Per1")) Then dtpPer1.Value = dr("Per1")
            If Not IsDBNull(dr("Per2")) Then dtpPer2.Value = dr("Per2")
        End If
        dr.Close()
    End Sub

    ''' <summary>
    ''' Saves without a transaction, so if the Update fails, a row inserted just before it remains.
    ''' </summary>
    Private Sub btnsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsave.Click
        If txtCmpName.Text.Trim = "" Then
            MsgBox("Please Enter Lab Name")
            txtCmpName.Focus()
            Exit Sub
        End If
        ' The registration mark in the name is the maker's to give, never this form's.
        If txtCmpName.Text.ToUpper.Contains("RENNOTO") Then
            MsgBox("Invalid Lab Name")
            txtCmpName.Focus()
            Exit Sub
        End If
        ' The command runs on cn directly and opens it only when it is closed.
        If cn.State = ConnectionState.Closed Then cn.Open()
        CmdCommit = cn.CreateCommand()
        Try
            ' Creating row 1 when it is missing means the Update below always has a row to change.
            If ExecuteScalar("Select CdCmp From MstCmp Where CdCmp=1") Is Nothing Then
                ' Only the key, company number and software type are set here; the Update fills
                ' the details.
                CmdCommit.CommandText = "Insert Into MstCmp (CdCmp,CmpNo,SoftwareType) Values (1,'001','Laboratory')"
                CmdCommit.ExecuteNonQuery()
            End If
            CmdCommit.CommandText = "Update MstCmp Set CmpNmE=@CmpNmE,ShortName=@ShortName,ContactPerson=@ContactPerson,Add1=@Add1,Add2=@Add2,Add3=@Add3,City=@City," & _
                "Phone=@Phone,Mobile=@Mobile,Email=@Email,GstNo=@GstNo,PanNo=@PanNo,Per1=@Per1,Per2=@Per2,CdUser=@CdUser,UserDt=@UserDt Where CdCmp=1"
            With CmdCommit.Parameters
                .AddWithValue("@CmpNmE", txtCmpName.Text.Trim)
                .AddWithValue("@ShortName", txtShortName.Text.Trim)
                .AddWithValue("@ContactPerson", txtContactPerson.Text)
                .AddWithValue("@Add1", txtAdd1.Text)
                .AddWithValue("@Add2", txtAdd2.Text)
                .AddWithValue("@Add3", txtAdd3.Text)
                .AddWithValue("@City", txtCity.Text)
                .AddWithValue("@Phone", txtPhone.Text)
                .AddWithValue("@Mobile", txtMobile.Text)
                .AddWithValue("@Email", txtEmail.Text)
                .AddWithValue("@GstNo", txtGstNo.Text)
                .AddWithValue("@PanNo", txtPanNo.Text)
                ' Only the date part of each period is stored.
                .AddWithValue("@Per1", dtpPer1.Value.Date)
                .AddWithValue("@Per2", dtpPer2.Value.Date)
                ' Stamps the row with the signed-in user and today's date.
                .AddWithValue("@CdUser", UserCode)
                .AddWithValue("@UserDt", Date.Today)
            End With
            CmdCommit.ExecuteNonQuery()
            MsgBox("Data Saved Successfully")
            ' Closing raises FormClosed, which brings the login window back.
            Me.Close()
        Catch ex As Exception
            ' On failure the form stays open with its entries, so the user can correct them and
            ' save again.
            MsgBox("Data Not Saved " & vbCr & ex.ToString)
        Finally
            CmdCommit.Dispose()
        End Try
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub frmRegistrationForm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The login window hid itself to open this form; it comes back to sign in again or cancel,
        ' unless the program is ending.
        If e.CloseReason = CloseReason.ApplicationExitCall Then Exit Sub
        ' The login window is shown again with focus in the user id box.
        frmLogin.Show()
        frmLogin.txtuserid.Focus()
    End Sub

    Private Sub frmRegistrationForm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub Fields_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCmpName.KeyPress, txtShortName.KeyPress, txtContactPerson.KeyPress, txtAdd1.KeyPress, txtAdd2.KeyPress, txtAdd3.KeyPress, txtCity.KeyPress, txtPhone.KeyPress, txtMobile.KeyPress, txtEmail.KeyPress, txtGstNo.KeyPress, txtPanNo.KeyPress, dtpPer1.KeyPress, dtpPer2.KeyPress
        ' Enter moves to the next control in tab order, so the form can be filled from the
        ' keyboard.
        If e.KeyChar = Chr(13) Then SendKeys.Send("{Tab}")
    End Sub
End Class
