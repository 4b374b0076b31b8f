Partial Class Form1

    ''' <summary>The folder that holds the data file and the signing key.</summary>
    Friend Shared DataFolder As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "ClinicalTrialConsentManager")
    Friend Data As ConsentData

    Shared Sub Main()
        Application.Run(New Form1())
    End Sub

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Data = New ConsentData(DataFolder)
        dgvPatients.DataSource = Data.Tables("Patients")
        dgvPatients.Columns("FullName").Visible = False
        dgvStudies.DataSource = Data.Tables("Studies")
        dgvAuditLogs.DataSource = Data.Tables("AuditLog")
        cmbPatient.DataSource = New DataView(Data.Tables("Patients"))
        cmbPatient.DisplayMember = "FullName"
        cmbStudy.DataSource = New DataView(Data.Tables("Studies"))
        cmbStudy.DisplayMember = "ProtocolID"
    End Sub

    Private Sub Warn(message As String)
        MessageBox.Show(message, Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
    End Sub

    Private Shared Function SelectedRow(grid As DataGridView) As DataRow
        If grid.SelectedRows.Count = 0 Then Return Nothing
        Return CType(grid.SelectedRows(0).DataBoundItem, DataRowView).Row
    End Function

    Private Sub dgvPatients_SelectionChanged(sender As Object, e As EventArgs) Handles dgvPatients.SelectionChanged
        Dim patient = SelectedRow(dgvPatients)
        If patient Is Nothing Then Return
        txtFirstName.Text = patient("FirstName").ToString()
        txtLastName.Text = patient("LastName").ToString()
        dtpDOB.Value = Date.Parse(patient("DateOfBirth").ToString())
        txtNationality.Text = patient("Nationality").ToString()
        txtEmail.Text = patient("Email").ToString()
        txtPhone.Text = patient("Phone").ToString()
    End Sub

    Private Sub btnNewPatient_Click(sender As Object, e As EventArgs) Handles btnNewPatient.Click
        dgvPatients.ClearSelection()
        For Each box In {txtFirstName, txtLastName, txtNationality, txtEmail, txtPhone}
            box.Clear()
        Next
        dtpDOB.Value = Date.Today
    End Sub

    Private Sub btnSavePatient_Click(sender As Object, e As EventArgs) Handles btnSavePatient.Click
        Dim problem = SavePatient()
        If problem IsNot Nothing Then Warn(problem)
    End Sub

    ''' <summary>Adds a patient when no row is selected, else updates the selected one. Returns why it refused, or Nothing.</summary>
    Friend Function SavePatient() As String
        If String.IsNullOrWhiteSpace(txtFirstName.Text) OrElse String.IsNullOrWhiteSpace(txtLastName.Text) Then Return "Enter the patient's first and last name."
        Dim patients = Data.Tables("Patients")
        Dim patient = SelectedRow(dgvPatients)
        Dim isNew = patient Is Nothing
        If isNew Then patient = patients.NewRow()
        patient("FirstName") = txtFirstName.Text.Trim()
        patient("LastName") = txtLastName.Text.Trim()
        patient("DateOfBirth") = dtpDOB.Value.ToString("yyyy-MM-dd")
        patient("Nationality") = txtNationality.Text.Trim()
        patient("Email") = txtEmail.Text.Trim()
        patient("Phone") = txtPhone.Text.Trim()
        If isNew Then patients.Rows.Add(patient)
        Data.Audit(If(isNew, "Patient added", "Patient updated"), patient("FullName").ToString())
        Return Nothing
    End Function

    Private Sub btnDeletePatient_Click(sender As Object, e As EventArgs) Handles btnDeletePatient.Click
        If SelectedRow(dgvPatients) Is Nothing Then
            Warn("Select a patient to delete.")
        ElseIf MessageBox.Show("Delete the selected patient?", Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            DeletePatient()
        End If
    End Sub

    Friend Sub DeletePatient()
        Dim patient = SelectedRow(dgvPatients)
        Dim name = patient("FullName").ToString()
        Data.Tables("Patients").Rows.Remove(patient)
        Data.Audit("Patient deleted", name)
    End Sub

    Private Sub dgvStudies_SelectionChanged(sender As Object, e As EventArgs) Handles dgvStudies.SelectionChanged
        Dim study = SelectedRow(dgvStudies)
        If study Is Nothing Then Return
        txtProtocolID.Text = study("ProtocolID").ToString()
        txtTitle.Text = study("Title").ToString()
        txtPhase.Text = study("Phase").ToString()
        txtDescription.Text = study("Description").ToString()
    End Sub

    Private Sub btnSaveStudy_Click(sender As Object, e As EventArgs) Handles btnSaveStudy.Click
        Dim problem = SaveStudy()
        If problem IsNot Nothing Then Warn(problem)
    End Sub

    ''' <summary>Adds the study, or updates the one with the same protocol ID. Returns why it refused, or Nothing.</summary>
    Friend Function SaveStudy() As String
        If String.IsNullOrWhiteSpace(txtProtocolID.Text) OrElse String.IsNullOrWhiteSpace(txtTitle.Text) Then Return "Enter the study's protocol ID and title."
        Dim studies = Data.Tables("Studies")
        Dim study = studies.Rows.Find(txtProtocolID.Text.Trim())
        Dim isNew = study Is Nothing
        If isNew Then study = studies.NewRow()
        study("ProtocolID") = txtProtocolID.Text.Trim()
        study("Title") = txtTitle.Text.Trim()
        study("Phase") = txtPhase.Text.Trim()
        study("Description") = txtDescription.Text.Trim()
        If isNew Then studies.Rows.Add(study)
        Data.Audit(If(isNew, "Study added", "Study updated"), study("ProtocolID") & " " & study("Title"))
        Return Nothing
    End Function

End Class
