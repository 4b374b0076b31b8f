''' <summary>
''' Tests signing end to end through the form: OpenForm gives each test a fresh temporary data
''' folder, SignConsent from TestForms fills the consent tab and signs, and AssertSignatureChecksOut
''' checks the hash and signature apart from ConsentSigner's own check. Each test also checks the
''' last audit entry.
''' </summary>
Public Class ConsentTests

    <Fact>
    Public Sub SigningStoresAConsentWhoseHashAndSignatureCheckOut()
        Using form = OpenForm()
            Dim consent = SignConsent(form, "Doe", "P-001")
            AssertSignatureChecksOut(consent)
            ' Patient is the FullName "Jane Doe", and Signer is the operating system's user name.
            Assert.Equal({"Jane Doe", "P-001", "1.0", Environment.UserName}, {consent("Patient"), consent("ProtocolID"), consent("Version"), consent("Signer")})
            Assert.Equal(1, form.dgvConsents.Rows.Count)
            Assert.Equal("", form.txtSignerPass.Text)
            ' The password "secret" is cleared from its box and absent from the written data file.
            Assert.DoesNotContain("secret", File.ReadAllText(Path.Combine(Form1.DataFolder, "ConsentData.xml")))
            Assert.Equal("Consent signed", LastAudit(form)("Action"))
        End Using
    End Sub

    <Fact>
    Public Sub SigningWithoutAPasswordIsRefused()
        Using form = OpenForm()
            AddPatient(form, "Jane", "Doe")
            SaveStudy(form, "P-001", "Vaccine Trial")
            form.txtVersion.Text = "1.0"
            ' Version is set but the consent text and password are empty, so signing is refused
            ' and no row is stored.
            Assert.NotNull(form.SignConsent())
            Assert.Equal(0, form.Data.Tables("Consents").Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub ExportWritesTheSelectedConsentToAFile()
        Using form = OpenForm()
            Dim consent = SignConsent(form, "Doe", "P-001")
            form.dgvConsents.Rows(0).Selected = True
            Dim fileName = Path.Combine(Form1.DataFolder, "export.txt")
            form.ExportConsent(fileName)
            Dim text = File.ReadAllText(fileName)
            Assert.Contains("Hash: " & consent("Hash").ToString(), text)
            Assert.Contains("Signature: " & consent("Signature").ToString(), text)
            ' The consent text ends the export unchanged, its vbLf included.
            Assert.EndsWith("I agree, freely." & vbLf & "Second line.", text)
            Assert.Equal("Consent exported", LastAudit(form)("Action"))
        End Using
    End Sub

    <Fact>
    Public Sub ANewKeySignsTheNextConsentAndTheOldOneStillChecksOut()
        Using form = OpenForm()
            Dim first = SignConsent(form, "Doe", "P-001")
            form.GenerateKeys()
            Assert.Equal("RSA keys generated", LastAudit(form)("Action"))
            Dim second = SignConsent(form, "Roe", "P-002")
            ' The new key gives a different public key, yet the first consent still checks out
            ' against the key stored in its row.
            Assert.NotEqual(first("PublicKey").ToString(), second("PublicKey").ToString())
            AssertSignatureChecksOut(first)
            AssertSignatureChecksOut(second)
        End Using
    End Sub

End Class
