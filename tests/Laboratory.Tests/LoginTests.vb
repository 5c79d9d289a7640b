Imports Laboratory

Public Class LoginTests

    <Fact>
    Public Sub LoginWindowLoadsWithDateFormatAndAccessVersion()
        ' The window is shown and DoEvents lets its load work run before the thread's date
        ' pattern, the version label and SqlData are checked.
        Using f As New frmLogin
            f.Show()
            Application.DoEvents()
            Assert.Equal("dd/MM/yyyy", Threading.Thread.CurrentThread.CurrentCulture.DateTimeFormat.ShortDatePattern)
            Assert.StartsWith("A-", f.lblproductversion.Text)
            Assert.False(SqlData)
        End Using
    End Sub

    <Fact>
    Public Sub FirstSignInBuildsTheDatabaseAndClearDataCreatesAdmin()
        FreshDatabase()
        ' FreshDatabase leaves MstVersion at 196 before anyone has signed in.
        Assert.Equal(196, CInt(ExecuteScalar("Select AppVersion From MstVersion")))
        ' Signing in as CLEAR with DATA empties the database and makes the ADMIN user with code
        ' 10001.
        SignIn("CLEAR", "DATA")
        Assert.Contains("Database Cleared ! ! !", Messages)
        Assert.Equal("ADMIN", ExecuteScalar("Select NmUser From MstUser Where CdUser=10001").ToString.Trim)

        ' A wrong password keeps the login window up with its error label showing.
        SignIn("ADMIN", "999")
        Assert.True(Forms.frmLogin.lberrmsg.Visible)

        ' The sign-in itself is tried behind the registration check: the company carries its mark.
        ExecuteNonQuery("Update MstCmp Set CmpNmE='Test Lab RENNOTO' Where CdCmp=1")
        SignIn("ADMIN", "123")
        ' With the company marked, ADMIN with 123 opens the main window as user 10001 with
        ' ADminlog set.
        Assert.Equal(10001, UserCode)
        Assert.True(Forms.mdiParent1.Visible)
        Assert.True(ADminlog)
        LogOff()
    End Sub

    <Fact>
    Public Sub UnregisteredCompanyGoesToRegistration()
        FreshDatabase()
        SignIn("CLEAR", "DATA")
        ' With the company name left unmarked, even the right password opens registration instead
        ' of the main window.
        SignIn("ADMIN", "123")
        Assert.True(Forms.frmRegistrationForm.Visible)
        Assert.False(Forms.mdiParent1.Visible)
        Forms.frmRegistrationForm.Close()
    End Sub

End Class
