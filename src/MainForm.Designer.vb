<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Friend WithEvents MainMenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GenerateNewRSAKeysToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportAuditLogToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainTabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabPatients As System.Windows.Forms.TabPage
    Friend WithEvents TabStudies As System.Windows.Forms.TabPage
    Friend WithEvents TabConsents As System.Windows.Forms.TabPage
    Friend WithEvents TabAudit As System.Windows.Forms.TabPage
    Friend WithEvents MainStatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents SplitContainerPatients As System.Windows.Forms.SplitContainer
    Friend WithEvents dgvPatients As System.Windows.Forms.DataGridView
    Friend WithEvents grpPatientDetails As System.Windows.Forms.GroupBox
    Friend WithEvents btnAddPatient As System.Windows.Forms.Button
    Friend WithEvents txtPatientEmail As System.Windows.Forms.TextBox
    Friend WithEvents lblPatientEmail As System.Windows.Forms.Label
    Friend WithEvents txtPatientPhone As System.Windows.Forms.TextBox
    Friend WithEvents lblPatientPhone As System.Windows.Forms.Label
    Friend WithEvents dtpPatientDOB As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblPatientDOB As System.Windows.Forms.Label
    Friend WithEvents txtPatientMRN As System.Windows.Forms.TextBox
    Friend WithEvents lblPatientMRN As System.Windows.Forms.Label
    Friend WithEvents txtPatientLastName As System.Windows.Forms.TextBox
    Friend WithEvents lblPatientLastName As System.Windows.Forms.Label
    Friend WithEvents txtPatientFirstName As System.Windows.Forms.TextBox
    Friend WithEvents lblPatientFirstName As System.Windows.Forms.Label
    Friend WithEvents btnUpdatePatient As System.Windows.Forms.Button
    Friend WithEvents btnDeletePatient As System.Windows.Forms.Button
    Friend WithEvents SplitContainerStudies As System.Windows.Forms.SplitContainer
    Friend WithEvents dgvStudies As System.Windows.Forms.DataGridView
    Friend WithEvents grpStudyDetails As System.Windows.Forms.GroupBox
    Friend WithEvents btnAddStudy As System.Windows.Forms.Button
    Friend WithEvents txtStudyProtocol As System.Windows.Forms.TextBox
    Friend WithEvents lblStudyProtocol As System.Windows.Forms.Label
    Friend WithEvents txtStudyPI As System.Windows.Forms.TextBox
    Friend WithEvents lblStudyPI As System.Windows.Forms.Label
    Friend WithEvents txtStudyTitle As System.Windows.Forms.TextBox
    Friend WithEvents lblStudyTitle As System.Windows.Forms.Label
    Friend WithEvents txtStudyID As System.Windows.Forms.TextBox
    Friend WithEvents lblStudyID As System.Windows.Forms.Label
    Friend WithEvents SplitContainerConsents As System.Windows.Forms.SplitContainer
    Friend WithEvents dgvConsents As System.Windows.Forms.DataGridView
    Friend WithEvents grpConsentCreation As System.Windows.Forms.GroupBox
    Friend WithEvents btnSignAndTimestamp As System.Windows.Forms.Button
    Friend WithEvents btnGenerateHash As System.Windows.Forms.Button
    Friend WithEvents txtSignaturePIN As System.Windows.Forms.TextBox
    Friend WithEvents lblSignaturePIN As System.Windows.Forms.Label
    Friend WithEvents rtfConsentDocument As System.Windows.Forms.RichTextBox
    Friend WithEvents lblConsentDoc As System.Windows.Forms.Label
    Friend WithEvents cmbStudySelection As System.Windows.Forms.ComboBox
    Friend WithEvents lblStudySelection As System.Windows.Forms.Label
    Friend WithEvents cmbPatientSelection As System.Windows.Forms.ComboBox
    Friend WithEvents lblPatientSelection As System.Windows.Forms.Label
    Friend WithEvents txtConsentVersion As System.Windows.Forms.TextBox
    Friend WithEvents lblConsentVersion As System.Windows.Forms.Label
    Friend WithEvents SplitContainerAudit As System.Windows.Forms.SplitContainer
    Friend WithEvents dgvAuditLogs As System.Windows.Forms.DataGridView
    Friend WithEvents grpVerification As System.Windows.Forms.GroupBox
    Friend WithEvents btnVerifyConsent As System.Windows.Forms.Button
    Friend WithEvents rtfVerificationResult As System.Windows.Forms.RichTextBox
    Friend WithEvents lblVerificationResult As System.Windows.Forms.Label
    Friend WithEvents cmbConsentToVerify As System.Windows.Forms.ComboBox
    Friend WithEvents lblConsentToVerify As System.Windows.Forms.Label
    Friend WithEvents ToolTipMain As System.Windows.Forms.ToolTip

End Class
