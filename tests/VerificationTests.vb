''' <summary>
''' Tests verification and audit export: an untouched consent verifies VALID, one whose text was
''' edited in the data file between runs verifies INVALID, and the CSV export quotes a field with a
''' comma.
''' </summary>
Public Class VerificationTests

    <Fact>
    Public Sub AnIntactConsentVerifiesValid()
        Using form = OpenForm()
            SignConsent(form, "Doe", "P-001")
            form.cmbConsentToVerify.SelectedIndex = 0
            form.VerifyConsent()
            Assert.EndsWith("Verdict: VALID", form.rtxtReport.Text)
            ' ConsentID starts at 1 in a fresh folder, giving the label "#1 Jane Doe / P-001
            ' v1.0".
            Assert.Equal({"Consent verified", "#1 Jane Doe / P-001 v1.0: VALID"}, {LastAudit(form)("Action"), LastAudit(form)("Details")})
        End Using
    End Sub

    <Fact>
    Public Sub AConsentAlteredInTheDataFileVerifiesInvalid()
        Dim folder As String
        Using form = OpenForm()
            folder = Form1.DataFolder
            SignConsent(form, "Doe", "P-001")
        End Using
        Dim dataFile = Path.Combine(folder, "ConsentData.xml")
        ' Editing the stored consent text changes the recomputed hash but not the stored one.
        File.WriteAllText(dataFile, File.ReadAllText(dataFile).Replace("I agree, freely.", "I agree."))
        Using form = OpenForm(folder)
            form.cmbConsentToVerify.SelectedIndex = 0
            form.VerifyConsent()
            Assert.Contains("SHA-256 hash check: FAIL", form.rtxtReport.Text)
            Assert.EndsWith("Verdict: INVALID", form.rtxtReport.Text)
        End Using
    End Sub

    <Fact>
    Public Sub TheAuditLogExportsToCsvWithCommasQuoted()
        Using form = OpenForm()
            SaveStudy(form, "P-001", "Vaccine Trial, Phase II")
            Dim fileName = Path.Combine(Form1.DataFolder, "audit.csv")
            form.ExportAuditLog(fileName)
            Dim lines = File.ReadAllLines(fileName)
            Assert.Equal("EntryID,TimestampUtc,UserName,Action,Details", lines(0))
            ' The comma in the title makes the Details field quoted; there are only two lines
            ' because the export's own entry is added after the file is written.
            Assert.EndsWith(",Study added,""P-001 Vaccine Trial, Phase II""", lines(1))
            Assert.Equal(2, lines.Length)
            Assert.Equal("Audit log exported", LastAudit(form)("Action"))
        End Using
    End Sub

End Class
