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

End Module
