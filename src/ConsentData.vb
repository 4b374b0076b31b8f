''' <summary>
''' The program's one data file: patients, studies, signed consents and the audit trail,
''' kept as XML with its schema in the data folder, read at start and written after each change.
''' </summary>
Friend Class ConsentData
    Inherits DataSet

    Private ReadOnly DataFile As String

    Public Sub New(folder As String)
        MyBase.New("ConsentData")
        DataFile = Path.Combine(folder, "ConsentData.xml")
        AddTable("Patients", "PatientID", "FirstName", "LastName", "DateOfBirth", "Nationality", "Email", "Phone")
        Tables("Patients").Columns.Add("FullName", GetType(String), "FirstName + ' ' + LastName")
        AddTable("Studies", Nothing, "ProtocolID", "Title", "Phase", "Description")
        Tables("Studies").PrimaryKey = {Tables("Studies").Columns("ProtocolID")}
        AddTable("Consents", "ConsentID", "PatientID", "Patient", "ProtocolID", "Version", "ConsentText", "SignedUtc", "Signer", "Hash", "Signature", "PublicKey")
        Tables("Consents").Columns.Add("Label", GetType(String), "'#' + ConsentID + ' ' + Patient + ' / ' + ProtocolID + ' v' + Version")
        AddTable("AuditLog", "EntryID", "TimestampUtc", "UserName", "Action", "Details")
        If File.Exists(DataFile) Then ReadXml(DataFile, XmlReadMode.IgnoreSchema)
    End Sub

    Private Sub AddTable(name As String, idColumn As String, ParamArray columns As String())
        Dim table = Tables.Add(name)
        If idColumn IsNot Nothing Then
            With table.Columns.Add(idColumn, GetType(Integer))
                .AutoIncrement = True
                .AutoIncrementSeed = 1
            End With
        End If
        For Each column In columns
            table.Columns.Add(column)
        Next
    End Sub

    ''' <summary>Appends an entry to the audit trail and writes the data file. Entries are never edited or deleted.</summary>
    Public Sub Audit(action As String, details As String)
        Tables("AuditLog").Rows.Add(Nothing, DateTime.UtcNow.ToString("o"), Environment.UserName, action, details)
        WriteXml(DataFile, XmlWriteMode.WriteSchema)
    End Sub

End Class
