<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>Opens Form1 as the program does, with its data folder pointed at a temporary folder.</summary>
Friend Module TestForms

    Function OpenForm(Optional folder As String = Nothing) As Form1
        Form1.DataFolder = If(folder, Path.Combine(Path.GetTempPath(), Path.GetRandomFileName()))
        Dim form As New Form1()
        form.Show()
        Return form
    End Function

    Function LastAudit(form As Form1) As DataRow
        Dim log = form.Data.Tables("AuditLog")
        Return log.Rows(log.Rows.Count - 1)
    End Function

    Sub AddPatient(form As Form1, firstName As String, lastName As String)
        form.txtFirstName.Text = firstName
        form.txtLastName.Text = lastName
        Assert.Null(form.SavePatient())
    End Sub

    Sub SaveStudy(form As Form1, protocolID As String, title As String)
        form.txtProtocolID.Text = protocolID
        form.txtTitle.Text = title
        Assert.Null(form.SaveStudy())
    End Sub

    ''' <summary>Signs a consent for a new patient and study through the consent tab's fields.</summary>
    Function SignConsent(form As Form1, lastName As String, protocolID As String) As DataRow
        AddPatient(form, "Jane", lastName)
        SaveStudy(form, protocolID, "Trial " & protocolID)
        form.cmbPatient.SelectedIndex = form.cmbPatient.Items.Count - 1
        form.cmbStudy.SelectedIndex = form.cmbStudy.Items.Count - 1
        form.txtVersion.Text = "1.0"
        form.rtxtConsentText.Text = "I agree, freely." & vbLf & "Second line."
        form.txtSignerPass.Text = "secret"
        Assert.Null(form.SignConsent())
        Dim consents = form.Data.Tables("Consents")
        Return consents.Rows(consents.Rows.Count - 1)
    End Function

    ''' <summary>Checks the stored hash and RSA signature of a consent independently of the program's own check.</summary>
    Sub AssertSignatureChecksOut(consent As DataRow)
        Dim signed = ConsentSigner.SignedText(consent)
        Using sha = Security.Cryptography.SHA256.Create(), rsa As New Security.Cryptography.RSACryptoServiceProvider()
            Assert.Equal(BitConverter.ToString(sha.ComputeHash(signed)).Replace("-", ""), consent("Hash"))
            rsa.FromXmlString(consent("PublicKey").ToString())
            Assert.True(rsa.VerifyData(signed, "SHA256", Convert.FromBase64String(consent("Signature").ToString())))
        End Using
    End Sub

End Module
