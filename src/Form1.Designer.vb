Partial Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Required designer variable.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Required method for Designer support - do not modify
    ''' the contents of this method with the code editor.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.MainMenuStrip = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GenerateNewRSAKeysToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportAuditLogToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainTabControl = New System.Windows.Forms.TabControl()
        Me.TabPatients = New System.Windows.Forms.TabPage()
        Me.SplitContainerPatients = New System.Windows.Forms.SplitContainer()
        Me.dgvPatients = New System.Windows.Forms.DataGridView()
        Me.grpPatientDetails = New System.Windows.Forms.GroupBox()
        Me.btnDeletePatient = New System.Windows.Forms.Button()
        Me.btnNewPatient = New System.Windows.Forms.Button()
        Me.btnSavePatient = New System.Windows.Forms.Button()
        Me.txtPhone = New System.Windows.Forms.TextBox()
        Me.lblPhone = New System.Windows.Forms.Label()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.lblEmail = New System.Windows.Forms.Label()
        Me.dtpDOB = New System.Windows.Forms.DateTimePicker()
        Me.lblDOB = New System.Windows.Forms.Label()
        Me.txtNationality = New System.Windows.Forms.TextBox()
        Me.lblNationality = New System.Windows.Forms.Label()
        Me.txtLastName = New System.Windows.Forms.TextBox()
        Me.lblLastName = New System.Windows.Forms.Label()
        Me.txtFirstName = New System.Windows.Forms.TextBox()
        Me.lblFirstName = New System.Windows.Forms.Label()
        Me.TabStudies = New System.Windows.Forms.TabPage()
        Me.SplitContainerStudies = New System.Windows.Forms.SplitContainer()
        Me.dgvStudies = New System.Windows.Forms.DataGridView()
        Me.grpStudyDetails = New System.Windows.Forms.GroupBox()
        Me.btnSaveStudy = New System.Windows.Forms.Button()
        Me.txtDescription = New System.Windows.Forms.TextBox()
        Me.lblDescription = New System.Windows.Forms.Label()
        Me.txtPhase = New System.Windows.Forms.TextBox()
        Me.lblPhase = New System.Windows.Forms.Label()
        Me.txtTitle = New System.Windows.Forms.TextBox()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.txtProtocolID = New System.Windows.Forms.TextBox()
        Me.lblProtocolID = New System.Windows.Forms.Label()
        Me.TabConsents = New System.Windows.Forms.TabPage()
        Me.SplitContainerConsents = New System.Windows.Forms.SplitContainer()
        Me.dgvConsents = New System.Windows.Forms.DataGridView()
        Me.grpConsentCreation = New System.Windows.Forms.GroupBox()
        Me.btnSignConsent = New System.Windows.Forms.Button()
        Me.btnExportConsent = New System.Windows.Forms.Button()
        Me.txtSignerPass = New System.Windows.Forms.TextBox()
        Me.lblSignerPass = New System.Windows.Forms.Label()
        Me.rtxtConsentText = New System.Windows.Forms.RichTextBox()
        Me.lblConsentText = New System.Windows.Forms.Label()
        Me.cmbStudy = New System.Windows.Forms.ComboBox()
        Me.lblSelectStudy = New System.Windows.Forms.Label()
        Me.cmbPatient = New System.Windows.Forms.ComboBox()
        Me.lblSelectPatient = New System.Windows.Forms.Label()
        Me.txtVersion = New System.Windows.Forms.TextBox()
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.TabAudit = New System.Windows.Forms.TabPage()
        Me.SplitContainerAudit = New System.Windows.Forms.SplitContainer()
        Me.dgvAuditLogs = New System.Windows.Forms.DataGridView()
        Me.grpVerification = New System.Windows.Forms.GroupBox()
        Me.btnVerifyConsent = New System.Windows.Forms.Button()
        Me.rtxtReport = New System.Windows.Forms.RichTextBox()
        Me.lblResult = New System.Windows.Forms.Label()
        Me.cmbConsentToVerify = New System.Windows.Forms.ComboBox()
        Me.lblConsentToVerify = New System.Windows.Forms.Label()
        Me.MainStatusStrip = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.MainMenuStrip.SuspendLayout()
        Me.MainTabControl.SuspendLayout()
        Me.TabPatients.SuspendLayout()
        CType(Me.SplitContainerPatients, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerPatients.Panel1.SuspendLayout()
        Me.SplitContainerPatients.Panel2.SuspendLayout()
        Me.SplitContainerPatients.SuspendLayout()
        CType(Me.dgvPatients, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpPatientDetails.SuspendLayout()
        Me.TabStudies.SuspendLayout()
        CType(Me.SplitContainerStudies, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerStudies.Panel1.SuspendLayout()
        Me.SplitContainerStudies.Panel2.SuspendLayout()
        Me.SplitContainerStudies.SuspendLayout()
        CType(Me.dgvStudies, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpStudyDetails.SuspendLayout()
        Me.TabConsents.SuspendLayout()
        CType(Me.SplitContainerConsents, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerConsents.Panel1.SuspendLayout()
        Me.SplitContainerConsents.Panel2.SuspendLayout()
        Me.SplitContainerConsents.SuspendLayout()
        CType(Me.dgvConsents, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpConsentCreation.SuspendLayout()
        Me.TabAudit.SuspendLayout()
        CType(Me.SplitContainerAudit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerAudit.Panel1.SuspendLayout()
        Me.SplitContainerAudit.Panel2.SuspendLayout()
        Me.SplitContainerAudit.SuspendLayout()
        CType(Me.dgvAuditLogs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpVerification.SuspendLayout()
        Me.MainStatusStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainMenuStrip
        '
        Me.MainMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.ToolsToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MainMenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MainMenuStrip.Name = "MainMenuStrip"
        Me.MainMenuStrip.Size = New System.Drawing.Size(1084, 24)
        Me.MainMenuStrip.TabIndex = 0
        Me.MainMenuStrip.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(92, 22)
        Me.ExitToolStripMenuItem.Text = "E&xit"
        '
        'ToolsToolStripMenuItem
        '
        Me.ToolsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GenerateNewRSAKeysToolStripMenuItem, Me.ExportAuditLogToolStripMenuItem})
        Me.ToolsToolStripMenuItem.Name = "ToolsToolStripMenuItem"
        Me.ToolsToolStripMenuItem.Size = New System.Drawing.Size(46, 20)
        Me.ToolsToolStripMenuItem.Text = "&Tools"
        '
        'GenerateNewRSAKeysToolStripMenuItem
        '
        Me.GenerateNewRSAKeysToolStripMenuItem.Name = "GenerateNewRSAKeysToolStripMenuItem"
        Me.GenerateNewRSAKeysToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.GenerateNewRSAKeysToolStripMenuItem.Text = "Generate New RSA Keys"
        '
        'ExportAuditLogToolStripMenuItem
        '
        Me.ExportAuditLogToolStripMenuItem.Name = "ExportAuditLogToolStripMenuItem"
        Me.ExportAuditLogToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.ExportAuditLogToolStripMenuItem.Text = "Export Audit Log"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "&Help"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(107, 22)
        Me.AboutToolStripMenuItem.Text = "&About"
        '
        'MainTabControl
        '
        Me.MainTabControl.Controls.Add(Me.TabPatients)
        Me.MainTabControl.Controls.Add(Me.TabStudies)
        Me.MainTabControl.Controls.Add(Me.TabConsents)
        Me.MainTabControl.Controls.Add(Me.TabAudit)
        Me.MainTabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainTabControl.Location = New System.Drawing.Point(0, 24)
        Me.MainTabControl.Name = "MainTabControl"
        Me.MainTabControl.SelectedIndex = 0
        Me.MainTabControl.Size = New System.Drawing.Size(1084, 659)
        Me.MainTabControl.TabIndex = 1
        '
        'TabPatients
        '
        Me.TabPatients.Controls.Add(Me.SplitContainerPatients)
        Me.TabPatients.Location = New System.Drawing.Point(4, 22)
        Me.TabPatients.Name = "TabPatients"
        Me.TabPatients.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPatients.Size = New System.Drawing.Size(1076, 633)
        Me.TabPatients.TabIndex = 0
        Me.TabPatients.Text = "Patient Management"
        Me.TabPatients.UseVisualStyleBackColor = True
        '
        'SplitContainerPatients
        '
        Me.SplitContainerPatients.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerPatients.Location = New System.Drawing.Point(3, 3)
        Me.SplitContainerPatients.Name = "SplitContainerPatients"
        '
        'SplitContainerPatients.Panel1
        '
        Me.SplitContainerPatients.Panel1.Controls.Add(Me.dgvPatients)
        '
        'SplitContainerPatients.Panel2
        '
        Me.SplitContainerPatients.Panel2.Controls.Add(Me.grpPatientDetails)
        Me.SplitContainerPatients.Size = New System.Drawing.Size(1070, 627)
        Me.SplitContainerPatients.SplitterDistance = 650
        Me.SplitContainerPatients.TabIndex = 0
        '
        'dgvPatients
        '
        Me.dgvPatients.AllowUserToAddRows = False
        Me.dgvPatients.AllowUserToDeleteRows = False
        Me.dgvPatients.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvPatients.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvPatients.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvPatients.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvPatients.Location = New System.Drawing.Point(0, 0)
        Me.dgvPatients.MultiSelect = False
        Me.dgvPatients.Name = "dgvPatients"
        Me.dgvPatients.ReadOnly = True
        Me.dgvPatients.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvPatients.Size = New System.Drawing.Size(650, 627)
        Me.dgvPatients.TabIndex = 0
        '
        'grpPatientDetails
        '
        Me.grpPatientDetails.Controls.Add(Me.btnDeletePatient)
        Me.grpPatientDetails.Controls.Add(Me.btnNewPatient)
        Me.grpPatientDetails.Controls.Add(Me.btnSavePatient)
        Me.grpPatientDetails.Controls.Add(Me.txtPhone)
        Me.grpPatientDetails.Controls.Add(Me.lblPhone)
        Me.grpPatientDetails.Controls.Add(Me.txtEmail)
        Me.grpPatientDetails.Controls.Add(Me.lblEmail)
        Me.grpPatientDetails.Controls.Add(Me.dtpDOB)
        Me.grpPatientDetails.Controls.Add(Me.lblDOB)
        Me.grpPatientDetails.Controls.Add(Me.txtNationality)
        Me.grpPatientDetails.Controls.Add(Me.lblNationality)
        Me.grpPatientDetails.Controls.Add(Me.txtLastName)
        Me.grpPatientDetails.Controls.Add(Me.lblLastName)
        Me.grpPatientDetails.Controls.Add(Me.txtFirstName)
        Me.grpPatientDetails.Controls.Add(Me.lblFirstName)
        Me.grpPatientDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grpPatientDetails.Location = New System.Drawing.Point(0, 0)
        Me.grpPatientDetails.Name = "grpPatientDetails"
        Me.grpPatientDetails.Size = New System.Drawing.Size(416, 627)
        Me.grpPatientDetails.TabIndex = 0
        Me.grpPatientDetails.TabStop = False
        Me.grpPatientDetails.Text = "Patient Demographics"
        '
        'lblFirstName
        '
        Me.lblFirstName.AutoSize = True
        Me.lblFirstName.Location = New System.Drawing.Point(20, 30)
        Me.lblFirstName.Text = "First Name:"
        '
        'txtFirstName
        '
        Me.txtFirstName.Location = New System.Drawing.Point(120, 27)
        '
        'lblLastName
        '
        Me.lblLastName.AutoSize = True
        Me.lblLastName.Location = New System.Drawing.Point(20, 60)
        Me.lblLastName.Text = "Last Name:"
        '
        'txtLastName
        '
        Me.txtLastName.Location = New System.Drawing.Point(120, 57)
        '
        'lblDOB
        '
        Me.lblDOB.AutoSize = True
        Me.lblDOB.Location = New System.Drawing.Point(20, 90)
        Me.lblDOB.Text = "Date of Birth:"
        '
        'dtpDOB
        '
        Me.dtpDOB.Location = New System.Drawing.Point(120, 87)
        '
        'lblNationality
        '
        Me.lblNationality.AutoSize = True
        Me.lblNationality.Location = New System.Drawing.Point(20, 120)
        Me.lblNationality.Text = "Nationality:"
        '
        'txtNationality
        '
        Me.txtNationality.Location = New System.Drawing.Point(120, 117)
        '
        'lblEmail
        '
        Me.lblEmail.AutoSize = True
        Me.lblEmail.Location = New System.Drawing.Point(20, 150)
        Me.lblEmail.Text = "Email:"
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(120, 147)
        '
        'lblPhone
        '
        Me.lblPhone.AutoSize = True
        Me.lblPhone.Location = New System.Drawing.Point(20, 180)
        Me.lblPhone.Text = "Phone:"
        '
        'txtPhone
        '
        Me.txtPhone.Location = New System.Drawing.Point(120, 177)
        '
        'btnSavePatient
        '
        Me.btnSavePatient.Location = New System.Drawing.Point(20, 230)
        Me.btnSavePatient.Text = "Save"
        '
        'btnDeletePatient
        '
        Me.btnDeletePatient.Location = New System.Drawing.Point(120, 230)
        Me.btnDeletePatient.Text = "Delete"
        '
        'btnNewPatient
        '
        Me.btnNewPatient.Location = New System.Drawing.Point(220, 230)
        Me.btnNewPatient.Text = "New"
        '
        'TabStudies
        '
        Me.TabStudies.Controls.Add(Me.SplitContainerStudies)
        Me.TabStudies.Location = New System.Drawing.Point(4, 22)
        Me.TabStudies.Name = "TabStudies"
        Me.TabStudies.Padding = New System.Windows.Forms.Padding(3)
        Me.TabStudies.Size = New System.Drawing.Size(1076, 633)
        Me.TabStudies.TabIndex = 1
        Me.TabStudies.Text = "Clinical Studies"
        Me.TabStudies.UseVisualStyleBackColor = True
        '
        'SplitContainerStudies
        '
        Me.SplitContainerStudies.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerStudies.Location = New System.Drawing.Point(3, 3)
        Me.SplitContainerStudies.Name = "SplitContainerStudies"
        '
        'SplitContainerStudies.Panel1
        '
        Me.SplitContainerStudies.Panel1.Controls.Add(Me.dgvStudies)
        '
        'SplitContainerStudies.Panel2
        '
        Me.SplitContainerStudies.Panel2.Controls.Add(Me.grpStudyDetails)
        Me.SplitContainerStudies.Size = New System.Drawing.Size(1070, 627)
        Me.SplitContainerStudies.SplitterDistance = 650
        Me.SplitContainerStudies.TabIndex = 0
        '
        'dgvStudies
        '
        Me.dgvStudies.AllowUserToAddRows = False
        Me.dgvStudies.AllowUserToDeleteRows = False
        Me.dgvStudies.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvStudies.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvStudies.Location = New System.Drawing.Point(0, 0)
        Me.dgvStudies.MultiSelect = False
        Me.dgvStudies.Name = "dgvStudies"
        Me.dgvStudies.ReadOnly = True
        Me.dgvStudies.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvStudies.Size = New System.Drawing.Size(650, 627)
        Me.dgvStudies.TabIndex = 0
        '
        'grpStudyDetails
        '
        Me.grpStudyDetails.Controls.Add(Me.btnSaveStudy)
        Me.grpStudyDetails.Controls.Add(Me.txtDescription)
        Me.grpStudyDetails.Controls.Add(Me.lblDescription)
        Me.grpStudyDetails.Controls.Add(Me.txtPhase)
        Me.grpStudyDetails.Controls.Add(Me.lblPhase)
        Me.grpStudyDetails.Controls.Add(Me.txtTitle)
        Me.grpStudyDetails.Controls.Add(Me.lblTitle)
        Me.grpStudyDetails.Controls.Add(Me.txtProtocolID)
        Me.grpStudyDetails.Controls.Add(Me.lblProtocolID)
        Me.grpStudyDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grpStudyDetails.Location = New System.Drawing.Point(0, 0)
        Me.grpStudyDetails.Name = "grpStudyDetails"
        Me.grpStudyDetails.Size = New System.Drawing.Size(416, 627)
        Me.grpStudyDetails.TabIndex = 0
        Me.grpStudyDetails.TabStop = False
        Me.grpStudyDetails.Text = "Study Protocol Details"
        '
        'lblProtocolID
        '
        Me.lblProtocolID.AutoSize = True
        Me.lblProtocolID.Location = New System.Drawing.Point(20, 30)
        Me.lblProtocolID.Text = "Protocol ID:"
        '
        'txtProtocolID
        '
        Me.txtProtocolID.Location = New System.Drawing.Point(150, 27)
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Location = New System.Drawing.Point(20, 60)
        Me.lblTitle.Text = "Title:"
        '
        'txtTitle
        '
        Me.txtTitle.Location = New System.Drawing.Point(150, 57)
        '
        'lblPhase
        '
        Me.lblPhase.AutoSize = True
        Me.lblPhase.Location = New System.Drawing.Point(20, 90)
        Me.lblPhase.Text = "Phase:"
        '
        'txtPhase
        '
        Me.txtPhase.Location = New System.Drawing.Point(150, 87)
        '
        'lblDescription
        '
        Me.lblDescription.AutoSize = True
        Me.lblDescription.Location = New System.Drawing.Point(20, 120)
        Me.lblDescription.Text = "Description:"
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(150, 117)
        '
        'btnSaveStudy
        '
        Me.btnSaveStudy.Location = New System.Drawing.Point(20, 160)
        Me.btnSaveStudy.Size = New System.Drawing.Size(100, 30)
        Me.btnSaveStudy.Text = "Save Study"
        '
        'TabConsents
        '
        Me.TabConsents.Controls.Add(Me.SplitContainerConsents)
        Me.TabConsents.Location = New System.Drawing.Point(4, 22)
        Me.TabConsents.Name = "TabConsents"
        Me.TabConsents.Size = New System.Drawing.Size(1076, 633)
        Me.TabConsents.TabIndex = 2
        Me.TabConsents.Text = "Consent Management"
        Me.TabConsents.UseVisualStyleBackColor = True
        '
        'SplitContainerConsents
        '
        Me.SplitContainerConsents.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerConsents.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerConsents.Name = "SplitContainerConsents"
        '
        'SplitContainerConsents.Panel1
        '
        Me.SplitContainerConsents.Panel1.Controls.Add(Me.dgvConsents)
        '
        'SplitContainerConsents.Panel2
        '
        Me.SplitContainerConsents.Panel2.Controls.Add(Me.grpConsentCreation)
        Me.SplitContainerConsents.Size = New System.Drawing.Size(1076, 633)
        Me.SplitContainerConsents.SplitterDistance = 500
        Me.SplitContainerConsents.TabIndex = 0
        '
        'dgvConsents
        '
        Me.dgvConsents.AllowUserToAddRows = False
        Me.dgvConsents.AllowUserToDeleteRows = False
        Me.dgvConsents.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvConsents.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvConsents.Location = New System.Drawing.Point(0, 0)
        Me.dgvConsents.MultiSelect = False
        Me.dgvConsents.Name = "dgvConsents"
        Me.dgvConsents.ReadOnly = True
        Me.dgvConsents.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvConsents.Size = New System.Drawing.Size(500, 633)
        Me.dgvConsents.TabIndex = 0
        '
        'grpConsentCreation
        '
        Me.grpConsentCreation.Controls.Add(Me.btnSignConsent)
        Me.grpConsentCreation.Controls.Add(Me.btnExportConsent)
        Me.grpConsentCreation.Controls.Add(Me.txtSignerPass)
        Me.grpConsentCreation.Controls.Add(Me.lblSignerPass)
        Me.grpConsentCreation.Controls.Add(Me.rtxtConsentText)
        Me.grpConsentCreation.Controls.Add(Me.lblConsentText)
        Me.grpConsentCreation.Controls.Add(Me.cmbStudy)
        Me.grpConsentCreation.Controls.Add(Me.lblSelectStudy)
        Me.grpConsentCreation.Controls.Add(Me.cmbPatient)
        Me.grpConsentCreation.Controls.Add(Me.lblSelectPatient)
        Me.grpConsentCreation.Controls.Add(Me.txtVersion)
        Me.grpConsentCreation.Controls.Add(Me.lblVersion)
        Me.grpConsentCreation.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grpConsentCreation.Location = New System.Drawing.Point(0, 0)
        Me.grpConsentCreation.Name = "grpConsentCreation"
        Me.grpConsentCreation.Size = New System.Drawing.Size(572, 633)
        Me.grpConsentCreation.TabIndex = 0
        Me.grpConsentCreation.TabStop = False
        Me.grpConsentCreation.Text = "Draft && E-Sign Consent Form"
        '
        'lblSelectPatient
        '
        Me.lblSelectPatient.AutoSize = True
        Me.lblSelectPatient.Location = New System.Drawing.Point(20, 30)
        Me.lblSelectPatient.Text = "Patient:"
        '
        'cmbPatient
        '
        Me.cmbPatient.Location = New System.Drawing.Point(150, 27)
        Me.cmbPatient.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'lblSelectStudy
        '
        Me.lblSelectStudy.AutoSize = True
        Me.lblSelectStudy.Location = New System.Drawing.Point(20, 60)
        Me.lblSelectStudy.Text = "Study:"
        '
        'cmbStudy
        '
        Me.cmbStudy.Location = New System.Drawing.Point(150, 57)
        Me.cmbStudy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'lblVersion
        '
        Me.lblVersion.AutoSize = True
        Me.lblVersion.Location = New System.Drawing.Point(20, 90)
        Me.lblVersion.Text = "Version:"
        '
        'txtVersion
        '
        Me.txtVersion.Location = New System.Drawing.Point(150, 87)
        '
        'lblConsentText
        '
        Me.lblConsentText.AutoSize = True
        Me.lblConsentText.Location = New System.Drawing.Point(20, 120)
        Me.lblConsentText.Text = "Consent Text:"
        '
        'rtxtConsentText
        '
        Me.rtxtConsentText.Location = New System.Drawing.Point(20, 140)
        Me.rtxtConsentText.Size = New System.Drawing.Size(530, 300)
        Me.rtxtConsentText.Text = "INFORMED CONSENT FORM..."
        '
        'lblSignerPass
        '
        Me.lblSignerPass.AutoSize = True
        Me.lblSignerPass.Location = New System.Drawing.Point(20, 460)
        Me.lblSignerPass.Text = "Signer Password:"
        '
        'txtSignerPass
        '
        Me.txtSignerPass.Location = New System.Drawing.Point(150, 457)
        Me.txtSignerPass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        '
        'btnExportConsent
        '
        Me.btnExportConsent.Location = New System.Drawing.Point(20, 500)
        Me.btnExportConsent.Size = New System.Drawing.Size(150, 30)
        Me.btnExportConsent.Text = "Export Consent"
        '
        'btnSignConsent
        '
        Me.btnSignConsent.Location = New System.Drawing.Point(200, 500)
        Me.btnSignConsent.Size = New System.Drawing.Size(150, 30)
        Me.btnSignConsent.Text = "Sign && Timestamp"
        '
        'TabAudit
        '
        Me.TabAudit.Controls.Add(Me.SplitContainerAudit)
        Me.TabAudit.Location = New System.Drawing.Point(4, 22)
        Me.TabAudit.Name = "TabAudit"
        Me.TabAudit.Size = New System.Drawing.Size(1076, 633)
        Me.TabAudit.TabIndex = 3
        Me.TabAudit.Text = "Audit & Verification"
        Me.TabAudit.UseVisualStyleBackColor = True
        '
        'SplitContainerAudit
        '
        Me.SplitContainerAudit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerAudit.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerAudit.Name = "SplitContainerAudit"
        '
        'SplitContainerAudit.Panel1
        '
        Me.SplitContainerAudit.Panel1.Controls.Add(Me.dgvAuditLogs)
        '
        'SplitContainerAudit.Panel2
        '
        Me.SplitContainerAudit.Panel2.Controls.Add(Me.grpVerification)
        Me.SplitContainerAudit.Size = New System.Drawing.Size(1076, 633)
        Me.SplitContainerAudit.SplitterDistance = 600
        Me.SplitContainerAudit.TabIndex = 0
        '
        'dgvAuditLogs
        '
        Me.dgvAuditLogs.AllowUserToAddRows = False
        Me.dgvAuditLogs.AllowUserToDeleteRows = False
        Me.dgvAuditLogs.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvAuditLogs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvAuditLogs.Location = New System.Drawing.Point(0, 0)
        Me.dgvAuditLogs.MultiSelect = False
        Me.dgvAuditLogs.Name = "dgvAuditLogs"
        Me.dgvAuditLogs.ReadOnly = True
        Me.dgvAuditLogs.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvAuditLogs.Size = New System.Drawing.Size(600, 633)
        Me.dgvAuditLogs.TabIndex = 0
        '
        'grpVerification
        '
        Me.grpVerification.Controls.Add(Me.btnVerifyConsent)
        Me.grpVerification.Controls.Add(Me.rtxtReport)
        Me.grpVerification.Controls.Add(Me.lblResult)
        Me.grpVerification.Controls.Add(Me.cmbConsentToVerify)
        Me.grpVerification.Controls.Add(Me.lblConsentToVerify)
        Me.grpVerification.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grpVerification.Location = New System.Drawing.Point(0, 0)
        Me.grpVerification.Name = "grpVerification"
        Me.grpVerification.Size = New System.Drawing.Size(472, 633)
        Me.grpVerification.TabIndex = 0
        Me.grpVerification.TabStop = False
        Me.grpVerification.Text = "Cryptographic Verification"
        '
        'lblConsentToVerify
        '
        Me.lblConsentToVerify.AutoSize = True
        Me.lblConsentToVerify.Location = New System.Drawing.Point(20, 30)
        Me.lblConsentToVerify.Text = "Select Consent:"
        '
        'cmbConsentToVerify
        '
        Me.cmbConsentToVerify.Location = New System.Drawing.Point(150, 27)
        Me.cmbConsentToVerify.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'lblResult
        '
        Me.lblResult.AutoSize = True
        Me.lblResult.Location = New System.Drawing.Point(20, 70)
        Me.lblResult.Text = "Verification Report:"
        '
        'rtxtReport
        '
        Me.rtxtReport.Location = New System.Drawing.Point(20, 90)
        Me.rtxtReport.Size = New System.Drawing.Size(430, 400)
        Me.rtxtReport.ReadOnly = True
        '
        'btnVerifyConsent
        '
        Me.btnVerifyConsent.Location = New System.Drawing.Point(20, 510)
        Me.btnVerifyConsent.Size = New System.Drawing.Size(150, 30)
        Me.btnVerifyConsent.Text = "Verify Signature"
        '
        'MainStatusStrip
        '
        Me.MainStatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.MainStatusStrip.Location = New System.Drawing.Point(0, 683)
        Me.MainStatusStrip.Name = "MainStatusStrip"
        Me.MainStatusStrip.Size = New System.Drawing.Size(1084, 22)
        Me.MainStatusStrip.TabIndex = 2
        Me.MainStatusStrip.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(118, 17)
        Me.ToolStripStatusLabel1.Text = "System Ready | 21 CFR Part 11 Compliant Mode"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1084, 705)
        Me.Controls.Add(Me.MainTabControl)
        Me.Controls.Add(Me.MainStatusStrip)
        Me.Controls.Add(Me.MainMenuStrip)
        Me.MinimumSize = New System.Drawing.Size(900, 600)
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Clinical Trial Consent Manager v1.0"
        Me.MainMenuStrip.ResumeLayout(False)
        Me.MainMenuStrip.PerformLayout()
        Me.MainTabControl.ResumeLayout(False)
        Me.TabPatients.ResumeLayout(False)
        Me.SplitContainerPatients.Panel1.ResumeLayout(False)
        Me.SplitContainerPatients.Panel2.ResumeLayout(False)
        CType(Me.SplitContainerPatients, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerPatients.ResumeLayout(False)
        CType(Me.dgvPatients, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpPatientDetails.ResumeLayout(False)
        Me.grpPatientDetails.PerformLayout()
        Me.TabStudies.ResumeLayout(False)
        Me.SplitContainerStudies.Panel1.ResumeLayout(False)
        Me.SplitContainerStudies.Panel2.ResumeLayout(False)
        CType(Me.SplitContainerStudies, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerStudies.ResumeLayout(False)
        CType(Me.dgvStudies, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpStudyDetails.ResumeLayout(False)
        Me.grpStudyDetails.PerformLayout()
        Me.TabConsents.ResumeLayout(False)
        Me.SplitContainerConsents.Panel1.ResumeLayout(False)
        Me.SplitContainerConsents.Panel2.ResumeLayout(False)
        CType(Me.SplitContainerConsents, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerConsents.ResumeLayout(False)
        CType(Me.dgvConsents, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpConsentCreation.ResumeLayout(False)
        Me.grpConsentCreation.PerformLayout()
        Me.TabAudit.ResumeLayout(False)
        Me.SplitContainerAudit.Panel1.ResumeLayout(False)
        Me.SplitContainerAudit.Panel2.ResumeLayout(False)
        CType(Me.SplitContainerAudit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerAudit.ResumeLayout(False)
        CType(Me.dgvAuditLogs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpVerification.ResumeLayout(False)
        Me.grpVerification.PerformLayout()
        Me.MainStatusStrip.ResumeLayout(False)
        Me.MainStatusStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnNewPatient As System.Windows.Forms.Button
    Friend WithEvents btnSavePatient As System.Windows.Forms.Button
    Friend WithEvents txtPhone As System.Windows.Forms.TextBox
    Friend WithEvents lblPhone As System.Windows.Forms.Label
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents lblEmail As System.Windows.Forms.Label
    Friend WithEvents dtpDOB As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblDOB As System.Windows.Forms.Label
    Friend WithEvents txtNationality As System.Windows.Forms.TextBox
    Friend WithEvents lblNationality As System.Windows.Forms.Label
    Friend WithEvents txtLastName As System.Windows.Forms.TextBox
    Friend WithEvents lblLastName As System.Windows.Forms.Label
    Friend WithEvents txtFirstName As System.Windows.Forms.TextBox
    Friend WithEvents lblFirstName As System.Windows.Forms.Label
    Friend WithEvents btnSaveStudy As System.Windows.Forms.Button
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents txtPhase As System.Windows.Forms.TextBox
    Friend WithEvents lblPhase As System.Windows.Forms.Label
    Friend WithEvents txtTitle As System.Windows.Forms.TextBox
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents txtProtocolID As System.Windows.Forms.TextBox
    Friend WithEvents lblProtocolID As System.Windows.Forms.Label
    Friend WithEvents btnSignConsent As System.Windows.Forms.Button
    Friend WithEvents btnExportConsent As System.Windows.Forms.Button
    Friend WithEvents txtSignerPass As System.Windows.Forms.TextBox
    Friend WithEvents lblSignerPass As System.Windows.Forms.Label
    Friend WithEvents rtxtConsentText As System.Windows.Forms.RichTextBox
    Friend WithEvents lblConsentText As System.Windows.Forms.Label
    Friend WithEvents cmbStudy As System.Windows.Forms.ComboBox
    Friend WithEvents lblSelectStudy As System.Windows.Forms.Label
    Friend WithEvents cmbPatient As System.Windows.Forms.ComboBox
    Friend WithEvents lblSelectPatient As System.Windows.Forms.Label
    Friend WithEvents txtVersion As System.Windows.Forms.TextBox
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents rtxtReport As System.Windows.Forms.RichTextBox
    Friend WithEvents lblResult As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip

End Class
