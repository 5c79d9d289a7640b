Partial Public Class frmLogin
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Click handler for the sign-in button. Before the normal credential check it scans the
    ''' trimmed, upper-cased user id and password for fixed command words. Some of these only show a
    ''' message or change stored settings and then fall through to the normal login. The
    ''' "CLEAR"/"DATA" and "NEW"/"DATA" pairs wipe tables and leave with Exit Sub. A password of
    ''' "KS" followed by digits can push the stored licence date forward. Only after all of that
    ''' does it compare the stored Ldt and CNP settings and hand off to ChkIdPwd.
    ''' </summary>
    Private Sub txtsignin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtsignin.Click

        ' DbStructure is called before any query in this handler, so every ExecuteScalar,
        ' ExecuteNonQuery, Get_Setting and Set_Setting call below runs after it has finished.
        DbStructure()


        ' SoftwareType is read from the MstCmp row whose CdCmp is 1. In this handler it is used
        ' only by the CLEAR DATA branch, where the value "OPD" also wipes the category, test-group
        ' and test master tables. The assignment goes into a variable declared outside this
        ' method, so the value stays after the handler returns.
        SoftwareType = ExecuteScalar("Select SoftwareType from MstCmp Where CdCmp= 1")


        ' Each command-word test trims and upper-cases the text first, so " ksreg " and "KsReg"
        ' both match. None of these first checks exits the handler. After the KSREG or KSDEMO
        ' update, control still goes on to the other checks and then to the normal login with the
        ' same text.
        If txtpwd.Text.Trim.ToUpper = "KSREG" Then
            ' Set_Setting stores the value 18 under Application/Type, and the KSDEMO branch below
            ' stores 4. The KSERROR and KSBUG branches read Application/Type back with Val and put
            ' it at the front of the number they display.
            Set_Setting("Application", "Type", 18, 1, 0, 0, 0)
            ' This UPDATE has no WHERE clause, so it changes every row in MstCMP: the SMS, email
            ' and interface flags are set to 'N' and MultiPC is set to 1. The KSDEMO branch below
            ' writes the same columns with 'Y' flags instead.
            ExecuteNonQuery("Update MstCMP Set IsSMS='N',IsEmail='N',IsInterface='N',MultiPC=1")
        End If
        If txtpwd.Text.Trim.ToUpper = "KSDEMO" Then
            Set_Setting("Application", "Type", 4, 1, 0, 0, 0)
            ExecuteNonQuery("Update MstCMP Set IsSMS='Y',IsEmail='Y',IsInterface='Y',MultiPC=1")
        End If
        ' CNP stays unassigned until near the end of the handler. There it receives the stored
        ' Application/CNP setting, which is compared with an encrypted copy of the stored Ldt
        ' value.
        Dim CNP As String

        ' CurrentLDT is one scratch string shared by several branches: the KSERROR error number,
        ' the KSINS installation text, the KSBUG number and the licence-extension date. It starts
        ' empty and is cleared again before the KSBUG check.
        Dim CurrentLDT As String = ""
        ' x1 holds the position that InStr returns in the KSINS test; that test only checks
        ' whether it is 0.
        Dim x1 As Integer
        If txtpwd.Text.Trim.ToUpper = "KSERROR" Then
            ' Get_Setting reads the stored Application/Ldt value as a string. The next line cuts
            ' fixed positions out of it, so the string must be at least 10 characters long, or
            ' Substring throws.
            CurrentLDT = Get_Setting("Application", "Ldt", "", 1, 0, 0, 0, 0)
            ' Offsets 0–1, 3–4 and 8–9 take the day, the month and the last two year digits from a
            ' "dd/MM/yyyy" string. Those six digits are turned into a number with Val, so a
            ' leading zero on the day is dropped. That number is then appended as text to Val of
            ' the stored Application/Type. For example, with Type 18 the result is "18" followed
            ' by the day, month and year digits, without the day's leading zero.
            CurrentLDT = Val(Get_Setting("Application", "Type", "", 1, 0, 0, 0, 0)) & Val(CurrentLDT.Substring(0, 2) & CurrentLDT.Substring(3, 2) & CurrentLDT.Substring(8, 2))
            ' Val turns the joined digit string into a number and 9548428 is added to it. The sum
            ' is converted back to text when it is stored in the String variable CurrentLDT, and
            ' that text is shown as the error number.
            CurrentLDT = Val(CurrentLDT) + 9548428
            ' The message joins ShortName, which is declared outside this method, with the
            ' computed number. Afterwards control goes on to the remaining checks and to the
            ' normal login.
            MsgBox("Invalid Name !!! " & ShortName.Trim & "  Error No." & CurrentLDT)
        End If
        ' The length guard matters: Substring(0, 5) on the next line throws if the trimmed
        ' password is shorter than five characters.
        If txtpwd.Text.Trim.Length >= 5 Then
            ' InStr returns 1 when "KSINS" sits at the very start of the first five characters and
            ' 0 otherwise. Any password that begins with KSINS, whatever follows, therefore shows
            ' the installation value.
            x1 = InStr(1, txtpwd.Text.Trim.ToUpper.Substring(0, 5), "KSINS")
            If x1 <> 0 Then
                ' The Application/InstalledOn setting is shown exactly as stored; it is not parsed
                ' or reformatted.
                CurrentLDT = Get_Setting("Application", "InstalledOn", "", 1, 0, 0, 0, 0)
                MsgBox("Installed On !!! " & CurrentLDT)
            End If
        End If
        ' The shared scratch string is cleared so that no value from the KSERROR or KSINS branches
        ' carries into the checks that follow.
        CurrentLDT = ""
        ' "KSBUG" and "KSDEBUG" both lead here. Unlike KSERROR, this branch uses today's date
        ' instead of the stored Ldt value.
        If txtpwd.Text.Trim.ToUpper = "KSBUG" OrElse txtpwd.Text.Trim.ToUpper = "KSDEBUG" Then
            ' Format with "dd/MM/yyyy" always gives ten characters, so the fixed substring offsets
            ' on the next line are always in range here.
            CurrentLDT = Format(Date.Today, "dd/MM/yyyy")
            ' The digits are built the same way as in the KSERROR branch: Val of the stored Type,
            ' followed by Val of the day, month and two-digit year. The same offset is then added
            ' on the next line, so both messages use one scheme applied to different dates.
            CurrentLDT = Val(Get_Setting("Application", "Type", "", 1, 0, 0, 0, 0)) & Val(CurrentLDT.Substring(0, 2) & CurrentLDT.Substring(3, 2) & CurrentLDT.Substring(8, 2))
            CurrentLDT = Val(CurrentLDT) + 9548428
            MsgBox("Invalid Command !!! " & ShortName.Trim & " Error No." & CurrentLDT)
        End If
        ' Both the user id and the password must match after trimming and upper-casing. This
        ' branch ends with Exit Sub, so ChkIdPwd is never reached and no one is signed in.
        If txtuserid.Text.Trim.ToUpper = "CLEAR" AndAlso txtpwd.Text.Trim.ToUpper = "DATA" Then

            ' Once this runs, a failure in any later statement of the handler is skipped and
            ' execution carries on with the next statement. A failed DELETE or INSERT therefore
            ' does not stop the reset, and the success message is shown anyway.
            On Error Resume Next
            Cmd.Connection = cn
            ' CreateCommand returns a new command that is already tied to cn, and every
            ' CommandText/ExecuteNonQuery pair below runs through this object.
            Cmd = cn.CreateCommand
            ' The connection is opened only when it is fully closed, so an already open connection
            ' is reused as it is.
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' Overwrites the name, address, contact and identifier columns of the company row
            ' whose CmpNo is '001' with fixed default text. The SoftwareType query above selects
            ' by CdCmp instead, so the two statements pick the row by different columns.
            Cmd.CommandText = "update MstCmp set  CmpNme='K-Lab Software',CmpAliase='',Sno=1,Add1='12 Sample Plaza, Main Road, ',Add2='Sampletown',City='Sampletown',Phone='',Mobile='5550100100,5550100200',Email='support@vendor.example',LicNo='',PanNo='',CmpTyp='',ShortName='KLAB',OnlineLabId='KLAB',OnlinePathologistId='' where CmpNo='001'"
            Cmd.ExecuteNonQuery()
            ' Sets the same flags as the KSDEMO password, on every MstCMP row.
            Cmd.CommandText = "Update MstCMP Set IsSMS='Y',IsEmail='Y',IsInterface='Y',MultiPC=1"
            Cmd.ExecuteNonQuery()

            ' Every doctor except the row named exactly 'Self' is removed, so that one default
            ' doctor entry remains.
            Cmd.CommandText = "Delete From MstDoctor Where DoctorName <> 'Self'"

            Cmd.ExecuteNonQuery()

            ' Each DELETE from here on has no WHERE clause, so it empties the whole table. The
            ' statements run one at a time with no transaction in this code, so a failure partway
            ' through leaves some tables emptied and others not.
            Cmd.CommandText = "Delete From MstHost"
            Cmd.ExecuteNonQuery()

            Cmd.CommandText = "Delete From MstMail"
            Cmd.ExecuteNonQuery()

            Cmd.CommandText = "Delete From MstPatient"
            Cmd.ExecuteNonQuery()

            Cmd.CommandText = "Delete From MstPrint"
            Cmd.ExecuteNonQuery()


            Cmd.CommandText = "Delete From MstInvoice"
            Cmd.ExecuteNonQuery()

            Cmd.CommandText = "Delete From MstRs232"
            Cmd.ExecuteNonQuery()

            Cmd.CommandText = "Delete From MstSendMail"
            Cmd.ExecuteNonQuery()

            Cmd.CommandText = "Delete From MstSMS"
            Cmd.ExecuteNonQuery()

            Cmd.CommandText = "Delete From TrnSMS"
            Cmd.ExecuteNonQuery()


            ' The test result tables TrnTest, TrnTestSub and TrnTestImage and the charge table are
            ' emptied next to one another.
            Cmd.CommandText = "Delete From TrnTest"
            Cmd.ExecuteNonQuery()

            Cmd.CommandText = "Delete From TrnTestSub"
            Cmd.ExecuteNonQuery()

            Cmd.CommandText = "Delete From TrnTestImage"
            Cmd.ExecuteNonQuery()

            Cmd.CommandText = "Delete From TrnCharges"
            Cmd.ExecuteNonQuery()

            ' Emptying TrnUserLog removes the stored user activity history together with the
            ' patient data.
            Cmd.CommandText = "Delete From TrnUserLog"
            Cmd.ExecuteNonQuery()

            ' All users are deleted. The INSERT below must run after this DELETE, or the new
            ' administrator row would be deleted with the rest.
            Cmd.CommandText = "Delete From MstUser"

            Cmd.ExecuteNonQuery()
            ' Puts back one administrator, CdUser 10001 with user type 'Admin'. A fixed password
            ' string is passed through Elrania_crypt with 32, the same call used later to check
            ' the CNP setting. This goes through the shared ExecuteNonQuery helper instead of Cmd,
            ' so whether it uses the same connection depends on that helper.
            ExecuteNonQuery("Insert Into MstUser (CdUser,NmUser,Pwd,UserTy) Values(10001,'ADMIN','" & Elrania_crypt("123ADMIN", 32) & "','Admin')")

            Cmd.CommandText = "Delete From MstUserRights"
            Cmd.ExecuteNonQuery()

            Cmd.CommandText = "Delete From MstStaffExpenses"
            Cmd.ExecuteNonQuery()

            ' MstRegistry is emptied before the many INSERTs below. Without this, every default
            ' row would be added next to the existing rows instead of replacing them.
            Cmd.CommandText = "Delete From MstRegistry"
            Cmd.ExecuteNonQuery()
            ' Only when the company row's SoftwareType is exactly "OPD" are the category,
            ' test-group and test masters also wiped. For any other value the test definitions
            ' survive the reset.
            If SoftwareType = "OPD" Then

                Cmd.CommandText = "Delete From MstCatagory"
                Cmd.ExecuteNonQuery()
                Cmd.CommandText = "Delete From MstTestGroup"
                Cmd.ExecuteNonQuery()
                Cmd.CommandText = "Delete From MstTest"
                Cmd.ExecuteNonQuery()
            End If


            '***    MST REGISTRY   ***

            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('Application','BackColor','-1','-\NoHost/-',0)"
            Cmd.ExecuteNonQuery()
            ' Every default settings row has the same shape: Section, Key1, the value in Data1,
            ' the host marker '-\NoHost/-' and a ReportFormat number. ReportFormat 0 holds general
            ' application settings; higher numbers hold separate copies of the report and bill
            ' settings, one set per layout.
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('Application','ChargeOn','Test Profile','-\NoHost/-',0)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('Application','LabNo','Single','-\NoHost/-',0)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('Application','ProfileSortOrder','Alphabatic','-\NoHost/-',0)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('Application','DoctorSortOrder','Alphabatic','-\NoHost/-',0)"
            Cmd.ExecuteNonQuery()

            ' Hematology starts turned off ('0') with port COM1. The same Section and key are
            ' written again through Set_Setting at the end of this branch.
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('Hematology','IsEnabled','0','-\NoHost/-',0)"
            Cmd.ExecuteNonQuery()

            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('Hematology','PortName','COM1','-\NoHost/-',0)"
            Cmd.ExecuteNonQuery()

            ' The backup path starts as an empty string, so a reader of this key gets an empty
            ' value rather than no row.
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('BackupPath','BackupPath','','-\NoHost/-',0)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('NewProfile','YesNo','0','-\NoHost/-',0)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('TestReport','UploadReport','N','-\NoHost/-',0)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('TestReport','UploadMessage','N','-\NoHost/-',0)"
            Cmd.ExecuteNonQuery()
            'Report Save Preview 
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('ReportSaveButton','SavePrint','S','-\NoHost/-',0)"
            ' The value 'S' is stored under ReportSaveButton/SavePrint. The rows after it switch
            ' on preview and the no-commission option with '1'.
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('ShowPreview','IsEnabled','1','-\NoHost/-',0)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('NoCommission','IsEnabled','1','-\NoHost/-',0)"
            Cmd.ExecuteNonQuery()
            ' Invoice No
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('Application','InvoiceNo','0','-\NoHost/-',0)"
            Cmd.ExecuteNonQuery()
            ' Invoice numbering starts at '0'. InvoiceFormat '00000' is a five-character zero
            ' pattern, and the same pattern is used for every PrefixLabNo row below.
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('Application','InvoiceOn','Single','-\NoHost/-',0)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('Application','InvoiceFormat','00000','-\NoHost/-',0)"
            Cmd.ExecuteNonQuery()
            ' PatientBill/SetAsDefault is '4', so among the PatientBill layout numbers written
            ' below, 4 is the value stored as the default.
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','SetAsDefault','4','-\NoHost/-',0)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('Collection','IsEnabled','1','-\NoHost/-',0)"
            Cmd.ExecuteNonQuery()
            ' The SMS send port and the SMS read port start on different serial ports, COM1 and
            ' COM2. The send port matches the default hematology port.
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('SMSSendPort','PortName','COM1','-\NoHost/-',0)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('SMSReadPort','PortName','COM2','-\NoHost/-',0)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('Application','InvoiceOnEveryBill','0','-\NoHost/-',0)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientHistory','IsEnabled','1','-\NoHost/-',0)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PaidAmount','IsEnabled','1','-\NoHost/-',0)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('SaveMessage','IsEnabled','1','-\NoHost/-',0)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('HighlightLine','IsEnabled','1','-\NoHost/-',0)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('ProfileNote','CellCounter','','-\NoHost/-',0)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('ProfileNote','Analyzer','','-\NoHost/-',0)"
            Cmd.ExecuteNonQuery()
            ' This is the only statement here with a single space after Into; SQL ignores the
            ' difference in spacing.
            Cmd.CommandText = "Insert Into MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('NoNegativeCommission','IsEnabled','1','-\NoHost/-',0)"
            Cmd.ExecuteNonQuery()
            ' SMS Setting
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('SMSSetting','LabNo','0','-\NoHost/-',0)"
            Cmd.ExecuteNonQuery()
            ' The SMSSetting rows hold one flag per field, where '1' switches the field on and '0'
            ' switches it off. With these defaults the date and patient name are on, and lab
            ' number, gender, age and age type are off.
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('SMSSetting','Date','1','-\NoHost/-',0)"
            Cmd.ExecuteNonQuery()
            ' DateFormat 'dd/MM' is a .NET custom format string that gives a two-digit day and
            ' month.
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('SMSSetting','DateFormat','dd/MM','-\NoHost/-',0)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('SMSSetting','PatientName','1','-\NoHost/-',0)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('SMSSetting','Gender','0','-\NoHost/-',0)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('SMSSetting','Age','0','-\NoHost/-',0)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('SMSSetting','AgeType','0','-\NoHost/-',0)"
            Cmd.ExecuteNonQuery()
            ' SMSSize is stored as '160', the character limit of a single standard text message.
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('SMSSetting','SMSSize','160','-\NoHost/-',0)"
            Cmd.ExecuteNonQuery()
            ' The cancel interval is split into four keys: days, hours, minutes and seconds. With
            ' these defaults it adds up to 0 days, 0 hours, 5 minutes and 0 seconds.
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('SMSSetting','CancelDays','0','-\NoHost/-',0)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('SMSSetting','CancelHours','0','-\NoHost/-',0)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('SMSSetting','CancelMinutes','5','-\NoHost/-',0)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('SMSSetting','CancelSeconds','0','-\NoHost/-',0)"
            Cmd.ExecuteNonQuery()
            ' The delete interval uses the same four-part layout: 30 days, with the hours, minutes
            ' and seconds keys set to 0.
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('SMSSetting','DeleteDays','30','-\NoHost/-',0)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('SMSSetting','DeleteHours','0','-\NoHost/-',0)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('SMSSetting','DeleteMinutes','0','-\NoHost/-',0)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('SMSSetting','DeleteSeconds','0','-\NoHost/-',0)"
            Cmd.ExecuteNonQuery()

            ' AskDuePrint and ShowPrintDialog are both switched on with '1'.
            ' TestReport/SetAsDefault '1' stores 1 as the default test-report layout number.
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('AskDuePrint','IsEnabled','1','-\NoHost/-',0)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('ShowPrintDialog','IsEnabled','1','-\NoHost/-',0)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('TestReport','SetAsDefault','1','-\NoHost/-',0)"
            Cmd.ExecuteNonQuery()

            ' From here the TestReport rows carry ReportFormat 1, the first of the two test-report
            ' layouts written below. The layout has its own header switches, which all start off.
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('TestReport','LabNameEnabled','0','-\NoHost/-',1)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('TestReport','AddressEnabled','0','-\NoHost/-',1)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('TestReport','PhoneEnabled','0','-\NoHost/-',1)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('TestReport','ReportFormat','1','-\NoHost/-',1)"
            Cmd.ExecuteNonQuery()
            'Footer
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('TestReport','Footer3','{\rtf1\ansi\ansicpg1252\deff0\deflang1033{\fonttbl{\f0\fnil\fcharset0 Microsoft Sans Serif;}}\viewkind4\uc1\pard\f0\fs17                                                                              \par}            ','-\NoHost/-',1)"
            ' The RTF footer texts are stored exactly as written. Backslashes have no special
            ' meaning inside a VB string or a SQL literal. A single quote added inside any of
            ' these values would end the SQL literal early and make the statement fail.
            Cmd.ExecuteNonQuery()

            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('TestReport','Footer4','{\rtf1\ansi\ansicpg1252\deff0\deflang1033{\fonttbl{\f0\fnil\fcharset0 Microsoft Sans Serif;}}\viewkind4\uc1\pard\f0\fs17\par}            ','-\NoHost/-',1)"
            Cmd.ExecuteNonQuery()

            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('TestReport','Footer5','{\rtf1\ansi\ansicpg1252\deff0\deflang1033{\fonttbl{\f0\fnil\fcharset0 Microsoft Sans Serif;}}\viewkind4\uc1\pard\f0\fs17\par}            ','-\NoHost/-',1)"
            Cmd.ExecuteNonQuery()

            ' Each footer text has a matching FooterNEnabled flag. All the flags start at '0', so
            ' the stored footer text is written but switched off.
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('TestReport','Footer3Enabled','0','-\NoHost/-',1)"
            Cmd.ExecuteNonQuery()

            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('TestReport','Footer4Enabled','0','-\NoHost/-',1)"
            Cmd.ExecuteNonQuery()

            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('TestReport','Footer5Enabled','0','-\NoHost/-',1)"
            Cmd.ExecuteNonQuery()

            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('TestReport','BoxLine','B','-\NoHost/-',1)"
            Cmd.ExecuteNonQuery()
            ' PrefixLabNo reuses the five-zero pattern. DefaultPrinter is the text 'Default' for
            ' this layout, while layout 2 below names a specific printer.
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('TestReport','PrefixLabNo','00000','-\NoHost/-',1)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('TestReport','DefaultPrinter','Default','-\NoHost/-',1)"
            Cmd.ExecuteNonQuery()
            ' The ...Change keys for the header, profile and test parts are all 'C', and
            ' AbnormalValueChange alone is 'N'.
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('TestReport','LabNameChange','C','-\NoHost/-',1)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('TestReport','AddressChange','C','-\NoHost/-',1)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('TestReport','PhoneChange','C','-\NoHost/-',1)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('TestReport','ProfileChange','C','-\NoHost/-',1)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('TestReport','TestGroupChange','C','-\NoHost/-',1)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('TestReport','TestSubGroupChange','C','-\NoHost/-',1)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('TestReport','TestHeadingChange','C','-\NoHost/-',1)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('TestReport','TestNameChange','C','-\NoHost/-',1)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('TestReport','AbnormalValueChange','N','-\NoHost/-',1)"
            Cmd.ExecuteNonQuery()
            ' Style values are CSS-like strings of property:value pairs separated by semicolons.
            ' In layout 1 every style uses black (#000000), and only the underline and the point
            ' sizes differ between parts.
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('TestReport','TestGroup','text-align:Left; font-family:Courier New; font-size:9.75pt; font-weight:bold; color:#000000','-\NoHost/-',1)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('TestReport','TestSubGroup','text-align:Left; font-family:Courier New; font-size:9.75pt; font-weight:bold; text-decoration:underline; color:#000000','-\NoHost/-',1)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('TestReport','TestHeading','text-align:Left; font-family:Courier New; font-size:9.75pt; font-weight:bold; text-decoration:underline; color:#000000','-\NoHost/-',1)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('TestReport','TestName','text-align:Left; font-family:Courier New; font-size:9.75pt; font-weight:bold; color:#000000','-\NoHost/-',1)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('TestReport','AbnormalValue','text-align:Left; font-family:Courier New; font-size:11.25pt; font-weight:bold; text-decoration:underline; color:#000000','-\NoHost/-',1)"
            Cmd.ExecuteNonQuery()
            ' UploadReport and UploadMessage were already written under ReportFormat 0. They are
            ' written again under ReportFormat 1, so each format number has its own pair.
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('TestReport','UploadReport','N','-\NoHost/-',1)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('TestReport','UploadMessage','N','-\NoHost/-',1)"
            Cmd.ExecuteNonQuery()
            ' The margins are decimal strings with a dot separator. Layout 2 below stores the same
            ' four values.
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('TestReport','MarginLeft','1.40','-\NoHost/-',1)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('TestReport','MarginTop','1.40','-\NoHost/-',1)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('TestReport','MarginHeight','6.25','-\NoHost/-',1)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('TestReport','Marginwidth','9.40','-\NoHost/-',1)"
            Cmd.ExecuteNonQuery()


            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('TestReport','Footer1','{\rtf1\ansi\ansicpg1252\deff0{\fonttbl{\f0\fnil\fcharset0 Microsoft Sans Serif;}}\viewkind4\uc1\pard\lang1033\f0\fs20                                             \par}            ','-\NoHost/-',1)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('TestReport','Footer2','{\rtf1\ansi\ansicpg1252\deff0{\fonttbl{\f0\fnil\fcharset0 Microsoft Sans Serif;}}\viewkind4\uc1\pard\lang1033\f0\fs17   \par}            ','-\NoHost/-',1)"
            Cmd.ExecuteNonQuery()
            'Footer

            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('Application','BackColor','-1','-\NoHost/-',1)"
            ' The Application BackColor and ChargeOn rows are written again under ReportFormat 1.
            ' This gives the same keys that exist under ReportFormat 0 a copy for this layout.
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('Application','ChargeOn','Test Profile','-\NoHost/-',1)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('TestReport','Profile','text-align:Center; font-family:Courier New; font-size:11.25pt; font-weight:bold; color:#000000','-\NoHost/-',1)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('TestReport','Footer1Enabled','0','-\NoHost/-',1)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('TestReport','Footer2Enabled','0','-\NoHost/-',1)"
            Cmd.ExecuteNonQuery()
            ' PageSetting packs several values into one string: colon-separated Name|value pairs
            ' (Top, Left, Right, Bottom, Size, Orientation). Layout 1 stores Top 250 and Left 65;
            ' layout 2 below stores Top 240 and Left 120.
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('TestReport','PageSetting','Top|250:Left|65:Right|0:Bottom|100:Size|1:Orientation|Portrait','-\NoHost/-',1)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('TestReport','LabName','text-align:Center; font-family:Courier New; font-size:15pt; font-weight:bold; color:#000000','-\NoHost/-',1)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('TestReport','Address','text-align:Center; font-family:Courier New; font-size:8.25pt; color:#000000','-\NoHost/-',1)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('TestReport','Phone','text-align:Center; font-family:Courier New; font-size:8.25pt; color:#000000','-\NoHost/-',1)"
            Cmd.ExecuteNonQuery()

            ' TEST Report
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('TestReport','LabName','text-align:Center; font-family:Courier New; font-size:15pt; font-weight:bold; color:#008000','-\NoHost/-',2)"
            ' The ReportFormat 2 test-report layout starts here. Its LabName style differs from
            ' layout 1 only in colour: green #008000 instead of black.
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('TestReport','Address','text-align:Center; font-family:Courier New; font-size:8.25pt; color:#000000','-\NoHost/-',2)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('TestReport','Phone','text-align:Center; font-family:Courier New; font-size:8.25pt; color:#000000','-\NoHost/-',2)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('TestReport','Profile','text-align:Center; font-family:Courier New; font-size:11.25pt; font-weight:bold; color:#000000','-\NoHost/-',2)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('TestReport','TestGroup','text-align:Left; font-family:Courier New; font-size:9.75pt; font-weight:bold; color:#000000','-\NoHost/-',2)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('TestReport','TestSubGroup','text-align:Left; font-family:Courier New; font-size:9.75pt; font-weight:bold; text-decoration:underline; color:#000000','-\NoHost/-',2)"
            Cmd.ExecuteNonQuery()

            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','BillFormat','3','-\NoHost/-',0)"
            ' The PatientBill/BillFormat row is kept under ReportFormat 0 with the general
            ' settings and stores the value '3'.
            Cmd.ExecuteNonQuery()

            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','PrefixLabNo','00000','-\NoHost/-',1)"
            ' The PatientBill rows under ReportFormat 1 start here: prefix, five footer texts,
            ' HeaderEnabled '1' and five footer flags set to '0'. This layout has no
            ' Header1–Header5 rows; layouts 2 to 6 below each do.
            Cmd.ExecuteNonQuery()
            'FOOTER

            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Footer1','{\rtf1\ansi\ansicpg1252\deff0\deflang1033{\fonttbl{\f0\fnil\fcharset0 Microsoft Sans Serif;}}\viewkind4\uc1\pard\f0\fs17\par}            ','-\NoHost/-',1)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Footer2','{\rtf1\ansi\ansicpg1252\deff0\deflang1033{\fonttbl{\f0\fnil\fcharset0 Microsoft Sans Serif;}}\viewkind4\uc1\pard\f0\fs17\par}            ','-\NoHost/-',1)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Footer3','{\rtf1\ansi\ansicpg1252\deff0\deflang1033{\fonttbl{\f0\fnil\fcharset0 Microsoft Sans Serif;}}\viewkind4\uc1\pard\f0\fs17\par}            ','-\NoHost/-',1)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Footer4','{\rtf1\ansi\ansicpg1252\deff0\deflang1033{\fonttbl{\f0\fnil\fcharset0 Microsoft Sans Serif;}}\viewkind4\uc1\pard\f0\fs17\par}            ','-\NoHost/-',1)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Footer5','{\rtf1\ansi\ansicpg1252\deff0\deflang1033{\fonttbl{\f0\fnil\fcharset0 Microsoft Sans Serif;}}\viewkind4\uc1\pard\f0\fs17\par}            ','-\NoHost/-',1)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','HeaderEnabled','1','-\NoHost/-',1)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Footer1Enabled','0','-\NoHost/-',1)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Footer2Enabled','0','-\NoHost/-',1)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Footer3Enabled','0','-\NoHost/-',1)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Footer4Enabled','0','-\NoHost/-',1)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Footer5Enabled','0','-\NoHost/-',1)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('TestReport','PrintHighLow','Y','-\NoHost/-',1)"
            ' The TestReport/PrintHighLow row for ReportFormat 1 sits among the bill rows. Its
            ' place makes no difference, because every row carries its own Section and
            ' ReportFormat.
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','PageSetting','Top|120:Left|220:Right|10:Bottom|10','-\NoHost/-',1)"
            ' The bill PageSetting strings have only Top, Left, Right and Bottom, without Size or
            ' Orientation. Left is 220 for bill layout 1, 170 for layouts 2, 4, 5 and 6, and 230
            ' for layout 3.
            Cmd.ExecuteNonQuery()
            'FOOTER

            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('TestReport','TestHeading','text-align:Left; font-family:Courier New; font-size:9.75pt; font-weight:bold; text-decoration:underline; color:#000000','-\NoHost/-',2)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('TestReport','TestName','text-align:Left; font-family:Courier New; font-size:9.75pt; font-weight:bold; color:#000000','-\NoHost/-',2)"
            Cmd.ExecuteNonQuery()
            ' In layout 2 abnormal values are italic and red (#FF0000). In layout 1 they are
            ' upright and black, with the same size, weight and underline.
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('TestReport','AbnormalValue','text-align:Left; font-family:Courier New; font-size:11.25pt; font-weight:bold; text-decoration:underline; font-style:italic; color:#FF0000','-\NoHost/-',2)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('TestReport','MarginLeft','1.40','-\NoHost/-',2)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('TestReport','MarginTop','1.40','-\NoHost/-',2)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('TestReport','MarginHeight','6.25','-\NoHost/-',2)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('TestReport','Marginwidth','9.40','-\NoHost/-',2)"
            Cmd.ExecuteNonQuery()

            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('TestReport','Footer1','{\rtf1\ansi\ansicpg1252\deff0{\fonttbl{\f0\fnil\fcharset0 Microsoft Sans Serif;}}\viewkind4\uc1\pard\lang1033\f0\fs20                                             \par}            ','-\NoHost/-',2)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('TestReport','Footer2','{\rtf1\ansi\ansicpg1252\deff0{\fonttbl{\f0\fnil\fcharset0 Microsoft Sans Serif;}}\viewkind4\uc1\pard\lang1033\f0\fs17   \par}            ','-\NoHost/-',2)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('TestReport','Footer3','{\rtf1\ansi\ansicpg1252\deff0\deflang1033{\fonttbl{\f0\fnil\fcharset0 Microsoft Sans Serif;}}\viewkind4\uc1\pard\f0\fs17                                                                              \par}            ','-\NoHost/-',2)"
            Cmd.ExecuteNonQuery()

            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('TestReport','Footer4','{\rtf1\ansi\ansicpg1252\deff0\deflang1033{\fonttbl{\f0\fnil\fcharset0 Microsoft Sans Serif;}}\viewkind4\uc1\pard\f0\fs17\par}            ','-\NoHost/-',2)"
            Cmd.ExecuteNonQuery()

            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('TestReport','Footer5','{\rtf1\ansi\ansicpg1252\deff0\deflang1033{\fonttbl{\f0\fnil\fcharset0 Microsoft Sans Serif;}}\viewkind4\uc1\pard\f0\fs17\par}            ','-\NoHost/-',2)"
            Cmd.ExecuteNonQuery()


            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('TestReport','PrefixLabNo','00000','-\NoHost/-',2)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('TestReport','LabNameEnabled','0','-\NoHost/-',2)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('TestReport','AddressEnabled','0','-\NoHost/-',2)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('TestReport','PhoneEnabled','0','-\NoHost/-',2)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('TestReport','BlankSpace','1','-\NoHost/-',2)"
            ' The BlankSpace key is written only for test-report layout 2, with the value '1'.
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('TestReport','Footer1Enabled','0','-\NoHost/-',2)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('TestReport','Footer2Enabled','0','-\NoHost/-',2)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('TestReport','Footer3Enabled','0','-\NoHost/-',2)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('TestReport','Footer4Enabled','0','-\NoHost/-',2)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('TestReport','Footer5Enabled','0','-\NoHost/-',2)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('TestReport','PageSetting','Top|240:Left|120:Right|10:Bottom|50:Size|1:Orientation|Portrait','-\NoHost/-',2)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('TestReport','BoxLine','B','-\NoHost/-',2)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('TestReport','ReportFormat','1','-\NoHost/-',2)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('TestReport','DefaultPrinter','HP LaserJet 1020','-\NoHost/-',2)"
            ' Layout 2 stores a named printer in DefaultPrinter, where layout 1 stores 'Default'.
            ' Everything else in the block matches the corresponding layout 1 values or keys.
            Cmd.ExecuteNonQuery()
            'B-2 Bill Format
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','PrefixLabNo','00000','-\NoHost/-',2)"
            ' The PatientBill rows under ReportFormat 2 start here. Apart from the page settings,
            ' layouts 2 to 6 receive the same key set: prefix, five header and five footer RTF
            ' texts, HeaderEnabled '1', and every HeaderN and FooterN flag '0'.
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Footer1','{\rtf1\ansi\ansicpg1252\deff0\deflang1033{\fonttbl{\f0\fnil\fcharset0 Microsoft Sans Serif;}}\viewkind4\uc1\pard\f0\fs17\par}            ','-\NoHost/-',2)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Footer2','{\rtf1\ansi\ansicpg1252\deff0\deflang1033{\fonttbl{\f0\fnil\fcharset0 Microsoft Sans Serif;}}\viewkind4\uc1\pard\f0\fs17\par}            ','-\NoHost/-',2)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Footer3','{\rtf1\ansi\ansicpg1252\deff0\deflang1033{\fonttbl{\f0\fnil\fcharset0 Microsoft Sans Serif;}}\viewkind4\uc1\pard\f0\fs17\par}            ','-\NoHost/-',2)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Footer4','{\rtf1\ansi\ansicpg1252\deff0\deflang1033{\fonttbl{\f0\fnil\fcharset0 Microsoft Sans Serif;}}\viewkind4\uc1\pard\f0\fs17\par}            ','-\NoHost/-',2)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Footer5','{\rtf1\ansi\ansicpg1252\deff0\deflang1033{\fonttbl{\f0\fnil\fcharset0 Microsoft Sans Serif;}}\viewkind4\uc1\pard\f0\fs17\par}            ','-\NoHost/-',2)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','HeaderEnabled','1','-\NoHost/-',2)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Footer1Enabled','0','-\NoHost/-',2)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Footer2Enabled','0','-\NoHost/-',2)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Footer3Enabled','0','-\NoHost/-',2)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Footer4Enabled','0','-\NoHost/-',2)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Footer5Enabled','0','-\NoHost/-',2)"
            Cmd.ExecuteNonQuery()

            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Header1','{\rtf1\ansi\ansicpg1252\deff0\deflang1033{\fonttbl{\f0\fnil\fcharset0 Microsoft Sans Serif;}}\viewkind4\uc1\pard\f0\fs17\par}            ','-\NoHost/-',2)"
            ' The header texts use the same empty RTF body as the footers. With every
            ' HeaderNEnabled flag at '0', the texts are stored but switched off.
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Header2','{\rtf1\ansi\ansicpg1252\deff0\deflang1033{\fonttbl{\f0\fnil\fcharset0 Microsoft Sans Serif;}}\viewkind4\uc1\pard\f0\fs17\par}            ','-\NoHost/-',2)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Header3','{\rtf1\ansi\ansicpg1252\deff0\deflang1033{\fonttbl{\f0\fnil\fcharset0 Microsoft Sans Serif;}}\viewkind4\uc1\pard\f0\fs17\par}            ','-\NoHost/-',2)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Header4','{\rtf1\ansi\ansicpg1252\deff0\deflang1033{\fonttbl{\f0\fnil\fcharset0 Microsoft Sans Serif;}}\viewkind4\uc1\pard\f0\fs17\par}            ','-\NoHost/-',2)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Header5','{\rtf1\ansi\ansicpg1252\deff0\deflang1033{\fonttbl{\f0\fnil\fcharset0 Microsoft Sans Serif;}}\viewkind4\uc1\pard\f0\fs17\par}            ','-\NoHost/-',2)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Header1Enabled','0','-\NoHost/-',2)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Header2Enabled','0','-\NoHost/-',2)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Header3Enabled','0','-\NoHost/-',2)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Header4Enabled','0','-\NoHost/-',2)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Header5Enabled','0','-\NoHost/-',2)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','PageSetting','Top|120:Left|170:Right|10:Bottom|10','-\NoHost/-',2)"
            Cmd.ExecuteNonQuery()

            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','PrefixLabNo','00000','-\NoHost/-',3)"
            ' Bill layout 3 repeats the layout 2 block with ReportFormat 3. Its only different
            ' value is Left|230 in the PageSetting.
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Footer1','{\rtf1\ansi\ansicpg1252\deff0\deflang1033{\fonttbl{\f0\fnil\fcharset0 Microsoft Sans Serif;}}\viewkind4\uc1\pard\f0\fs17\par}            ','-\NoHost/-',3)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Footer2','{\rtf1\ansi\ansicpg1252\deff0\deflang1033{\fonttbl{\f0\fnil\fcharset0 Microsoft Sans Serif;}}\viewkind4\uc1\pard\f0\fs17\par}            ','-\NoHost/-',3)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Footer3','{\rtf1\ansi\ansicpg1252\deff0\deflang1033{\fonttbl{\f0\fnil\fcharset0 Microsoft Sans Serif;}}\viewkind4\uc1\pard\f0\fs17\par}            ','-\NoHost/-',3)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Footer4','{\rtf1\ansi\ansicpg1252\deff0\deflang1033{\fonttbl{\f0\fnil\fcharset0 Microsoft Sans Serif;}}\viewkind4\uc1\pard\f0\fs17\par}            ','-\NoHost/-',3)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Footer5','{\rtf1\ansi\ansicpg1252\deff0\deflang1033{\fonttbl{\f0\fnil\fcharset0 Microsoft Sans Serif;}}\viewkind4\uc1\pard\f0\fs17\par}            ','-\NoHost/-',3)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','HeaderEnabled','1','-\NoHost/-',3)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Footer1Enabled','0','-\NoHost/-',3)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Footer2Enabled','0','-\NoHost/-',3)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Footer3Enabled','0','-\NoHost/-',3)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Footer4Enabled','0','-\NoHost/-',3)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Footer5Enabled','0','-\NoHost/-',3)"
            Cmd.ExecuteNonQuery()

            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Header1','{\rtf1\ansi\ansicpg1252\deff0\deflang1033{\fonttbl{\f0\fnil\fcharset0 Microsoft Sans Serif;}}\viewkind4\uc1\pard\f0\fs17\par}            ','-\NoHost/-',3)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Header2','{\rtf1\ansi\ansicpg1252\deff0\deflang1033{\fonttbl{\f0\fnil\fcharset0 Microsoft Sans Serif;}}\viewkind4\uc1\pard\f0\fs17\par}            ','-\NoHost/-',3)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Header3','{\rtf1\ansi\ansicpg1252\deff0\deflang1033{\fonttbl{\f0\fnil\fcharset0 Microsoft Sans Serif;}}\viewkind4\uc1\pard\f0\fs17\par}            ','-\NoHost/-',3)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Header4','{\rtf1\ansi\ansicpg1252\deff0\deflang1033{\fonttbl{\f0\fnil\fcharset0 Microsoft Sans Serif;}}\viewkind4\uc1\pard\f0\fs17\par}            ','-\NoHost/-',3)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Header5','{\rtf1\ansi\ansicpg1252\deff0\deflang1033{\fonttbl{\f0\fnil\fcharset0 Microsoft Sans Serif;}}\viewkind4\uc1\pard\f0\fs17\par}            ','-\NoHost/-',3)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Header1Enabled','0','-\NoHost/-',3)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Header2Enabled','0','-\NoHost/-',3)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Header3Enabled','0','-\NoHost/-',3)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Header4Enabled','0','-\NoHost/-',3)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Header5Enabled','0','-\NoHost/-',3)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','PageSetting','Top|120:Left|230:Right|10:Bottom|10','-\NoHost/-',3)"
            Cmd.ExecuteNonQuery()

            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','PrefixLabNo','00000','-\NoHost/-',4)"
            ' Bill layout 4 writes its HeaderN flags before its header texts. The order of INSERTs
            ' makes no difference, because each row is a separate Section, key and ReportFormat
            ' combination.
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Footer1','{\rtf1\ansi\ansicpg1252\deff0\deflang1033{\fonttbl{\f0\fnil\fcharset0 Microsoft Sans Serif;}}\viewkind4\uc1\pard\f0\fs17\par}            ','-\NoHost/-',4)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Footer2','{\rtf1\ansi\ansicpg1252\deff0\deflang1033{\fonttbl{\f0\fnil\fcharset0 Microsoft Sans Serif;}}\viewkind4\uc1\pard\f0\fs17\par}            ','-\NoHost/-',4)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Footer3','{\rtf1\ansi\ansicpg1252\deff0\deflang1033{\fonttbl{\f0\fnil\fcharset0 Microsoft Sans Serif;}}\viewkind4\uc1\pard\f0\fs17\par}            ','-\NoHost/-',4)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Footer4','{\rtf1\ansi\ansicpg1252\deff0\deflang1033{\fonttbl{\f0\fnil\fcharset0 Microsoft Sans Serif;}}\viewkind4\uc1\pard\f0\fs17\par}            ','-\NoHost/-',4)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Footer5','{\rtf1\ansi\ansicpg1252\deff0\deflang1033{\fonttbl{\f0\fnil\fcharset0 Microsoft Sans Serif;}}\viewkind4\uc1\pard\f0\fs17\par}            ','-\NoHost/-',4)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','HeaderEnabled','1','-\NoHost/-',4)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Footer1Enabled','0','-\NoHost/-',4)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Footer2Enabled','0','-\NoHost/-',4)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Footer3Enabled','0','-\NoHost/-',4)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Footer4Enabled','0','-\NoHost/-',4)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Footer5Enabled','0','-\NoHost/-',4)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Header1Enabled','0','-\NoHost/-',4)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Header2Enabled','0','-\NoHost/-',4)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Header3Enabled','0','-\NoHost/-',4)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Header4Enabled','0','-\NoHost/-',4)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Header5Enabled','0','-\NoHost/-',4)"
            Cmd.ExecuteNonQuery()

            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Header1','{\rtf1\ansi\ansicpg1252\deff0\deflang1033{\fonttbl{\f0\fnil\fcharset0 Microsoft Sans Serif;}}\viewkind4\uc1\pard\f0\fs17\par}            ','-\NoHost/-',4)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Header2','{\rtf1\ansi\ansicpg1252\deff0\deflang1033{\fonttbl{\f0\fnil\fcharset0 Microsoft Sans Serif;}}\viewkind4\uc1\pard\f0\fs17\par}            ','-\NoHost/-',4)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Header3','{\rtf1\ansi\ansicpg1252\deff0\deflang1033{\fonttbl{\f0\fnil\fcharset0 Microsoft Sans Serif;}}\viewkind4\uc1\pard\f0\fs17\par}            ','-\NoHost/-',4)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Header4','{\rtf1\ansi\ansicpg1252\deff0\deflang1033{\fonttbl{\f0\fnil\fcharset0 Microsoft Sans Serif;}}\viewkind4\uc1\pard\f0\fs17\par}            ','-\NoHost/-',4)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Header5','{\rtf1\ansi\ansicpg1252\deff0\deflang1033{\fonttbl{\f0\fnil\fcharset0 Microsoft Sans Serif;}}\viewkind4\uc1\pard\f0\fs17\par}            ','-\NoHost/-',4)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','PageSetting','Top|120:Left|170:Right|10:Bottom|10','-\NoHost/-',4)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','PageSetting','Top|120:Left|170:Right|10:Bottom|10','-\NoHost/-',5)"
            ' Bill layout 5 writes its PageSetting first; its rows are the same as layout 4 except
            ' for the ReportFormat number.
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','PrefixLabNo','00000','-\NoHost/-',5)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','HeaderEnabled','1','-\NoHost/-',5)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Header1','{\rtf1\ansi\ansicpg1252\deff0\deflang1033{\fonttbl{\f0\fnil\fcharset0 Microsoft Sans Serif;}}\viewkind4\uc1\pard\f0\fs17\par}            ','-\NoHost/-',5)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Header2','{\rtf1\ansi\ansicpg1252\deff0\deflang1033{\fonttbl{\f0\fnil\fcharset0 Microsoft Sans Serif;}}\viewkind4\uc1\pard\f0\fs17\par}            ','-\NoHost/-',5)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Header3','{\rtf1\ansi\ansicpg1252\deff0\deflang1033{\fonttbl{\f0\fnil\fcharset0 Microsoft Sans Serif;}}\viewkind4\uc1\pard\f0\fs17\par}            ','-\NoHost/-',5)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Header4','{\rtf1\ansi\ansicpg1252\deff0\deflang1033{\fonttbl{\f0\fnil\fcharset0 Microsoft Sans Serif;}}\viewkind4\uc1\pard\f0\fs17\par}            ','-\NoHost/-',5)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Header5','{\rtf1\ansi\ansicpg1252\deff0\deflang1033{\fonttbl{\f0\fnil\fcharset0 Microsoft Sans Serif;}}\viewkind4\uc1\pard\f0\fs17\par}            ','-\NoHost/-',5)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Header1Enabled','0','-\NoHost/-',5)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Header2Enabled','0','-\NoHost/-',5)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Header3Enabled','0','-\NoHost/-',5)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Header4Enabled','0','-\NoHost/-',5)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Header5Enabled','0','-\NoHost/-',5)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Footer1','{\rtf1\ansi\ansicpg1252\deff0\deflang1033{\fonttbl{\f0\fnil\fcharset0 Microsoft Sans Serif;}}\viewkind4\uc1\pard\f0\fs17\par}            ','-\NoHost/-',5)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Footer2','{\rtf1\ansi\ansicpg1252\deff0\deflang1033{\fonttbl{\f0\fnil\fcharset0 Microsoft Sans Serif;}}\viewkind4\uc1\pard\f0\fs17\par}            ','-\NoHost/-',5)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Footer3','{\rtf1\ansi\ansicpg1252\deff0\deflang1033{\fonttbl{\f0\fnil\fcharset0 Microsoft Sans Serif;}}\viewkind4\uc1\pard\f0\fs17\par}            ','-\NoHost/-',5)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Footer4','{\rtf1\ansi\ansicpg1252\deff0\deflang1033{\fonttbl{\f0\fnil\fcharset0 Microsoft Sans Serif;}}\viewkind4\uc1\pard\f0\fs17\par}            ','-\NoHost/-',5)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Footer5','{\rtf1\ansi\ansicpg1252\deff0\deflang1033{\fonttbl{\f0\fnil\fcharset0 Microsoft Sans Serif;}}\viewkind4\uc1\pard\f0\fs17\par}            ','-\NoHost/-',5)"
            Cmd.ExecuteNonQuery()

            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Footer1Enabled','0','-\NoHost/-',5)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Footer2Enabled','0','-\NoHost/-',5)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Footer3Enabled','0','-\NoHost/-',5)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Footer4Enabled','0','-\NoHost/-',5)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Footer5Enabled','0','-\NoHost/-',5)"
            Cmd.ExecuteNonQuery()

            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','PrefixLabNo','00000','-\NoHost/-',6)"
            ' Bill layout 6 is the last one written, with the same values as layouts 4 and 5.
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','HeaderEnabled','1','-\NoHost/-',6)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Header1','{\rtf1\ansi\ansicpg1252\deff0\deflang1033{\fonttbl{\f0\fnil\fcharset0 Microsoft Sans Serif;}}\viewkind4\uc1\pard\f0\fs17\par}            ','-\NoHost/-',6)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Header2','{\rtf1\ansi\ansicpg1252\deff0\deflang1033{\fonttbl{\f0\fnil\fcharset0 Microsoft Sans Serif;}}\viewkind4\uc1\pard\f0\fs17\par}            ','-\NoHost/-',6)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Header3','{\rtf1\ansi\ansicpg1252\deff0\deflang1033{\fonttbl{\f0\fnil\fcharset0 Microsoft Sans Serif;}}\viewkind4\uc1\pard\f0\fs17\par}            ','-\NoHost/-',6)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Header4','{\rtf1\ansi\ansicpg1252\deff0\deflang1033{\fonttbl{\f0\fnil\fcharset0 Microsoft Sans Serif;}}\viewkind4\uc1\pard\f0\fs17\par}            ','-\NoHost/-',6)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Header5','{\rtf1\ansi\ansicpg1252\deff0\deflang1033{\fonttbl{\f0\fnil\fcharset0 Microsoft Sans Serif;}}\viewkind4\uc1\pard\f0\fs17\par}            ','-\NoHost/-',6)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Header1Enabled','0','-\NoHost/-',6)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Header2Enabled','0','-\NoHost/-',6)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Header3Enabled','0','-\NoHost/-',6)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Header4Enabled','0','-\NoHost/-',6)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Header5Enabled','0','-\NoHost/-',6)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Footer1','{\rtf1\ansi\ansicpg1252\deff0\deflang1033{\fonttbl{\f0\fnil\fcharset0 Microsoft Sans Serif;}}\viewkind4\uc1\pard\f0\fs17\par}            ','-\NoHost/-',6)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Footer2','{\rtf1\ansi\ansicpg1252\deff0\deflang1033{\fonttbl{\f0\fnil\fcharset0 Microsoft Sans Serif;}}\viewkind4\uc1\pard\f0\fs17\par}            ','-\NoHost/-',6)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Footer3','{\rtf1\ansi\ansicpg1252\deff0\deflang1033{\fonttbl{\f0\fnil\fcharset0 Microsoft Sans Serif;}}\viewkind4\uc1\pard\f0\fs17\par}            ','-\NoHost/-',6)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Footer4','{\rtf1\ansi\ansicpg1252\deff0\deflang1033{\fonttbl{\f0\fnil\fcharset0 Microsoft Sans Serif;}}\viewkind4\uc1\pard\f0\fs17\par}            ','-\NoHost/-',6)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Footer5','{\rtf1\ansi\ansicpg1252\deff0\deflang1033{\fonttbl{\f0\fnil\fcharset0 Microsoft Sans Serif;}}\viewkind4\uc1\pard\f0\fs17\par}            ','-\NoHost/-',6)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Footer1Enabled','0','-\NoHost/-',6)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Footer2Enabled','0','-\NoHost/-',6)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Footer3Enabled','0','-\NoHost/-',6)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Footer4Enabled','0','-\NoHost/-',6)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','Footer5Enabled','0','-\NoHost/-',6)"
            Cmd.ExecuteNonQuery()

            Cmd.CommandText = "Insert Into  MstRegistry([Section],Key1,Data1,Host,ReportFormat) Values('PatientBill','PageSetting','Top|120:Left|170:Right|10:Bottom|10','-\NoHost/-',6)"
            Cmd.ExecuteNonQuery()

            ' The Hematology/IsEnabled setting is written again through Set_Setting with 0, after
            ' the raw INSERT above already stored '0'.
            Set_Setting("Hematology", "IsEnabled", 0, 1, 0, 0, 0)

            ' Because errors are skipped, this message appears even if some statements above
            ' failed.
            MsgBox("Database Cleared ! ! !")
            ' Both boxes are cleared and the focus goes back to the user id box, ready for a
            ' normal sign-in against the rebuilt administrator row.
            txtuserid.Text = ""
            txtpwd.Text = ""
            txtuserid.Focus()

            ' Leaves without calling ChkIdPwd, so the CLEAR/DATA pair is never tried as a real
            ' login.
            Exit Sub
        End If
        ' This only runs when the trimmed password starts with "KS" and has more than 7
        ' characters, so the code after "KS" has at least 6 characters. The five single-character
        ' Substring calls below are then always in range. The word commands handled above are at
        ' most 7 characters long, so they never get here. Longer KSINS passwords do get here, but
        ' fail the digit test.
        If txtpwd.Text.Trim.Length > 2 AndAlso txtpwd.Text.Trim.ToUpper.Substring(0, 2) = "KS" AndAlso txtpwd.Text.Trim.Length > 7 Then
            Dim E1, E2, E3, E4, E5 As String
            ' LicenseCode is everything after the leading "KS", already trimmed and upper-cased.
            Dim LicenseCode As String = txtpwd.Text.Trim.ToUpper.Substring(2)
            ' The first five characters are read out of order. Positions 0, 2 and 4 become E1, E2
            ' and E3, which form a three-digit number. Positions 1 and 3 become E4 and E5, which
            ' form a two-digit number. For example, the code after "KS" of "1234567" gives E1=1,
            ' E4=2, E2=3, E5=4 and E3=5.
            E1 = LicenseCode.Substring(0, 1)
            E4 = LicenseCode.Substring(1, 1)
            E2 = LicenseCode.Substring(2, 1)
            E5 = LicenseCode.Substring(3, 1)
            E3 = LicenseCode.Substring(4, 1)
            ' IsNumeric is applied to each single character, so only the first five characters
            ' after "KS" have to be digits. Anything after them is ignored. A non-digit among the
            ' five skips the branch without any message.
            If IsNumeric(E1) = True AndAlso IsNumeric(E2) = True AndAlso IsNumeric(E3) = True AndAlso IsNumeric(E4) = True AndAlso IsNumeric(E5) = True Then

                ' The two-digit pair minus 11 must equal today's day of the month. With E4=2 and
                ' E5=4, CodeDay = 24 − 11 = 13, so the code is accepted only on the 13th.
                Dim CodeDay As Integer = Val(E4 & E5) - 11
                Dim ExtraDays As Integer
                ' Select Case on the Boolean result with "Case Is = True" works like an If: the
                ' body runs only when CodeDay equals Date.Today.Day. Otherwise nothing happens.
                Select Case CodeDay = Date.Today.Day
                    Case Is = True
                        ' The three digits E1, E2 and E3, read as a number, minus 50 give the
                        ' number of extra days. With 1, 3 and 5 that is 135 − 50 = 85. Any value
                        ' of 50 or less gives zero or fewer days and makes no change.
                        ExtraDays = Val(E1 & E2 & E3)
                        ExtraDays = ExtraDays - 50
                        If ExtraDays > 0 Then
                            ' When the extension is longer than DemoPeriod, which is declared
                            ' outside this method, Application/Type is also set to 18, the same
                            ' value that KSREG writes. A shorter extension leaves Type unchanged.
                            If ExtraDays > DemoPeriod Then Set_Setting("Application", "Type", 18, 1, 0, 0, 0)
                            ' The new date is counted from today, not from the stored Ldt. With 85
                            ' extra days it is 85 days from now, formatted as dd/MM/yyyy and
                            ' passed to PasteLDT with False. There is no Exit Sub, so the normal
                            ' login still runs afterwards.
                            Dim TmpLdt As Date = DateAdd(DateInterval.Day, ExtraDays, Date.Today)
                            CurrentLDT = Format(TmpLdt, "dd/MM/yyyy")
                            PasteLDT(CurrentLDT, False)
                        End If
                End Select


            End If
        End If
        ' The "NEW"/"DATA" pair clears transaction and patient data but, unlike CLEAR/DATA, keeps
        ' users, doctors, company details, hosts, mail and SMS masters, and MstRegistry. It also
        ' empties three tables that CLEAR/DATA leaves alone: TrnLedger, TrnSalePurchase and
        ' TrnSalePurchaseSub.
        If txtuserid.Text.Trim.ToUpper = "NEW" AndAlso txtpwd.Text.Trim.ToUpper = "DATA" Then

            ' Errors are skipped here too, so one failing DELETE does not stop the ones after it.
            On Error Resume Next
            Cmd.Connection = cn
            Cmd = cn.CreateCommand
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' MstInvoice and MstPatient are emptied first, followed by the print and serial-port
            ' tables, then the transaction tables.
            Cmd.CommandText = "Delete From MstInvoice"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Delete From MstPatient"
            Cmd.ExecuteNonQuery()

            Cmd.CommandText = "Delete From MstPrint"
            Cmd.ExecuteNonQuery()

            Cmd.CommandText = "Delete From MstRs232"
            Cmd.ExecuteNonQuery()

            Cmd.CommandText = "Delete From MstSendMail"
            Cmd.ExecuteNonQuery()

            ' The ledger and the sale/purchase header and detail tables are emptied only in this
            ' branch.
            Cmd.CommandText = "Delete From TrnLedger"
            Cmd.ExecuteNonQuery()

            Cmd.CommandText = "Delete From TrnSalePurchase"
            Cmd.ExecuteNonQuery()

            Cmd.CommandText = "Delete From TrnSalePurchaseSub"
            Cmd.ExecuteNonQuery()

            Cmd.CommandText = "Delete From TrnSMS"
            Cmd.ExecuteNonQuery()

            ' The test result tables are emptied in the order TrnTest, TrnTestImage, TrnTestSub;
            ' CLEAR/DATA emptied TrnTestSub before TrnTestImage.
            Cmd.CommandText = "Delete From TrnTest"
            Cmd.ExecuteNonQuery()

            Cmd.CommandText = "Delete From TrnTestImage"
            Cmd.ExecuteNonQuery()

            Cmd.CommandText = "Delete From TrnTestSub"
            Cmd.ExecuteNonQuery()

            Cmd.CommandText = "Delete From TrnCharges"
            Cmd.ExecuteNonQuery()

            Cmd.CommandText = "Delete From TrnUserLog"
            Cmd.ExecuteNonQuery()

            ' The success message is shown whether or not every DELETE worked, because errors were
            ' skipped.
            MsgBox("New Database Created ! ! !")
            txtuserid.Text = ""
            txtpwd.Text = ""
            txtuserid.Focus()

            ' Leaves without calling ChkIdPwd, so NEW/DATA never signs anyone in.
            Exit Sub
        End If

        Dim x As String
        ' x receives the stored Application/Ldt value, which may already have been changed by
        ' PasteLDT in the licence branch above.
        x = Get_Setting("Application", "Ldt", "", 1, 0, 0, 0, 0)
        CNP = Get_Setting("Application", "CNP", "", 1, 0, 0, 0, 0)
        ' Sign-in is refused only when both Ldt and CNP are non-empty and CNP does not equal
        ' Elrania_crypt(Ldt, 32). If either setting is empty, the check is skipped and the login
        ' goes ahead.
        If CNP <> Elrania_crypt(x, 32) AndAlso x <> "" AndAlso CNP <> "" Then
            MsgBox("Somthing Going Wrong ! ! ! Contact Program Vendor ")
            Exit Sub
        End If


        ' ChkIdPwd runs last, with the text still in the boxes. So a password that matched KSREG,
        ' KSDEMO, KSERROR, KSINS, KSBUG or a licence code is also tried as an ordinary password
        ' here.
        ChkIdPwd()
    End Sub


End Class
