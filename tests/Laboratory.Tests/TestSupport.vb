Imports System.Reflection
Imports Laboratory

''' <summary>
''' What the tests share: a fresh database built by the program's own code, and an answer to every
''' message box the program shows (its text is kept in Messages).
''' </summary>
Friend Module TestSupport

    Public ReadOnly Messages As New List(Of String)
    Public Answer As DialogResult = DialogResult.Yes
    Private WithEvents Closer As Timer

    ''' <summary>The program's default form instances (My.Forms).</summary>
    Public ReadOnly Property Forms As Global.Laboratory.My.MyProject.MyForms
        Get
            Return Global.Laboratory.My.MyProject.Forms
        End Get
    End Property

    Private Sub Closer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Closer.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.GetType().Name = "MessageBoxForm" Then
                Messages.Add(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f))
                f.DialogResult = Answer
                f.Close()
            End If
        Next
    End Sub

    ''' <summary>Connects the program to a new database file in a temp folder and builds its tables.</summary>
    Public Function FreshDatabase() As String
        If Closer Is Nothing Then
            Closer = New Timer With {.Interval = 50}
            Closer.Start()
        End If
        ' A main window a test left open logs off, so its timers don't reach the new database.
        For Each Main As mdiParent1 In Application.OpenForms.OfType(Of mdiParent1).ToList()
            If Main.Visible Then Main.LogOffToolStripMenuItem.PerformClick()
        Next
        Application.DoEvents()
        Messages.Clear()
        Dim Folder As String = Path.Combine(Path.GetTempPath(), "labtest-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Folder)
        OledbName = Path.Combine(Folder, "Laboratory.mdb")
        OledbConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & OledbName & ";Jet OLEDB:Engine Type=4;Jet OLEDB:Database Password="
        Forms.frmLogin.ConDb()
        DbStructure()
        Return Folder
    End Function

    ''' <summary>Types a user and password into the login window and presses Sign In.</summary>
    Public Sub SignIn(ByVal User As String, ByVal Password As String)
        Dim Login As frmLogin = Forms.frmLogin
        Login.Show()
        ' The login window sets the day-first date format on its load's thread; a test may run on another.
        GetType(frmLogin).GetMethod("ChangeDateFormat", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Login, Nothing)
        Login.txtuserid.Text = User
        Login.txtpwd.Text = Password
        Login.txtsignin.PerformClick()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' A fresh database whose company is registered (the test begins behind the registration check),
    ''' with ADMIN made by the CLEAR / DATA command, signed in with the main window open.
    ''' </summary>
    Public Function SignedIn() As mdiParent1
        FreshDatabase()
        SignIn("CLEAR", "DATA")
        ExecuteNonQuery("Update MstCmp Set CmpNmE='Test Lab RENNOTO' Where CdCmp=1")
        SignIn("ADMIN", "123")
        Return Forms.mdiParent1
    End Function

    ''' <summary>Logs off, so that the next sign-in builds a new main window.</summary>
    Public Sub LogOff()
        If Forms.mdiParent1.Visible Then Forms.mdiParent1.LogOffToolStripMenuItem.PerformClick()
        Application.DoEvents()
    End Sub

End Module
