Partial Class frmLogin
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLogin))
        Me.lblStructure = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.combocmpny = New System.Windows.Forms.ComboBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.pnlCompany = New System.Windows.Forms.Panel()
        Me.lblSelectCompany = New System.Windows.Forms.Label()
        Me.lblSoftwareTitle2 = New System.Windows.Forms.Label()
        Me.dgvCompany = New System.Windows.Forms.DataGridView()
        Me.btnCheck = New System.Windows.Forms.Button()
        Me.dgvSoft = New System.Windows.Forms.DataGridView()
        Me.SoftwareName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Status = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pnlButton = New System.Windows.Forms.Panel()
        Me.pnlRemote = New System.Windows.Forms.Panel()
        Me.pnlSupremo = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.pnlTeamViewer = New System.Windows.Forms.Panel()
        Me.pnlAnyDesk = New System.Windows.Forms.Panel()
        Me.btnSupremo = New System.Windows.Forms.Button()
        Me.btnTeamViewer = New System.Windows.Forms.Button()
        Me.btnAnyDesk = New System.Windows.Forms.Button()
        Me.btnDownload = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.pnlCollapse = New System.Windows.Forms.Panel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pnlExpand = New System.Windows.Forms.Panel()
        Me.lberrmsg = New System.Windows.Forms.Label()
        Me.btncancel = New System.Windows.Forms.Button()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.txtsignin = New System.Windows.Forms.Button()
        Me.lblproductversion = New System.Windows.Forms.Label()
        Me.lblshowversion = New System.Windows.Forms.Label()
        Me.txtpwd = New System.Windows.Forms.TextBox()
        Me.txtuserid = New System.Windows.Forms.TextBox()
        Me.hdd = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lbuserid = New System.Windows.Forms.Label()
        Me.lbpwd = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lbmobileno = New System.Windows.Forms.Label()
        Me.pnlCompany.SuspendLayout()
        CType(Me.dgvCompany, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvSoft, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlButton.SuspendLayout()
        Me.pnlRemote.SuspendLayout()
        Me.pnlSupremo.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblStructure
        '
        Me.lblStructure.BackColor = System.Drawing.Color.Transparent
        Me.lblStructure.Location = New System.Drawing.Point(294, 300)
        Me.lblStructure.Name = "lblStructure"
        Me.lblStructure.Size = New System.Drawing.Size(199, 20)
        Me.lblStructure.TabIndex = 10
        Me.lblStructure.Text = "Structure Update"
        Me.lblStructure.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblStructure.Visible = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(21, 21)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(102, 23)
        Me.Button1.TabIndex = 9
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'combocmpny
        '
        Me.combocmpny.AllowDrop = True
        Me.combocmpny.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combocmpny.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.combocmpny.FormattingEnabled = True
        Me.combocmpny.ItemHeight = 20
        Me.combocmpny.Location = New System.Drawing.Point(10, 52)
        Me.combocmpny.Name = "combocmpny"
        Me.combocmpny.Size = New System.Drawing.Size(72, 28)
        Me.combocmpny.TabIndex = 8
        Me.combocmpny.Visible = False
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'pnlCompany
        '
        Me.pnlCompany.BackColor = System.Drawing.Color.Transparent
        Me.pnlCompany.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlCompany.Controls.Add(Me.lblSelectCompany)
        Me.pnlCompany.Controls.Add(Me.lblSoftwareTitle2)
        Me.pnlCompany.Controls.Add(Me.dgvCompany)
        Me.pnlCompany.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlCompany.Location = New System.Drawing.Point(571, 57)
        Me.pnlCompany.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlCompany.Name = "pnlCompany"
        Me.pnlCompany.Size = New System.Drawing.Size(502, 293)
        Me.pnlCompany.TabIndex = 11
        Me.pnlCompany.Visible = False
        '
        'lblSelectCompany
        '
        Me.lblSelectCompany.AutoSize = True
        Me.lblSelectCompany.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSelectCompany.ForeColor = System.Drawing.Color.Blue
        Me.lblSelectCompany.Location = New System.Drawing.Point(20, 32)
        Me.lblSelectCompany.Name = "lblSelectCompany"
        Me.lblSelectCompany.Size = New System.Drawing.Size(117, 18)
        Me.lblSelectCompany.TabIndex = 12
        Me.lblSelectCompany.Text = "Select Company"
        '
        'lblSoftwareTitle2
        '
        Me.lblSoftwareTitle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.lblSoftwareTitle2.ForeColor = System.Drawing.Color.Blue
        Me.lblSoftwareTitle2.Location = New System.Drawing.Point(17, 8)
        Me.lblSoftwareTitle2.Name = "lblSoftwareTitle2"
        Me.lblSoftwareTitle2.Size = New System.Drawing.Size(422, 30)
        Me.lblSoftwareTitle2.TabIndex = 11
        Me.lblSoftwareTitle2.Text = "K- Lab Laboratory Software"
        Me.lblSoftwareTitle2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'dgvCompany
        '
        Me.dgvCompany.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvCompany.Location = New System.Drawing.Point(18, 56)
        Me.dgvCompany.Name = "dgvCompany"
        Me.dgvCompany.Size = New System.Drawing.Size(441, 202)
        Me.dgvCompany.TabIndex = 0
        '
        'btnCheck
        '
        Me.btnCheck.BackColor = System.Drawing.Color.LightSkyBlue
        Me.btnCheck.Location = New System.Drawing.Point(151, 18)
        Me.btnCheck.Name = "btnCheck"
        Me.btnCheck.Size = New System.Drawing.Size(203, 28)
        Me.btnCheck.TabIndex = 12
        Me.btnCheck.Text = "Software Requirement"
        Me.btnCheck.UseVisualStyleBackColor = False
        '
        'dgvSoft
        '
        Me.dgvSoft.BackgroundColor = System.Drawing.Color.White
        Me.dgvSoft.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvSoft.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SoftwareName, Me.Status})
        Me.dgvSoft.EnableHeadersVisualStyles = False
        Me.dgvSoft.Location = New System.Drawing.Point(469, 350)
        Me.dgvSoft.Name = "dgvSoft"
        Me.dgvSoft.Size = New System.Drawing.Size(509, 150)
        Me.dgvSoft.TabIndex = 13
        Me.dgvSoft.Visible = False
        '
        'SoftwareName
        '
        Me.SoftwareName.HeaderText = "Software Name"
        Me.SoftwareName.Name = "SoftwareName"
        Me.SoftwareName.Width = 350
        '
        'Status
        '
        Me.Status.HeaderText = "Status"
        Me.Status.Name = "Status"
        Me.Status.Width = 520
        '
        'pnlButton
        '
        Me.pnlButton.BackColor = System.Drawing.Color.Transparent
        Me.pnlButton.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlButton.Controls.Add(Me.combocmpny)
        Me.pnlButton.Controls.Add(Me.Button1)
        Me.pnlButton.Controls.Add(Me.pnlRemote)
        Me.pnlButton.Controls.Add(Me.btnDownload)
        Me.pnlButton.Controls.Add(Me.btnCheck)
        Me.pnlButton.Location = New System.Drawing.Point(3, 337)
        Me.pnlButton.Name = "pnlButton"
        Me.pnlButton.Size = New System.Drawing.Size(506, 99)
        Me.pnlButton.TabIndex = 15
        '
        'pnlRemote
        '
        Me.pnlRemote.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlRemote.Controls.Add(Me.pnlSupremo)
        Me.pnlRemote.Controls.Add(Me.pnlTeamViewer)
        Me.pnlRemote.Controls.Add(Me.pnlAnyDesk)
        Me.pnlRemote.Controls.Add(Me.btnSupremo)
        Me.pnlRemote.Controls.Add(Me.btnTeamViewer)
        Me.pnlRemote.Controls.Add(Me.btnAnyDesk)
        Me.pnlRemote.Location = New System.Drawing.Point(357, 2)
        Me.pnlRemote.Name = "pnlRemote"
        Me.pnlRemote.Size = New System.Drawing.Size(143, 93)
        Me.pnlRemote.TabIndex = 14
        Me.pnlRemote.Visible = False
        '
        'pnlSupremo
        '
        Me.pnlSupremo.BackgroundImage = My.Resources.Resources.Supremo1
        Me.pnlSupremo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlSupremo.Controls.Add(Me.Panel5)
        Me.pnlSupremo.Location = New System.Drawing.Point(5, 64)
        Me.pnlSupremo.Name = "pnlSupremo"
        Me.pnlSupremo.Size = New System.Drawing.Size(25, 25)
        Me.pnlSupremo.TabIndex = 5
        '
        'Panel5
        '
        Me.Panel5.BackgroundImage = My.Resources.Resources.AnyDesk1
        Me.Panel5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel5.Controls.Add(Me.Panel6)
        Me.Panel5.Location = New System.Drawing.Point(0, 31)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(28, 26)
        Me.Panel5.TabIndex = 4
        '
        'Panel6
        '
        Me.Panel6.BackgroundImage = My.Resources.Resources.AnyDesk1
        Me.Panel6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel6.Location = New System.Drawing.Point(0, 25)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(28, 26)
        Me.Panel6.TabIndex = 4
        '
        'pnlTeamViewer
        '
        Me.pnlTeamViewer.BackgroundImage = My.Resources.Resources.TeamViewer
        Me.pnlTeamViewer.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlTeamViewer.Location = New System.Drawing.Point(5, 34)
        Me.pnlTeamViewer.Name = "pnlTeamViewer"
        Me.pnlTeamViewer.Size = New System.Drawing.Size(25, 25)
        Me.pnlTeamViewer.TabIndex = 4
        '
        'pnlAnyDesk
        '
        Me.pnlAnyDesk.BackgroundImage = My.Resources.Resources.AnyDesk1
        Me.pnlAnyDesk.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlAnyDesk.Location = New System.Drawing.Point(5, 4)
        Me.pnlAnyDesk.Name = "pnlAnyDesk"
        Me.pnlAnyDesk.Size = New System.Drawing.Size(25, 25)
        Me.pnlAnyDesk.TabIndex = 3
        '
        'btnSupremo
        '
        Me.btnSupremo.BackColor = System.Drawing.Color.CornflowerBlue
        Me.btnSupremo.Location = New System.Drawing.Point(32, 63)
        Me.btnSupremo.Name = "btnSupremo"
        Me.btnSupremo.Size = New System.Drawing.Size(106, 26)
        Me.btnSupremo.TabIndex = 2
        Me.btnSupremo.Text = "Supremo"
        Me.btnSupremo.UseVisualStyleBackColor = False
        '
        'btnTeamViewer
        '
        Me.btnTeamViewer.BackColor = System.Drawing.Color.DodgerBlue
        Me.btnTeamViewer.Location = New System.Drawing.Point(32, 33)
        Me.btnTeamViewer.Name = "btnTeamViewer"
        Me.btnTeamViewer.Size = New System.Drawing.Size(106, 26)
        Me.btnTeamViewer.TabIndex = 1
        Me.btnTeamViewer.Text = "TeamViewer"
        Me.btnTeamViewer.UseVisualStyleBackColor = False
        '
        'btnAnyDesk
        '
        Me.btnAnyDesk.BackColor = System.Drawing.Color.Crimson
        Me.btnAnyDesk.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAnyDesk.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAnyDesk.Location = New System.Drawing.Point(32, 3)
        Me.btnAnyDesk.Name = "btnAnyDesk"
        Me.btnAnyDesk.Size = New System.Drawing.Size(106, 26)
        Me.btnAnyDesk.TabIndex = 0
        Me.btnAnyDesk.Text = "AnyDesk"
        Me.btnAnyDesk.UseVisualStyleBackColor = False
        '
        'btnDownload
        '
        Me.btnDownload.BackColor = System.Drawing.Color.Khaki
        Me.btnDownload.Location = New System.Drawing.Point(151, 52)
        Me.btnDownload.Name = "btnDownload"
        Me.btnDownload.Size = New System.Drawing.Size(203, 28)
        Me.btnDownload.TabIndex = 13
        Me.btnDownload.Text = "Download Remote Software"
        Me.btnDownload.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.BackgroundImage = My.Resources.Resources.K_Lab_Login_Image_2
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.lblStructure)
        Me.Panel1.Controls.Add(Me.pnlCollapse)
        Me.Panel1.Controls.Add(Me.PictureBox2)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.pnlExpand)
        Me.Panel1.Controls.Add(Me.lberrmsg)
        Me.Panel1.Controls.Add(Me.btncancel)
        Me.Panel1.Controls.Add(Me.LinkLabel1)
        Me.Panel1.Controls.Add(Me.txtsignin)
        Me.Panel1.Controls.Add(Me.lblproductversion)
        Me.Panel1.Controls.Add(Me.lblshowversion)
        Me.Panel1.Controls.Add(Me.txtpwd)
        Me.Panel1.Controls.Add(Me.txtuserid)
        Me.Panel1.Controls.Add(Me.hdd)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.lbuserid)
        Me.Panel1.Controls.Add(Me.lbpwd)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.lbmobileno)
        Me.Panel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel1.Location = New System.Drawing.Point(3, 2)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(506, 328)
        Me.Panel1.TabIndex = 0
        '
        'pnlCollapse
        '
        Me.pnlCollapse.BackColor = System.Drawing.Color.Transparent
        Me.pnlCollapse.BackgroundImage = My.Resources.Resources.collapse
        Me.pnlCollapse.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlCollapse.Location = New System.Drawing.Point(261, 282)
        Me.pnlCollapse.Name = "pnlCollapse"
        Me.pnlCollapse.Size = New System.Drawing.Size(27, 18)
        Me.pnlCollapse.TabIndex = 15
        Me.pnlCollapse.Visible = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackgroundImage = My.Resources.Resources.Password
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox2.Location = New System.Drawing.Point(275, 161)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(40, 34)
        Me.PictureBox2.TabIndex = 21
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = My.Resources.Resources.User01
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Location = New System.Drawing.Point(270, 110)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(40, 34)
        Me.PictureBox1.TabIndex = 20
        Me.PictureBox1.TabStop = False
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Maroon
        Me.Label7.Location = New System.Drawing.Point(13, 128)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(246, 19)
        Me.Label7.TabIndex = 18
        Me.Label7.Text = "Station Road, Sampletown. -000000"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Maroon
        Me.Label1.Location = New System.Drawing.Point(13, 109)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(252, 19)
        Me.Label1.TabIndex = 17
        Me.Label1.Text = "Near Central Square, Old Gate,"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlExpand
        '
        Me.pnlExpand.BackColor = System.Drawing.Color.Transparent
        Me.pnlExpand.BackgroundImage = My.Resources.Resources.expand
        Me.pnlExpand.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlExpand.Location = New System.Drawing.Point(239, 306)
        Me.pnlExpand.Name = "pnlExpand"
        Me.pnlExpand.Size = New System.Drawing.Size(27, 18)
        Me.pnlExpand.TabIndex = 14
        '
        'lberrmsg
        '
        Me.lberrmsg.BackColor = System.Drawing.Color.Transparent
        Me.lberrmsg.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lberrmsg.ForeColor = System.Drawing.Color.Red
        Me.lberrmsg.Location = New System.Drawing.Point(297, 243)
        Me.lberrmsg.Name = "lberrmsg"
        Me.lberrmsg.Size = New System.Drawing.Size(197, 38)
        Me.lberrmsg.TabIndex = 6
        Me.lberrmsg.Text = "User ID or Password Mismatch !                     Try Again..."
        Me.lberrmsg.Visible = False
        '
        'btncancel
        '
        Me.btncancel.BackColor = System.Drawing.Color.Silver
        Me.btncancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btncancel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btncancel.Location = New System.Drawing.Point(400, 212)
        Me.btncancel.Name = "btncancel"
        Me.btncancel.Size = New System.Drawing.Size(72, 24)
        Me.btncancel.TabIndex = 5
        Me.btncancel.Text = "Cancel"
        Me.btncancel.UseCompatibleTextRendering = True
        Me.btncancel.UseVisualStyleBackColor = False
        '
        'LinkLabel1
        '
        Me.LinkLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.LinkLabel1.Location = New System.Drawing.Point(61, 248)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(150, 15)
        Me.LinkLabel1.TabIndex = 15
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "www.vendor.example"
        '
        'txtsignin
        '
        Me.txtsignin.BackColor = System.Drawing.Color.Silver
        Me.txtsignin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtsignin.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtsignin.Location = New System.Drawing.Point(321, 212)
        Me.txtsignin.Name = "txtsignin"
        Me.txtsignin.Size = New System.Drawing.Size(71, 24)
        Me.txtsignin.TabIndex = 3
        Me.txtsignin.Text = "Login"
        Me.txtsignin.UseCompatibleTextRendering = True
        Me.txtsignin.UseVisualStyleBackColor = False
        '
        'lblproductversion
        '
        Me.lblproductversion.AutoSize = True
        Me.lblproductversion.BackColor = System.Drawing.Color.Transparent
        Me.lblproductversion.Location = New System.Drawing.Point(367, 279)
        Me.lblproductversion.Name = "lblproductversion"
        Me.lblproductversion.Size = New System.Drawing.Size(51, 18)
        Me.lblproductversion.TabIndex = 8
        Me.lblproductversion.Text = "Label8"
        '
        'lblshowversion
        '
        Me.lblshowversion.AutoSize = True
        Me.lblshowversion.BackColor = System.Drawing.Color.Transparent
        Me.lblshowversion.Location = New System.Drawing.Point(148, 303)
        Me.lblshowversion.Name = "lblshowversion"
        Me.lblshowversion.Size = New System.Drawing.Size(51, 18)
        Me.lblshowversion.TabIndex = 9
        Me.lblshowversion.Text = "Label8"
        Me.lblshowversion.Visible = False
        '
        'txtpwd
        '
        Me.txtpwd.BackColor = System.Drawing.Color.White
        Me.txtpwd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtpwd.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtpwd.ForeColor = System.Drawing.Color.Black
        Me.txtpwd.Location = New System.Drawing.Point(330, 166)
        Me.txtpwd.MaxLength = 50
        Me.txtpwd.Name = "txtpwd"
        Me.txtpwd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtpwd.Size = New System.Drawing.Size(131, 24)
        Me.txtpwd.TabIndex = 2
        '
        'txtuserid
        '
        Me.txtuserid.BackColor = System.Drawing.Color.White
        Me.txtuserid.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtuserid.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtuserid.ForeColor = System.Drawing.Color.Black
        Me.txtuserid.Location = New System.Drawing.Point(329, 115)
        Me.txtuserid.MaxLength = 50
        Me.txtuserid.Name = "txtuserid"
        Me.txtuserid.Size = New System.Drawing.Size(133, 24)
        Me.txtuserid.TabIndex = 1
        '
        'hdd
        '
        Me.hdd.AutoSize = True
        Me.hdd.Location = New System.Drawing.Point(100, 84)
        Me.hdd.Name = "hdd"
        Me.hdd.Size = New System.Drawing.Size(0, 18)
        Me.hdd.TabIndex = 12
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(55, 227)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(162, 16)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "John Doe - 00000 00000"
        Me.Label4.Visible = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Maroon
        Me.Label3.Location = New System.Drawing.Point(13, 90)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(246, 19)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "12, Sample Market, "
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(236, 17)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(99, 25)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "Welcome To "
        Me.Label6.Visible = False
        '
        'lbuserid
        '
        Me.lbuserid.AutoSize = True
        Me.lbuserid.BackColor = System.Drawing.Color.Transparent
        Me.lbuserid.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbuserid.ForeColor = System.Drawing.Color.Blue
        Me.lbuserid.Location = New System.Drawing.Point(272, 91)
        Me.lbuserid.Name = "lbuserid"
        Me.lbuserid.Size = New System.Drawing.Size(66, 18)
        Me.lbuserid.TabIndex = 0
        Me.lbuserid.Text = "User ID :"
        '
        'lbpwd
        '
        Me.lbpwd.AutoSize = True
        Me.lbpwd.BackColor = System.Drawing.Color.Transparent
        Me.lbpwd.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbpwd.ForeColor = System.Drawing.Color.Blue
        Me.lbpwd.Location = New System.Drawing.Point(269, 142)
        Me.lbpwd.Name = "lbpwd"
        Me.lbpwd.Size = New System.Drawing.Size(83, 18)
        Me.lbpwd.TabIndex = 1
        Me.lbpwd.Text = "Password :"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(50, 268)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(173, 15)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "support@vendor.example"
        '
        'lbmobileno
        '
        Me.lbmobileno.BackColor = System.Drawing.Color.Transparent
        Me.lbmobileno.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbmobileno.ForeColor = System.Drawing.Color.Black
        Me.lbmobileno.Location = New System.Drawing.Point(33, 206)
        Me.lbmobileno.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbmobileno.Name = "lbmobileno"
        Me.lbmobileno.Size = New System.Drawing.Size(210, 16)
        Me.lbmobileno.TabIndex = 0
        Me.lbmobileno.Text = "Mo. : 000000-00000, 000000-00000 "
        '
        'frmLogin
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(512, 335)
        Me.Controls.Add(Me.pnlButton)
        Me.Controls.Add(Me.dgvSoft)
        Me.Controls.Add(Me.pnlCompany)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLogin"
        Me.pnlCompany.ResumeLayout(False)
        Me.pnlCompany.PerformLayout()
        CType(Me.dgvCompany, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvSoft, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlButton.ResumeLayout(False)
        Me.pnlRemote.ResumeLayout(False)
        Me.pnlSupremo.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
