' Turns a list of objects into CSV text by reflection, with one column per public property of the
' first item and one row per item, and writes that text to a file. ExportListToCsv builds the full
' document with a title block and optional extra lines, and ConvertToCSV builds a shorter one.
' Both pass every value through ValueToString and then EscapeCSVSpecialChars. SaveCSV either
' writes a ready string or calls ExportListToCsv itself, always as UTF-8. Failures surface as
' plain Exceptions whose message starts with a LibSIM.Csv error text.
Imports System.Text

Public Class ExportToCsv

    ''' <summary>
    ''' The output starts with the title, then a blank line. Each othervalues entry follows on its
    ''' own line, then two more line breaks. Next comes a header of property names joined by
    ''' OfficeSeparator, then one row per item. Nothing or an empty list throws before any text is
    ''' built.
    ''' </summary>
    Private Function ExportListToCsv(title As String, collection As IList, Optional hideColumns As String = Nothing, Optional othervalues As String() = Nothing) As String
        Try
            If (collection Is Nothing OrElse collection.Count = 0) Then
                Throw New WelbeToException(LibSIM.Csv.CollectionNoData)
            End If

            Dim strBuilder = New StringBuilder()

            ' Columns come only from the first item's type, so every later item is read with those
            ' same PropertyInfo objects and should be of that type.
            Dim propInfoList = collection(0).[GetType]().GetProperties().ToList()

            If hideColumns IsNot Nothing Then
                ' A property is dropped when its name occurs anywhere inside hideColumns as a
                ' substring, so a hideColumns of IdName hides both Id and Name.
                propInfoList = propInfoList.Where(Function(p) hideColumns.IndexOf(p.Name) < 0).ToList()
            End If

            'write title in first two lines
            strBuilder.Append(title)
            strBuilder.Append(Environment.NewLine)
            strBuilder.Append(Environment.NewLine)
            If othervalues IsNot Nothing Then
                For Each item As String In othervalues
                    strBuilder.Append(item)
                    strBuilder.Append(Environment.NewLine)
                Next
                strBuilder.Append(Environment.NewLine)
                strBuilder.Append(Environment.NewLine)
            End If

            'write header
            strBuilder.Append(String.Join(LibSIM.Csv.OfficeSeparator, propInfoList.[Select](Function(add) add.Name)))
            strBuilder.Append(Environment.NewLine)

            'write value of each object
            For Each iItem As Object In collection
                strBuilder.Append(String.Join(LibSIM.Csv.OfficeSeparator, propInfoList.[Select](Function(prop) EscapeCSVSpecialChars(ValueToString(prop.GetValue(iItem, Nothing))))))
                strBuilder.Append(Environment.NewLine)
            Next

            Return strBuilder.ToString()
        Catch ex As Exception
            ' Any failure, including the empty-collection exception above, is rethrown as a plain
            ' Exception with ErrorExportCSV prefixed to the original message.
            Throw New Exception(LibSIM.Csv.ErrorExportCSV + ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' CStr converts primitives and strings; a null value gives a null string, which
    ''' EscapeCSVSpecialChars then turns into an empty field.
    ''' </summary>
    Private Function ValueToString(value As Object) As String
        Try
            Return CStr(value)
        Catch ex As InvalidCastException
            Return value.ToString()
        End Try
    End Function
    Public Function EscapeCSVSpecialChars(source As String) As String

        ' Null, empty and whitespace-only values all become empty fields, so a value of three
        ' spaces is written as nothing.
        If String.IsNullOrWhiteSpace(source) Then Return String.Empty
        Dim containsSpecialChars As Boolean = source.Contains(LibSIM.Csv.DoubleQuoto) OrElse source.Contains(LibSIM.Csv.Comma) OrElse source.Contains(Environment.NewLine) OrElse source.Contains(vbCr) OrElse source.Contains(vbLf) OrElse source.StartsWith(LibSIM.Csv.Zero)
        ' DoubleQuoto is doubled in every value, but the result is wrapped in DoubleQuoto only
        ' when one of the checks above matched; a value that matches none of them, such as abc,
        ' comes back unchanged.
        Dim builder As String = source.Replace(LibSIM.Csv.DoubleQuoto, LibSIM.Csv.DoubleDoubleQuoto)
        If containsSpecialChars Then

            builder = LibSIM.Csv.DoubleQuoto + builder + LibSIM.Csv.DoubleQuoto
        End If

        Return builder
    End Function
    'exportData data to csv file
    Public Sub SaveCSV(ByVal dir As String, ByVal lst As IList, title As String, Optional othervalues As String() = Nothing)
        Try
            ' No hideColumns are passed here, so every property is exported. An ExportListToCsv
            ' failure ends up with both ErrorSaveCSV and ErrorExportCSV in its message.
            System.IO.File.WriteAllText(dir, ExportListToCsv(title, lst, Nothing, othervalues), Encoding.UTF8)
        Catch ex As Exception
            Throw New Exception(LibSIM.Csv.ErrorSaveCSV + ex.Message)
        End Try
    End Sub
    'exportData data to csv file
    Public Sub SaveCSV(dir As String, content As String)
        Try
            System.IO.File.WriteAllText(dir, content, Encoding.UTF8)
        Catch ex As Exception
            Throw New Exception(LibSIM.Csv.ErrorSaveCSV + ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Works like ExportListToCsv, except the title takes one line and is written only when it is
    ''' not empty, with no extra lines and no hidden columns. An empty list fails at exportData(0),
    ''' and that error is rethrown with only its message kept.
    ''' </summary>
    Public Function ConvertToCSV(title As String, exportData As IList) As String
        Try
            Dim strBuilder = New StringBuilder()
            If Not String.IsNullOrEmpty(title) Then
                strBuilder.Append(title)
                strBuilder.Append(Environment.NewLine)
            End If

            Dim propInfoList = exportData(0).[GetType]().GetProperties().ToList()
            strBuilder.Append(String.Join(LibSIM.Csv.OfficeSeparator, propInfoList.[Select](Function(add) add.Name)))
            strBuilder.Append(Environment.NewLine)


            For Each iItem As Object In exportData
                strBuilder.Append(String.Join(LibSIM.Csv.OfficeSeparator, propInfoList.[Select](Function(prop) EscapeCSVSpecialChars(ValueToString(prop.GetValue(iItem, Nothing))))))
                strBuilder.Append(Environment.NewLine)
            Next


            Return strBuilder.ToString()
        Catch ex As Exception
            Throw New Exception(ex.Message)
        End Try
    End Function
    Public Function GenerateTitle(title As String) As String
        ' The format string receives the title as argument 0 and today's date, in the current
        ' culture's short format, as argument 1.
        Return String.Format(LibSIM.Csv.GenerateTitle, title, DateTime.Today.ToShortDateString())
    End Function

End Class
