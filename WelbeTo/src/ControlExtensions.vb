Imports System.IO
Imports System.Runtime.CompilerServices
Imports System.Text

''' <summary>
''' Checks of the screens' controls against their validators (an invalid control gets its message
''' on the validator's ErrorProvider), the search of a list view by its first column, and the
''' export of a list view to a CSV file.
''' </summary>
Public Module ControlExtensions

    ''' <summary>
    ''' Checks the text box against the validator's rules for it; True when valid.
    ''' </summary>
    <Extension()>
    Public Function ValidateTextbox(txt As TextBox, validator As TextboxValidator) As Boolean
        Return validator.ValidateControl(txt)
    End Function

    ''' <summary>
    ''' Checks the combo box as required or not, as asked, then leaves it as it was; True when valid.
    ''' </summary>
    <Extension()>
    Public Function ValidateCombobox(cbo As ComboBox, validator As RequiredValidator, required As Boolean) As Boolean
        Dim wasRequired As Boolean = validator.GetRequired(cbo)
        validator.SetRequired(cbo, required)
        ValidateCombobox = validator.ValidateControl(cbo)
        validator.SetRequired(cbo, wasRequired)
    End Function

    ''' <summary>
    ''' A date outside the picker's own bounds (compared by day) gets the message; True when valid.
    ''' </summary>
    <Extension()>
    Public Function ValidateDatePicker(dtp As DateTimePicker, validator As TextboxValidator, message As String) As Boolean
        Dim valid As Boolean = dtp.Value.Date >= dtp.MinDate.Date AndAlso dtp.Value.Date <= dtp.MaxDate.Date
        validator.ErrorProvider.SetError(dtp, If(valid, String.Empty, message))
        Return valid
    End Function

    ''' <summary>
    ''' The first item whose first column holds the key; Nothing when none does.
    ''' </summary>
    <Extension()>
    Public Function SearchByKey(lv As ListView, key As Object) As ListViewItem
        Return lv.Items.Cast(Of ListViewItem)().FirstOrDefault(Function(i) i.Text = CStr(key))
    End Function

    ''' <summary>
    ''' Rounds a numeric text to the number of decimals, with no trailing zeros (a whole number stays
    ''' whole, as the dot-only patterns of the screens' numeric boxes take it); other text stays as it is.
    ''' </summary>
    <Extension()>
    Public Sub ConvertToNumIfRequired(txt As TextBox, validator As TextboxValidator, decimals As Integer)
        Dim value As Decimal
        If Decimal.TryParse(txt.Text, value) Then txt.Text = Math.Round(value, decimals).ToString("0." & New String("#"c, decimals))
        validator.ValidateControl(txt)
    End Sub

    ''' <summary>
    ''' Asks where to save (fileName is the proposed name) and writes the header text, if any, the
    ''' column titles and every row of the list, separated by semicolons.
    ''' </summary>
    <Extension()>
    Public Sub ExportToCsv(lv As ListView, fileName As String, header As String)
        Using dialog As New SaveFileDialog With {.FileName = fileName, .DefaultExt = "csv", .Filter = "CSV|*.csv"}
            If dialog.ShowDialog() <> DialogResult.OK Then Return
            Dim csv As New StringBuilder(header)
            csv.AppendLine(String.Join(";", lv.Columns.Cast(Of ColumnHeader)().Select(Function(c) CsvField(c.Text))))
            For Each item As ListViewItem In lv.Items
                csv.AppendLine(String.Join(";", item.SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(s) CsvField(s.Text))))
            Next
            File.WriteAllText(dialog.FileName, csv.ToString(), Encoding.UTF8)
        End Using
    End Sub

    Private Function CsvField(text As String) As String
        If text Is Nothing OrElse text.IndexOfAny({";"c, """"c, ControlChars.Cr, ControlChars.Lf}) < 0 Then Return text
        Return """" & text.Replace("""", """""") & """"
    End Function

    ''' <summary>
    ''' Fills the list view with one item per object (see ListViewFastPpPopulate) and gives back the items.
    ''' </summary>
    <Extension()>
    Public Function PopulateListView(Of T As {New, Class})(lv As ListView, funcListViewItemForEachObject As Func(Of T, ListViewItem), listItems As IEnumerable(Of T)) As Task(Of List(Of ListViewItem))
        Return ListViewFastPpPopulate.PopulateListView(lv, funcListViewItemForEachObject, listItems)
    End Function

End Module
