Partial Class Form1

    ''' <summary>The folder that holds the data file and the signing key.</summary>
    Friend Shared DataFolder As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "ClinicalTrialConsentManager")
    ''' <summary>
    ''' Both fields stay Nothing until Form1_Load runs, so every member below that uses them needs
    ''' the form to have loaded first; the test helper calls Show before anything else for this
    ''' reason.
    ''' </summary>
    Friend Data As ConsentData
    Friend Signer As ConsentSigner

    ''' <summary>
    ''' Load fires when Application.Run first shows the window, and that is where the data and the
    ''' key are opened.
    ''' </summary>
    Shared Sub Main()
        Application.Run(New Form1())
    End Sub

    ''' <summary>
    ''' The folder must exist before ConsentData reads its file and before ConsentSigner writes a
    ''' new key file into it on a first run, when no key file exists yet. The grids are bound
    ''' straight to the tables, so rows added in code show at once.
    ''' </summary>
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Directory.CreateDirectory(DataFolder)
        Data = New ConsentData(DataFolder)
        Signer = New ConsentSigner(Path.Combine(DataFolder, "SigningKey.xml"))
        dgvPatients.DataSource = Data.Tables("Patients")
        ' FullName is an expression column joining first and last name; it serves the patient
        ' combo box and the audit details, and is hidden here because it repeats two visible
        ' columns.
        dgvPatients.Columns("FullName").Visible = False
        dgvStudies.DataSource = Data.Tables("Studies")
        dgvConsents.DataSource = Data.Tables("Consents")
        dgvAuditLogs.DataSource = Data.Tables("AuditLog")
        ' Each combo box gets a DataView of its own rather than the table, so its current item is
        ' tracked apart from the grid bound to the same table, and picking in one does not move
        ' the other.
        cmbPatient.DataSource = New DataView(Data.Tables("Patients"))
        cmbPatient.DisplayMember = "FullName"
        cmbStudy.DataSource = New DataView(Data.Tables("Studies"))
        cmbStudy.DisplayMember = "ProtocolID"
        ' Label is an expression column; for the first consent of Jane Doe on P-001 version 1.0 it
        ' reads "#1 Jane Doe / P-001 v1.0".
        cmbConsentToVerify.DataSource = New DataView(Data.Tables("Consents"))
        cmbConsentToVerify.DisplayMember = "Label"
    End Sub

    ''' <summary>Shows a warning, if there is one to show.</summary>
    Private Sub Warn(message As String)
        ' The Save and Sign functions return Nothing on success, so their handlers pass the result
        ' here and nothing shows when the input was accepted.
        If message IsNot Nothing Then MessageBox.Show(message, Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
    End Sub

    ''' <summary>
    ''' Gives the DataRow behind the first selected grid row, or Nothing when none is selected; the
    ''' cast holds because each grid is bound to a DataTable, whose rows come through as
    ''' DataRowView.
    ''' </summary>
    Private Shared Function SelectedRow(grid As DataGridView) As DataRow
        If grid.SelectedRows.Count = 0 Then Return Nothing
        Return CType(grid.SelectedRows(0).DataBoundItem, DataRowView).Row
    End Function

    Private Sub dgvPatients_SelectionChanged(sender As Object, e As EventArgs) Handles dgvPatients.SelectionChanged
        Dim patient = SelectedRow(dgvPatients)
        ' A cleared selection leaves the edit fields as they are.
        If patient Is Nothing Then Return
        txtFirstName.Text = patient("FirstName").ToString()
        txtLastName.Text = patient("LastName").ToString()
        ' SavePatient stores the date as "yyyy-MM-dd" text, which is parsed back here.
        dtpDOB.Value = Date.Parse(patient("DateOfBirth").ToString())
        txtNationality.Text = patient("Nationality").ToString()
        txtEmail.Text = patient("Email").ToString()
        txtPhone.Text = patient("Phone").ToString()
    End Sub

    Private Sub btnNewPatient_Click(sender As Object, e As EventArgs) Handles btnNewPatient.Click
        ' Clearing the selection is what makes the next SavePatient add a row instead of updating
        ' one.
        dgvPatients.ClearSelection()
        For Each box In {txtFirstName, txtLastName, txtNationality, txtEmail, txtPhone}
            box.Clear()
        Next
        dtpDOB.Value = Date.Today
    End Sub

    Private Sub btnSavePatient_Click(sender As Object, e As EventArgs) Handles btnSavePatient.Click
        Warn(SavePatient())
    End Sub

    ''' <summary>Adds a patient when no row is selected, else updates the selected one. Returns why it refused, or Nothing.</summary>
    Friend Function SavePatient() As String
        ' Checked before the table is touched, so a refused save adds no row and no audit entry; a
        ' name of only spaces counts as empty.
        If String.IsNullOrWhiteSpace(txtFirstName.Text) OrElse String.IsNullOrWhiteSpace(txtLastName.Text) Then Return "Enter the patient's first and last name."
        Dim patients = Data.Tables("Patients")
        Dim patient = SelectedRow(dgvPatients)
        Dim isNew = patient Is Nothing
        ' A new row stays outside the table until Rows.Add below, so it enters complete, with its
        ' PatientID from the auto-increment that starts at 1.
        If isNew Then patient = patients.NewRow()
        patient("FirstName") = txtFirstName.Text.Trim()
        patient("LastName") = txtLastName.Text.Trim()
        ' The columns hold text, so the date goes in as ISO text, for example "1980-04-02".
        patient("DateOfBirth") = dtpDOB.Value.ToString("yyyy-MM-dd")
        patient("Nationality") = txtNationality.Text.Trim()
        patient("Email") = txtEmail.Text.Trim()
        patient("Phone") = txtPhone.Text.Trim()
        If isNew Then patients.Rows.Add(patient)
        ' FullName is read after the fields are set, so renaming Doe to Smith audits "Jane Smith";
        ' Audit also writes the whole data file, which is what persists the save.
        Data.Audit(If(isNew, "Patient added", "Patient updated"), patient("FullName").ToString())
        Return Nothing
    End Function

    Private Sub btnDeletePatient_Click(sender As Object, e As EventArgs) Handles btnDeletePatient.Click
        ' DeletePatient assumes a selected row, so it is reached only after this check and the
        ' confirmation.
        If SelectedRow(dgvPatients) Is Nothing Then
            Warn("Select a patient to delete.")
        ElseIf MessageBox.Show("Delete the selected patient?", Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            DeletePatient()
        End If
    End Sub

    Friend Sub DeletePatient()
        Dim patient = SelectedRow(dgvPatients)
        ' The name is read before Rows.Remove, because the row is out of the table afterwards and
        ' its values can no longer be read.
        Dim name = patient("FullName").ToString()
        Data.Tables("Patients").Rows.Remove(patient)
        Data.Audit("Patient deleted", name)
    End Sub

    Private Sub dgvStudies_SelectionChanged(sender As Object, e As EventArgs) Handles dgvStudies.SelectionChanged
        Dim study = SelectedRow(dgvStudies)
        ' Unlike patients, which study gets saved is chosen by the protocol ID text, not by this
        ' selection.
        If study Is Nothing Then Return
        txtProtocolID.Text = study("ProtocolID").ToString()
        txtTitle.Text = study("Title").ToString()
        txtPhase.Text = study("Phase").ToString()
        txtDescription.Text = study("Description").ToString()
    End Sub

    Private Sub btnSaveStudy_Click(sender As Object, e As EventArgs) Handles btnSaveStudy.Click
        Warn(SaveStudy())
    End Sub

    ''' <summary>Adds the study, or updates the one with the same protocol ID. Returns why it refused, or Nothing.</summary>
    Friend Function SaveStudy() As String
        If String.IsNullOrWhiteSpace(txtProtocolID.Text) OrElse String.IsNullOrWhiteSpace(txtTitle.Text) Then Return "Enter the study's protocol ID and title."
        Dim studies = Data.Tables("Studies")
        ' Find searches the ProtocolID primary key, so an ID already present updates that study
        ' and any other adds one; the trim makes " P-001" match "P-001".
        Dim study = studies.Rows.Find(txtProtocolID.Text.Trim())
        Dim isNew = study Is Nothing
        If isNew Then study = studies.NewRow()
        study("ProtocolID") = txtProtocolID.Text.Trim()
        study("Title") = txtTitle.Text.Trim()
        study("Phase") = txtPhase.Text.Trim()
        study("Description") = txtDescription.Text.Trim()
        If isNew Then studies.Rows.Add(study)
        ' The object values join as text, for example "P-001 Vaccine Trial".
        Data.Audit(If(isNew, "Study added", "Study updated"), study("ProtocolID") & " " & study("Title"))
        Return Nothing
    End Function

    Private Sub btnSignConsent_Click(sender As Object, e As EventArgs) Handles btnSignConsent.Click
        Warn(SignConsent())
    End Sub

    ''' <summary>Signs and stores a consent; the password is required but never stored. Returns why it refused, or Nothing.</summary>
    Friend Function SignConsent() As String
        ' Every check comes before the row is made, so a refusal leaves no consent and no audit
        ' entry; the password is only tested for being non-empty.
        If cmbPatient.SelectedItem Is Nothing OrElse cmbStudy.SelectedItem Is Nothing OrElse String.IsNullOrWhiteSpace(txtVersion.Text) OrElse
           String.IsNullOrWhiteSpace(rtxtConsentText.Text) OrElse txtSignerPass.Text = "" Then
            Return "Select a patient and a study, and enter the version, the consent text and the signer's password."
        End If
        Dim patient = CType(cmbPatient.SelectedItem, DataRowView)
        Dim consent = Data.Tables("Consents").NewRow()
        ' The patient's ID and full name are copied into the consent, so the signed text keeps
        ' them as they were at signing.
        consent("PatientID") = patient("PatientID")
        consent("Patient") = patient("FullName")
        consent("ProtocolID") = CType(cmbStudy.SelectedItem, DataRowView)("ProtocolID")
        consent("Version") = txtVersion.Text.Trim()
        consent("ConsentText") = rtxtConsentText.Text
        ' The round-trip "o" form gives one fixed text for the time, which is part of the signed
        ' text and must stay byte for byte the same for later checks to pass.
        consent("SignedUtc") = DateTime.UtcNow.ToString("o")
        consent("Signer") = Environment.UserName
        ' Signing comes after every field of the signed text is set; changing any of them later
        ' makes the hash and signature checks fail.
        Signer.Sign(consent)
        Data.Tables("Consents").Rows.Add(consent)
        ' The password leaves the form once it is used, and the tests check it never reaches the
        ' data file.
        txtSignerPass.Clear()
        ' Once the row is in the table, Label includes its ConsentID.
        Data.Audit("Consent signed", consent("Label").ToString())
        Return Nothing
    End Function

    Private Sub btnExportConsent_Click(sender As Object, e As EventArgs) Handles btnExportConsent.Click
        If SelectedRow(dgvConsents) Is Nothing Then
            Warn("Select a signed consent to export.")
            Return
        End If
        Using dialog As New SaveFileDialog With {.Filter = "Text files (*.txt)|*.txt", .FileName = "Consent.txt"}
            ' The export runs only on OK, and the dialog is disposed either way.
            If dialog.ShowDialog(Me) = DialogResult.OK Then ExportConsent(dialog.FileName)
        End Using
    End Sub

    ''' <summary>Writes every field of the selected consent, then its text, to a text file.</summary>
    Friend Sub ExportConsent(fileName As String)
        Dim consent = SelectedRow(dgvConsents)
        ' Expression columns such as Label are skipped, and ConsentText is held back so it can
        ' follow last; the other fields come in column order, each as "Name: value".
        Dim fields = From column In consent.Table.Columns.Cast(Of DataColumn)()
                     Where column.ColumnName <> "ConsentText" AndAlso column.Expression = ""
                     Select column.ColumnName & ": " & consent(column).ToString()
        ' A blank line splits fields from text, and the text is written unchanged, so its own line
        ' breaks survive and the file ends with it.
        File.WriteAllText(fileName, String.Join(Environment.NewLine, fields) & Environment.NewLine & Environment.NewLine & consent("ConsentText").ToString())
        Data.Audit("Consent exported", consent("Label") & " to " & fileName)
    End Sub

    Private Sub GenerateNewRSAKeysToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GenerateNewRSAKeysToolStripMenuItem.Click
        ' Consents signed before stay verifiable because each row keeps the public key it was
        ' signed with.
        If MessageBox.Show("Generate a new RSA key pair for signing? Consents signed before stay verifiable.", Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then GenerateKeys()
    End Sub

    ''' <summary>
    ''' Callable without the dialog; the old key file is overwritten, and only later signatures use
    ''' the new key.
    ''' </summary>
    Friend Sub GenerateKeys()
        Signer.GenerateKeys()
        Data.Audit("RSA keys generated", "2048-bit key pair")
    End Sub

    Private Sub btnVerifyConsent_Click(sender As Object, e As EventArgs) Handles btnVerifyConsent.Click
        VerifyConsent()
    End Sub

    ''' <summary>Checks the selected consent's hash and signature again, shows the report and audits the verdict.</summary>
    Friend Sub VerifyConsent()
        ' With no selection the message goes to the report box, and nothing is audited.
        If cmbConsentToVerify.SelectedItem Is Nothing Then
            rtxtReport.Text = "Select a signed consent to verify."
            Return
        End If
        Dim consent = CType(cmbConsentToVerify.SelectedItem, DataRowView).Row
        Dim hash = ConsentSigner.Hash(consent)
        Dim hashMatches = hash = consent("Hash").ToString()
        Dim signatureValid = ConsentSigner.SignatureValid(consent)
        Dim verdict = If(hashMatches AndAlso signatureValid, "VALID", "INVALID")
        rtxtReport.Text = String.Join(Environment.NewLine, {
            "Consent " & consent("Label").ToString(),
            "Signed " & consent("SignedUtc").ToString() & " by " & consent("Signer").ToString(),
            "",
            "Stored hash:     " & consent("Hash").ToString(),
            "Recomputed hash: " & hash,
            "SHA-256 hash check: " & If(hashMatches, "PASS", "FAIL"),
            "RSA signature check (stored public key): " & If(signatureValid, "PASS", "FAIL"),
            "",
            "Verdict: " & verdict})
        ' Every verification is audited with its verdict, valid or not, and so writes the data
        ' file again.
        Data.Audit("Consent verified", consent("Label") & ": " & verdict)
    End Sub

    Private Sub ExportAuditLogToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExportAuditLogToolStripMenuItem.Click
        Using dialog As New SaveFileDialog With {.Filter = "CSV files (*.csv)|*.csv", .FileName = "AuditLog.csv"}
            If dialog.ShowDialog(Me) = DialogResult.OK Then ExportAuditLog(dialog.FileName)
        End Using
    End Sub

    ''' <summary>Writes the whole audit trail to a CSV file: a header row, then one row an entry.</summary>
    Friend Sub ExportAuditLog(fileName As String)
        Dim log = Data.Tables("AuditLog")
        ' A one-element array holding the header names is joined to one sequence of field strings
        ' per row, giving "EntryID,TimestampUtc,UserName,Action,Details" and then one line per
        ' entry.
        Dim lines = {log.Columns.Cast(Of DataColumn)().Select(Function(column) column.ColumnName)}.Concat(
                    log.Rows.Cast(Of DataRow)().Select(Function(row) row.ItemArray.Select(Function(value) value.ToString())))
        File.WriteAllLines(fileName, lines.Select(Function(fields) String.Join(",", fields.Select(AddressOf CsvField))))
        ' The export's own audit entry is added after the file is written, so it is not in the
        ' file.
        Data.Audit("Audit log exported", fileName)
    End Sub

    Private Shared Function CsvField(value As String) As String
        ' Fields with a comma, quote, CR or LF are quoted with inner quotes doubled, so P-001
        ' Vaccine Trial, Phase II becomes "P-001 Vaccine Trial, Phase II"; other fields stay bare.
        If value.IndexOfAny({","c, """"c, ControlChars.Cr, ControlChars.Lf}) < 0 Then Return value
        Return """" & value.Replace("""", """""") & """"
    End Function

    Private Sub AboutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AboutToolStripMenuItem.Click
        MessageBox.Show(Text & Environment.NewLine & "Patients, studies, e-signed consents and their audit trail.", "About", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub ExitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem.Click
        Close()
    End Sub

End Class
