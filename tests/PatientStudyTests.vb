''' <summary>
''' Tests saving, updating and deleting patients and studies through the form's fields and Save
''' methods, checking the grids, the combo boxes on their own DataViews, and the audit entries. Each
''' test starts from a fresh temporary folder, and the last one reopens the same folder to show that
''' the data file written by Audit is read back.
''' </summary>
Public Class PatientStudyTests

    <Fact>
    Public Sub AddingAPatientListsItAndAuditsIt()
        Using form = OpenForm()
            AddPatient(form, "Jane", "Doe")
            Assert.Equal("Doe", form.dgvPatients.Rows(0).Cells("LastName").Value)
            Assert.Equal("Jane Doe", CType(form.cmbPatient.Items(0), DataRowView)("FullName"))
            Assert.Equal({"Patient added", "Jane Doe"}, {LastAudit(form)("Action"), LastAudit(form)("Details")})
            ' The folder starts empty, so the one entry is this add.
            Assert.Equal(1, form.dgvAuditLogs.Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub SavingWithARowSelectedUpdatesThatPatient()
        Using form = OpenForm()
            AddPatient(form, "Jane", "Doe")
            ' With row 0 selected, SavePatient updates that patient instead of adding one.
            form.dgvPatients.Rows(0).Selected = True
            form.txtLastName.Text = "Smith"
            Assert.Null(form.SavePatient())
            Assert.Equal(1, form.dgvPatients.Rows.Count)
            Assert.Equal("Smith", form.dgvPatients.Rows(0).Cells("LastName").Value)
            Assert.Equal({"Patient updated", "Jane Smith"}, {LastAudit(form)("Action"), LastAudit(form)("Details")})
        End Using
    End Sub

    <Fact>
    Public Sub DeletingRemovesTheSelectedPatient()
        Using form = OpenForm()
            AddPatient(form, "Jane", "Doe")
            AddPatient(form, "John", "Roe")
            ' Row 1 is John Roe, the patient added second.
            form.dgvPatients.Rows(1).Selected = True
            form.DeletePatient()
            Assert.Equal("Jane Doe", form.dgvPatients.Rows.Cast(Of DataGridViewRow)().Single().Cells("FullName").Value)
            Assert.Equal({"Patient deleted", "John Roe"}, {LastAudit(form)("Action"), LastAudit(form)("Details")})
        End Using
    End Sub

    <Fact>
    Public Sub AnEmptyNameIsRefusedAndNothingIsSaved()
        Using form = OpenForm()
            form.txtFirstName.Text = "Jane"
            ' A single space counts as an empty name.
            form.txtLastName.Text = " "
            Assert.NotNull(form.SavePatient())
            Assert.Equal(0, form.dgvPatients.Rows.Count)
            ' A refusal writes no audit entry.
            Assert.Equal(0, form.Data.Tables("AuditLog").Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub SavingAStudyAddsItThenUpdatesTheSameProtocol()
        Using form = OpenForm()
            SaveStudy(form, "P-001", "Vaccine Trial")
            Assert.Equal({"Study added", "P-001 Vaccine Trial"}, {LastAudit(form)("Action"), LastAudit(form)("Details")})
            ' The same protocol ID updates the one study, so the grid still has a single row.
            SaveStudy(form, "P-001", "Vaccine Trial B")
            Assert.Equal("Vaccine Trial B", form.dgvStudies.Rows.Cast(Of DataGridViewRow)().Single().Cells("Title").Value)
            Assert.Equal("P-001", CType(form.cmbStudy.Items(0), DataRowView)("ProtocolID"))
            Assert.Equal("Study updated", LastAudit(form)("Action"))
        End Using
    End Sub

    <Fact>
    Public Sub TheDataIsReadBackAfterARestart()
        Dim folder As String
        Using form = OpenForm()
            folder = Form1.DataFolder
            AddPatient(form, "Jane", "Doe")
            SaveStudy(form, "P-001", "Vaccine Trial")
        End Using
        Using form = OpenForm(folder)
            Assert.Equal("Jane", form.dgvPatients.Rows(0).Cells("FirstName").Value)
            Assert.Equal("P-001", form.dgvStudies.Rows(0).Cells("ProtocolID").Value)
            ' The two entries read back are the patient add and the study add.
            Assert.Equal(2, form.dgvAuditLogs.Rows.Count)
        End Using
    End Sub

End Class
