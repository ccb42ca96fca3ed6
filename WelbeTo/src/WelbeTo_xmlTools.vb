Imports System.IO
Imports DraftReader

''' <summary>
''' The documents of a backup archive of declarations (RecoverBackup): each entry of the archive is
''' one declaration, its DataSet as Database.GenerateDataSet builds it, written as XML with its schema.
''' nlxml lists the documents extracted to a folder and restores the chosen ones under new numbers.
''' </summary>
Public Module WelbeTo_xmlTools

    ''' <summary>An office in the combo: its code and name.</summary>
    Public Const FN_FIELD As String = "{0}){1}"
    ''' <summary>One restored document: {0} the file, {1} its new declaration, {2} the line end.</summary>
    Public Const FN_NEW_DOC_FOR_FILE As String = "{0}: {1}{2}"
    ''' <summary>The offices open on the date {0} (ISO).</summary>
    Public Const SQL_SELECT_BUR_OPEN_AFTER_DATE As String = "SELECT CBUR, LBUR, DBUREFF, DBURFIN FROM BUR WHERE DBUREFF <= '{0}' AND DBURFIN > '{0}' ORDER BY CBUR"

    ''' <summary>One document of the backup as RecoverBackup lists it.</summary>
    Public Class BackupDocument
        Public Property Name As String
        Public Property Aduana As String
        Public Property Direcc As String
        Public Property CodPais As String
        Public Property NumUM As String
        Public Property TipDoc As String
        Public Property Identif As String
    End Class

    ''' <summary>
    ''' The documents (*.xml) in the folder, each with the office, broker, destination country,
    ''' number, type and identifier of its declaration's header.
    ''' </summary>
    Public Function nlxml(path As String) As List(Of Object)
        Dim documents As New List(Of Object)
        For Each file In Directory.GetFiles(path, "*.xml")
            Dim header As DataRow = ReadDocument(file).Tables(ConstDataClass).Rows(0)
            documents.Add(New BackupDocument With {
                .Name = IO.Path.GetFileName(file),
                .Aduana = header(ConstCDDTBUR).ToString(),
                .Direcc = header(ConstCDDTAGR).ToString(),
                .CodPais = header("CDDTPAIDST").ToString(),
                .NumUM = header(ConstCDDTSEQ).ToString(),
                .TipDoc = header("ISTA").ToString(),
                .Identif = header("IEXT").ToString()})
        Next
        Return documents
    End Function

    ''' <summary>
    ''' Restores each chosen document (its file, office, broker, and identifier in columns 0, 1, 2
    ''' and 5) as a new declaration: the next internal number gives it a new id, built as
    ''' GenerateDataSet builds one, which replaces the old id wherever a row holds it. Returns the
    ''' new id of each file.
    ''' </summary>
    Public Function nlxml(path As String, items As List(Of ListViewItem)) As Dictionary(Of String, String)
        Dim db As New Database(AppGlobals.ConectionString, Logging.LogUtils.Logger(GetType(WelbeTo_xmlTools)))
        Dim restored As New Dictionary(Of String, String)
        For Each item In items
            Dim ds As DataSet = ReadDocument(IO.Path.Combine(path, item.SubItems(0).Text))
            Dim header As DataRow = ds.Tables(ConstDataClass).Rows(0)
            Dim oldId As String = header(ConstMRNId).ToString()
            Dim nroInt As Integer = db.GetNextNroInt
            Dim newId As String = db.GetOperationDate.ToString("yy") & item.SubItems(1).Text & header("ISTA").ToString() & nroInt.ToString().PadLeft(6, "0"c) & "@"
            header(ConstCDDTBUR) = item.SubItems(1).Text
            header(ConstCDDTAGR) = item.SubItems(2).Text
            header("IEXT") = item.SubItems(5).Text
            header(ConstCDDTSEQ) = nroInt.ToString().PadLeft(6, "0"c)
            For Each table As DataTable In ds.Tables
                For Each row As DataRow In table.Rows
                    For Each column As DataColumn In table.Columns
                        If row(column).ToString() = oldId Then row(column) = newId
                    Next
                Next
            Next
            db.BulkInsert(ds)
            db.UpdateNroInt(nroInt)
            restored.Add(item.SubItems(0).Text, newId)
        Next
        Return restored
    End Function

    Private Function ReadDocument(file As String) As DataSet
        Dim ds As New DataSet
        ds.ReadXml(file, XmlReadMode.ReadSchema)
        Return ds
    End Function

End Module
