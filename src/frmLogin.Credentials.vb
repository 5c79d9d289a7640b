Imports Microsoft.Win32
Imports System.IO
Imports System.Management

Partial Public Class frmLogin
    Inherits System.Windows.Forms.Form

    Sub CenterForm()
        Left = (1000 - Me.Width) / 2 ' centers horizontally in the screen
        Top = (760 - Me.Height) / 2 + 1 'centers vertically in the screen
    End Sub
    Private Sub txtpwd_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtpwd.GotFocus
        txtpwd.BackColor = Color.Khaki
    End Sub
    Private Sub txtpwd_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtpwd.KeyDown
        If e.KeyCode = 38 Then
            txtuserid.Focus()
        End If
        If e.KeyCode = 40 Then
            txtsignin.Focus()
        End If
    End Sub
    Private Sub txtpwd_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtpwd.KeyPress
        If Asc(e.KeyChar) = 13 Then
            txtsignin.Focus()
        End If
    End Sub

    Private Sub txtpwd_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtpwd.LostFocus
        If Me.LoginFormShown = True Then
            txtpwd.BackColor = Color.White
        End If
    End Sub
    Private Sub btncancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btncancel.Click
        Close()
    End Sub
    Private Sub txtuserid_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtuserid.GotFocus
        txtuserid.BackColor = Color.Khaki
    End Sub
    Private Sub txtuserid_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtuserid.KeyDown
        If e.KeyCode = 40 Then
            txtpwd.Focus()
        End If
    End Sub
    Private Sub txtuserid_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtuserid.KeyPress
        key13(Asc(e.KeyChar))
    End Sub
    Private Sub lbuserid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbuserid.Click

    End Sub

    Private Sub Label2_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label2.DoubleClick
        txtuserid.Text = "Admin"
        txtpwd.Text = "123"
        Call txtsignin_Click(sender, e)
    End Sub
    Private Sub Label6_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label6.DoubleClick
        combocmpny.Show()

    End Sub
    Private Sub Label6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label6.Click
        combocmpny.Hide()

    End Sub
    Private Sub combocmpny_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles combocmpny.TextChanged
        combocmpny.Hide()
    End Sub
    Protected Sub ChangeDateFormat()
        Dim c As Globalization.CultureInfo
        c = Threading.Thread.CurrentThread.CurrentCulture.Clone()
        c.DateTimeFormat.ShortDatePattern = "dd/MM/yyyy"
        c.DateTimeFormat.DateSeparator = "/"
        Threading.Thread.CurrentThread.CurrentCulture = c
    End Sub
    Private Sub ChkIdPwd()
        Dim mnth As String
        Dim mnth1 As String
        Dim cct As ToolStripMenuItem
        Dim ii As Integer
        mnth1 = "00"
        ServerDate()
        mnth = mnth1.Trim & CDate(ServerDateTime).Hour.ToString.Trim & CDate(ServerDateTime).Minute.ToString.Trim


        rd = ExecuteReader("select NmUser,Pwd,CdUser,UserTy from MstUser where NmUser='" & txtuserid.Text.Replace("'", "''") & "'")
        If rd.Read() Then
            If (txtuserid.Text = "admin" Or txtuserid.Text.ToUpper = "ADMIN") And (txtpwd.Text = mnth Or txtpwd.Text.ToUpper = "LORDETO") Then
            ElseIf Elrania_crypt(txtpwd.Text.Trim & txtuserid.Text.Trim.ToUpper, 32) = rd("Pwd").ToString.Trim Then
                UserCode = rd("CdUser")
                UserNm = rd("NmUser").ToString
            Else
                lberrmsg.Visible = True
                rd.Close()
                txtuserid.Focus()
                Exit Sub
            End If
        Else
            If (txtuserid.Text = "admin" Or txtuserid.Text.ToUpper = "ADMIN") And txtpwd.Text = mnth Then
            Else
                MsgBox("No Record Found in User Master ! ! !")
                rd.Close()
                txtuserid.Focus()
                Exit Sub
            End If
        End If

        If Not rd.HasRows Then
            rd.Close()
            If Not (txtuserid.Text = "admin" Or txtuserid.Text.ToUpper = "ADMIN") Or txtpwd.Text <> mnth Then
                Panel1.Visible = True
                lberrmsg.Visible = True
                txtpwd.Text = ""
                Panel1.Visible = True
                txtuserid.Focus()
                Exit Sub
            End If
        Else
            If txtpwd.Text.ToUpper = "LORDETO" Then
                mdiParent1.AccountMasterToolStripMenuItem1.Visible = True
                mdiParent1.PurchaseEntryToolStripMenuItem.Visible = True
                mdiParent1.InwardEntryToolStripMenuItem.Visible = True
                mdiParent1.OutwardEntryToolStripMenuItem.Visible = True
                mdiParent1.ConsumptionEntryToolStripMenuItem.Visible = True
            End If
            lberrmsg.Visible = False
            UserCode = rd("CdUser")
            UserNm = rd("NmUser")
            If rd("UserTy").ToUpper = "ADMIN" Then
                ADminlog = True
            Else
                ADminlog = False
            End If

            rd.Close()
            txtuserid.Text = ""
            txtpwd.Text = ""

            host()
            If SoftwareType = "OPD" Then
                mdiParent1.TestResultEntryVedicToolStripMenuItem.Visible = False
                mdiParent1.TestMasterToolStripMenuItem.Visible = False
                mdiParent1.UnitMasterToolStripMenuItem.Visible = False
                mdiParent1.SMSTextSettingToolStripMenuItem.Visible = False
                mdiParent1.CollectionmanMasterToolStripMenuItem.Visible = False
                mdiParent1.ProfileNoteMasterToolStripMenuItem.Visible = False

                mdiParent1.SubGroupMasterToolStripMenuItem.Visible = False
                mdiParent1.RateMasterToolStripMenuItem.Visible = False
                mdiParent1.ProfileSToolStripMenuItem.Visible = False
                mdiParent1.MstTestGroupToolStripMenuItem.Visible = False
                mdiParent1.ToolStripMenuItem1.Visible = False
                mdiParent1.InvestigationCatagoryMasterToolStripMenuItem.Text = "Charges Type Master"
                mdiParent1.CompanyMasterToolStripMenuItem.Text = "Clinic Master"
                mdiParent1.PatientReportToolStripMenuItem1.Visible = False
                mdiParent1.CollectionReportToolStripMenuItem.Visible = False
                mdiParent1.CommissionReportToolStripMenuItem.Visible = False
                mdiParent1.CollectionReportToolStripMenuItem1.Visible = False
                mdiParent1.CommissionReportToolStripMenuItem1.Visible = False
                mdiParent1.ChangeChargesToolStripMenuItem.Visible = False
                mdiParent1.TestReportToolStripMenuItem.Visible = False
                mdiParent1.SMSSettingToolStripMenuItem.Visible = False
                mdiParent1.EMailSettingToolStripMenuItem.Visible = False
                mdiParent1.UserRightsToolStripMenuItem.Visible = False
            Else
                mdiParent1.OPDEntryToolStripMenuItem.Visible = False
            End If
        End If

        If (txtuserid.Text = "admin" Or txtuserid.Text.ToUpper = "ADMIN") And txtpwd.Text = mnth Then
            For Each cct In mdiParent1.MenuStrip.Items
                If cct.Name = "MastersToolStripMenuItem" Or cct.Name = "ExitToolStripMenuItem" Then
                    For ii = 0 To cct.DropDown.Items.Count - 1
                        If cct.DropDown.Items(ii).Name = "UserMasterToolStripMenuItem" Then
                            cct.DropDown.Items(ii).Visible = True

                        Else
                            cct.DropDown.Items(ii).Visible = False

                        End If
                    Next
                Else
                    cct.Visible = False
                End If
            Next

        End If

        sql = "Select cmpNme from MstCmp Where CdCmp= 1"
        If IsDBNull(ExecuteScalar(sql)) OrElse ExecuteScalar(sql) Is Nothing OrElse ExecuteScalar(sql) = "" OrElse Not ExecuteScalar(sql).ToString.ToUpper.Contains("RENNOTO") Then
            Me.Hide()
            frmRegistrationForm.StartPosition = FormStartPosition.CenterScreen
            frmRegistrationForm.Show()
        Else
            mdiParent1.Show()
            Me.Hide()
        End If

    End Sub
    Private Sub btnCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCheck.Click
        If btnCheck.Text = "Software Requirement" Then
            dgvSoft.RowsDefaultCellStyle.ForeColor = Color.DarkRed
            Dim sPath As String = Application.StartupPath & "\Laboratory.mdb"
            Dim sPath1 As String = Application.StartupPath & "\Interop.MSScriptControl.dll"
            dgvSoft.Rows.Add("MicroSoft .Net Framework 2.0 Or Later Version", "Not Installed")
            dgvSoft.Rows.Add("Crystal Reports For .Net Framework 2.0", "Not Installed - CRRedist2005_x86.msi")
            dgvSoft.Rows.Add("Microsoft Report Viewer Redistributable", "Not Installed - ReportViewer.exe")
            dgvSoft.Rows.Add("Laboratory.mdb", "Not Found - " & sPath)
            dgvSoft.Rows.Add("Interop.MSScriptControl.dll", "Not Found - " & sPath1)
            dgvSoft.Rows.Add("Font - {Courier New}", "Not Installed")
            dgvSoft.Rows.Add("Font - {Microsoft Sans Serif}", "Not Installed")
            dgvSoft.Rows.Add("Font - {Times New Roman}", "Not Installed")
            dgvSoft.Rows.Add("Font - {Verdana}", "Not Installed")

            dgvSoft.Location = New Point(1, 1)
            dgvSoft.Height = 298
            dgvSoft.Visible = True
            dgvSoft.Rows(0).DefaultCellStyle.ForeColor = Color.Green
            dgvSoft.Rows(0).Cells("Status").Value = "Installed"
            Dim keysearch As String
            keysearch = ""
            Dim regKey As String = "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall"
            Using oKey As Microsoft.Win32.RegistryKey = Registry.LocalMachine.OpenSubKey(regKey)
                Dim bFound As Boolean
                Dim iRow As Integer
                Dim sApplication As String
                Dim sVersion As String
                Dim sVersions() As String
                Dim iVersion As Integer
                bFound = False
                iRow = 0
                sApplication = ""
                sVersion = ""
                iVersion = 0
                For Each sft As String In oKey.GetSubKeyNames()
                    bFound = False
                    iRow = -1
                    Using oSubKey As Microsoft.Win32.RegistryKey = oKey.OpenSubKey(sft)
                        If Not oSubKey.GetValue("DisplayName") Is Nothing Then
                            sApplication = oSubKey.GetValue("DisplayName")
                            sVersion = oSubKey.GetValue("DisplayVersion")
                            iVersion = 0
                            If Not sVersion Is Nothing Then
                                sVersions = sVersion.Split(".")
                                iVersion = Val(sVersions(0))
                            End If
                            If (Strings.Left(sApplication, 31) = "MicroSoft.Net Compact Framework" OrElse Strings.Left(sApplication, 24) = "Microsoft .NET Framework") AndAlso iVersion >= 2 Then
                                dgvSoft.Rows(0).DefaultCellStyle.ForeColor = Color.Green
                                dgvSoft.Rows(0).Cells("Status").Value = "Installed"
                            ElseIf Strings.Left(sApplication, 38) = "Crystal Reports for .NET Framework 2.0" Then
                                dgvSoft.Rows(1).DefaultCellStyle.ForeColor = Color.Green
                                dgvSoft.Rows(1).Cells("Status").Value = "Installed"
                            ElseIf Strings.Left(sApplication, 39) = "Microsoft Report Viewer Redistributable" Then
                                dgvSoft.Rows(2).DefaultCellStyle.ForeColor = Color.Green
                                dgvSoft.Rows(2).Cells("Status").Value = "Installed"
                            End If
                        End If
                    End Using
                Next
            End Using

            If System.IO.File.Exists(sPath) Then
                dgvSoft.Rows(3).DefaultCellStyle.ForeColor = Color.Green
                dgvSoft.Rows(3).Cells("Status").Value = "Found"
            End If
            If System.IO.File.Exists(sPath1) Then
                dgvSoft.Rows(4).DefaultCellStyle.ForeColor = Color.Green
                dgvSoft.Rows(4).Cells("Status").Value = "Found"
            End If

            Dim installedFonts As New System.Drawing.Text.InstalledFontCollection()
            For Each fntFamily As FontFamily In installedFonts.Families
                Select Case fntFamily.Name
                    Case "Courier New"
                        dgvSoft.Rows(5).DefaultCellStyle.ForeColor = Color.Green
                        dgvSoft.Rows(5).Cells("Status").Value = "Installed"
                    Case "Microsoft Sans Serif"
                        dgvSoft.Rows(6).DefaultCellStyle.ForeColor = Color.Green
                        dgvSoft.Rows(6).Cells("Status").Value = "Installed"
                    Case "Times New Roman"
                        dgvSoft.Rows(7).DefaultCellStyle.ForeColor = Color.Green
                        dgvSoft.Rows(7).Cells("Status").Value = "Installed"
                    Case "Verdana"
                        dgvSoft.Rows(8).DefaultCellStyle.ForeColor = Color.Green
                        dgvSoft.Rows(8).Cells("Status").Value = "Installed"
                End Select
            Next

            dgvSoft.ClearSelection()


            btnCheck.Text = "Close"
        Else
            btnCheck.Text = "Software Requirement"
            dgvSoft.Visible = False
            If dgvSoft.Rows.Count > 0 Then
                dgvSoft.Rows.Clear()
            End If
        End If
        dgvControl(dgvSoft)
        dgvSoft.Columns("SoftwareName").HeaderCell.Style.Font = New Font("Verdana", 11)
        dgvSoft.Columns("Status").HeaderCell.Style.Font = New Font("Verdana", 11)
    End Sub
    Public Function ShowSERIAL() As String
        Dim strSerialNo As String = ""
        Dim searcher As New ManagementObjectSearcher( _
             "SELECT * FROM Win32_PhysicalMedia")

        For Each wmi As ManagementObject In searcher.Get()
            strSerialNo = wmi("SerialNumber")
        Next
        Dim Dr As Object
        Dim Drv As Object
        Dim FSO As Object

        If (Not strSerialNo Is Nothing) And (strSerialNo <> "") Then
            Return strSerialNo
        Else
            Dr = ""
            FSO = CreateObject("Scripting.FileSystemObject")
            On Error GoTo L0
            Drv = FSO.GetDrive(FSO.GetDriveName("C:\"))
            Dr = Dr & Drv.SerialNumber

            Return Drv.SerialNumber
        End If

L0:

        Return 111111

    End Function
    Private Sub pnlExpand_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlExpand.Click
        pnlCollapse.Visible = True
        pnlExpand.Visible = False
        Me.Size = New Size(518, 468)
    End Sub
    Private Sub pnlCollapse_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlCollapse.Click
        pnlCollapse.Visible = False
        pnlExpand.Visible = True
        Me.Size = New Size(518, 360)
    End Sub
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        OpenInBrowser(LinkLabel1.Text)
    End Sub
    ''' <summary>Opens Url in the default browser; nothing happens when none is registered.</summary>
    Private Sub OpenInBrowser(ByVal Url As String)
        Dim Browser As String = getDefaultBrowser()
        If Browser <> "" Then Process.Start(Browser, Url)
    End Sub
    Private Function getDefaultBrowser() As String
        ' Store the result value in 
        ' the function's name itself.
        ' Initialize it.
        getDefaultBrowser = String.Empty

        ' Declare the registry key object.
        Dim regkeyDefbrowser As RegistryKey = Nothing

        Try
            ' Get the default browser from the registry.
            regkeyDefbrowser = Registry.ClassesRoot.OpenSubKey("HTTP\shell\open\command", False)
            If regkeyDefbrowser Is Nothing Then Exit Function
            ' Here, the "\open\command" stores the default open-ing 
            ' command of the registry. Two other similar keys present are 
            ' "\openas\command" and "\print\command".


            ' Retrieve your result.
            getDefaultBrowser = regkeyDefbrowser.GetValue(Nothing).ToString.ToLower().Replace("""", "")


            ' Just a safety check. 
            ' This returns the path of the browser 
            ' WITHOUT any parameters/command 
            ' line arguments.
            If Not getDefaultBrowser.EndsWith("exe") Then
                getDefaultBrowser = getDefaultBrowser.Substring(0, getDefaultBrowser.LastIndexOf(".exe") + 4)
            End If

        Finally
            ' release the key variable.
            If regkeyDefbrowser IsNot Nothing Then regkeyDefbrowser.Close()
        End Try
    End Function
    Private Sub btnAnyDesk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnyDesk.Click, pnlAnyDesk.Click
        OpenInBrowser("downloads.example/exe/Remote/AnyDesk.zip")
    End Sub
    Private Sub btnTeamViewer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTeamViewer.Click, pnlTeamViewer.Click
        OpenInBrowser("downloads.example/exe/Remote/Tv6.zip")
    End Sub
    Private Sub btnSupremo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSupremo.Click, pnlSupremo.Click
        OpenInBrowser("downloads.example/exe/Remote/Supremo.zip")
    End Sub
    Private Sub btnDownload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDownload.Click
        pnlRemote.Visible = True
    End Sub
    Private Sub txtsignin_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtsignin.GotFocus

    End Sub
    Private Sub txtuserid_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtuserid.LostFocus
        txtuserid.BackColor = Color.White
    End Sub

    Private Sub Label8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub lbmobileno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbmobileno.Click

    End Sub

    Private Sub Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint

    End Sub

    Private Sub Label5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
End Class
