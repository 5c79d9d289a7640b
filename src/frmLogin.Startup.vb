' Sets up the login window: on load it picks a SQL Server or an Access back end by checking for a
' marker file beside the executable, and once the form is shown it builds the shared connections
' for that back end. The choice is kept in the shared SqlData flag, which ConDb and Fill_List both
' read, so Load must run before the Shown handler calls ConDb. Fill_List loads the company grid
' from commst and shows its panel only when rows come back. Closing this form ends the
' application.
Imports System.IO
Imports System.Data.Common

Partial Public Class frmLogin
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both layout names are read into eight-character buffers of null characters, which
    ''' GetKeyboardLayoutName fills in place. The code moves to the next layout with HKL_NEXT, then
    ''' activates 447, and reports the name before and after.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim layoutBefore As Integer = GetKeyboardLayout(0)
        Dim layoutAfter As Integer
        Dim nameBefore As String = New String(Chr(0), 8)
        Dim nameAfter As String = New String(Chr(0), 8)
        GetKeyboardLayoutName(nameBefore)
        ActivateKeyboardLayout(HKL_NEXT, 0)
        ActivateKeyboardLayout(447, 0)
        layoutAfter = GetKeyboardLayout(0)
        GetKeyboardLayoutName(nameAfter)
        MsgBox("Keyboard layout was switched" & vbCrLf & "from " & nameBefore & " to " & nameAfter)
    End Sub

    Private Sub frmLogin_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Closing the login window ends the whole application, not just this form; Application.Exit
        ' closes it once more, which Mono does not stop by itself.
        If e.CloseReason <> CloseReason.ApplicationExitCall Then Application.Exit()
    End Sub

    Private Sub FrmLogin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Size = New Size(518, 360)
        ChangeDateFormat()
        CenterForm()

        ' Reset first so that a missing marker file always means the Access path.
        SqlData = False


        ' Only the file's existence matters here; its contents are not read.
        If File.Exists(Application.StartupPath + "\SqlData.txt") = True Then
            SqlData = True
        End If

        If SqlData = True Then
            ' The prefix shows the back end, followed by the revision part of the assembly
            ' version; revision 12 gives "S-12" here and "A-12" below.
            lblproductversion.Text = "S-" & My.Application.Info.Version.Revision.ToString
        Else

            lblproductversion.Text = "A-" & My.Application.Info.Version.Revision.ToString
        End If

    End Sub

    Private Sub Frm_Login_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        LoginFormShown = True
        pnlExpand.Visible = True
        pnlCollapse.Visible = False
        pnlCollapse.Location = pnlExpand.Location

        ConDb()
        txtuserid.Focus()

    End Sub
    ''' <summary>
    ''' Creates cn through the provider factory for the chosen back end, then three more connections
    ''' that copy cn's connection string, so all four point at the same database. None of them is
    ''' opened here.
    ''' </summary>
    Public Sub ConDb()

        If SqlData = True Then
            factory = DbProviderFactories.GetFactory("System.Data.SqlClient")

            cn = factory.CreateConnection()

            cn.ConnectionString = SQLConnectionString

        Else
            'if access database is selected

            Dim path As String = Application.StartupPath + "\DataBase.txt"

            If IO.File.Exists(path) = True Then

                ' The folder from the DBPath key in DataBase.txt, plus DbName and ".mdb", gives
                ' the file path: folder F and name X give F\X.mdb. If DataBase.txt is missing,
                ' OledbConnectionString keeps whatever value it already had.
                OledbName = INIRead(path, "DBPath", "DBPath", "") + "\" + DbName + ".mdb"

                OledbConnectionString = "Provider = Microsoft.Jet.OLEDB.4.0;Data Source=" + OledbName + ";Jet OLEDB:Engine Type=4;Jet OLEDB:Database Password=" + Oledb_Password

            End If


            factory = DbProviderFactories.GetFactory("System.Data.OleDb")

            cn = factory.CreateConnection()
            cn.ConnectionString = OledbConnectionString

        End If

        'ConCommit
        ConCommit = factory.CreateConnection
        ConCommit.ConnectionString = cn.ConnectionString.ToString

        ConFtpUpload = factory.CreateConnection
        ConFtpUpload.ConnectionString = cn.ConnectionString.ToString

        ConSettings = factory.CreateConnection
        ConSettings.ConnectionString = cn.ConnectionString.ToString

    End Sub

    Private Sub Fill_List()
        Dim sql As String
        Dim ds, ds1 As DataSet

        ds = New DataSet

        ' SQL Server's FORMAT takes .NET patterns, where "mm" means minutes and "MMM" the month
        ' abbreviation. Access's Format takes "mmm" for the month, so each back end gets its own
        ' spelling of month and two-digit year.
        Dim periodFormat As String = If(SqlData, "MMM-yy", "mmm-yy")
        sql = "select comcd as [ID], comnm as [Company Name], format(per1,'" & periodFormat & "') + ' To ' + format(per2,'" & periodFormat & "') as [Accounting Period],per1,per2 " &
        "from commst order by comcd"

        ds1 = New DataSet
        adp = DataAdapter(sql)
        adp.Fill(ds)

        With dgvCompany
            .DataSource = ds.Tables(0)
            .AutoResizeColumns()
            .RowHeadersVisible = False
            .ReadOnly = True
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToOrderColumns = False
            .AllowUserToResizeColumns = False
            .AllowUserToResizeRows = False
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect


            .Columns("ID").Width = 50
            .Columns("Company Name").Width = 220
            .Columns("Accounting Period").Width = 150

            ' The raw period dates stay in the bound table, while only the formatted period column
            ' is shown.
            .Columns("per1").Visible = False
            .Columns("per2").Visible = False


        End With

        ' The company panel appears and takes focus only when at least one company row was loaded.
        If dgvCompany.RowCount > 0 Then

            pnlCompany.Visible = True
            pnlCompany.Location = Panel1.Location
            dgvCompany.Focus()
        End If


    End Sub

End Class
