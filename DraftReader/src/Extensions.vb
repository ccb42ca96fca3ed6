' Extension helpers that map data reader rows onto objects by matching property names to column
' names, format and parse dates, round numeric text to a fixed number of decimals, normalize
' characters in suffix strings, and copy objects through a JSON round trip. The numeric helpers
' build a custom pattern such as "0.00" from a digit count, and StringToNumDatabase turns commas
' back into dots for storage. Blank date input gives Nothing or a fixed default date instead of
' throwing.
Imports System.Data
Imports System.Reflection
Imports System.Runtime.CompilerServices
Imports System.Globalization
Imports Newtonsoft.Json

Public Module Extensions

#Region "dataReader"
    <Extension()>
    Public Function MapToList(Of T)(dr As IDataReader) As List(Of T)
        Dim lstReturn As New List(Of T)
        While dr.Read()
            ' A string list takes only the first column of each row, with DBNull turned into an
            ' empty string. Any other T needs a parameterless constructor for Activator.
            If lstReturn.GetType() = GetType(List(Of String)) Then
                lstReturn.Add(If(DBNull.Value.Equals(dr.GetValue(0)), "", dr.GetValue(0)))
            Else
                Dim item As T = Activator.CreateInstance(Of T)()
                Dim i As PropertyInfo
                For Each i In item.GetType().GetProperties()
                    ' A property with no matching column, or whose column holds DBNull, keeps its
                    ' default value. A column value of a different type than the property makes
                    ' SetValue throw.
                    If dr.HasColumn(i.Name) AndAlso Not Object.Equals(dr(i.Name), DBNull.Value) Then
                        i.SetValue(item, dr(i.Name), Nothing)
                    End If
                Next
                lstReturn.Add(item)
            End If
        End While

        Return lstReturn
    End Function

    <Extension()>
    Function HasColumn(dr As IDataRecord, columnName As [String]) As Boolean
        ' GetOrdinal throws when the name is missing, so any exception is read as "no such
        ' column".
        Try
            Return dr.GetOrdinal(columnName) >= 0
        Catch ex As Exception
            Return False
        End Try
    End Function
#End Region

    'date
    <Extension()>
    Public Function ToIso(ByVal val As DateTime) As String
        ' Uses a 24-hour clock with seconds and no time zone.
        Return val.ToString("yyyy-MM-dd HH:mm:ss")
    End Function

    <Extension()>
    Public Function DateToString(day As Date, format As String) As String
        Return day.ToString(format, CultureInfo.InvariantCulture)
    End Function

    <Extension()>
    Public Function DateToString(day As Date?, format As String) As String
        If Not day Is Nothing AndAlso day.HasValue Then Return DateToString(day.Value, format)

        Return Nothing
    End Function

    <Extension()>
    Public Function DateToString(day As String, format As String) As String
        ' CDate parses with the current culture, so the same text can give different dates on
        ' different machines.
        If Not String.IsNullOrWhiteSpace(day) Then Return DateToString(CDate(day), format)

        Return Nothing
    End Function

    <Extension()>
    Public Function StringToDate(day As String, format As String) As Date
        If String.IsNullOrWhiteSpace(day) Then Return New Date(1900, 1, 1)
        Return Date.ParseExact(day, format, CultureInfo.InvariantCulture)
    End Function

    <Extension()>
    Public Function StringToDate(day As String) As Date
        If String.IsNullOrWhiteSpace(day) Then Return New Date(1900, 1, 1)
        ' Accepts one- or two-digit day and month with a four-digit year. Any other shape throws
        ' FormatException.
        Return Date.ParseExact(day, "d/M/yyyy", CultureInfo.InvariantCulture)
    End Function

    ''Number

    <Extension()>
    Public Function IsNumeric(value As String) As Boolean
        Dim number As Double = 0
        ' Calls inside this module resolve to this method, not the Visual Basic IsNumeric. Parsing
        ' uses the current culture.
        Return Double.TryParse(value, number)
    End Function

    <Extension()>
    Function StringToNum(str As String, Optional Digits As Integer = 2) As Decimal
        ' Each digit adds a zero, so Digits = 3 gives ".000" and the pattern "{0:0.000}".
        Dim format2 As String = "."
        For i = 1 To Digits
            format2 &= 0
        Next
        ' Nothing or non-numeric text yields zero at the requested scale. The formatted string is
        ' turned back into a Decimal on return.
        Return If(str IsNot Nothing AndAlso IsNumeric(str),
           String.Format("{0:0" & format2 & "}", CType(str, Decimal)).Replace(".", CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator),
           String.Format("{0:0" & format2 & "}", 0).Replace(".", CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator))
    End Function


    <Extension()>
    Function FormaToNumDatabase(str As Decimal?, Optional Digits As Integer = 2) As String
        ' Needs a value, because reading Value on an empty nullable throws.
        Return StringToNumDatabase(CStr(str.Value), Digits)
    End Function

    <Extension()>
    Function StringToNumDatabase(str As String, Optional Digits As Integer = 2) As String
        ' Converting the decimal to text uses the current culture, so commas become dots. For
        ' example, 3.50 shown as "3,50" is stored as "3.50".
        Return StringToNum(str, Digits).ToString.Replace(",", ".")
    End Function

    <Extension()>
    Function FormatStringSRVToNumber(str As String, Optional Digits As Integer = 2) As String
        If (str Is Nothing) Then
            str = ""
        End If

        Dim format2 As String = "."
        For i = 1 To Digits
            format2 &= 0
        Next
        ' A bare leading dot gets a zero, so ".5" becomes "0.5".
        If str.StartsWith(".") Then str = "0" + str

        If Not IsNumeric(str) Then Return String.Format("{0:0" & format2 & "}", 0)

        ' Dots become commas before conversion, so the input is read as comma-decimal under the
        ' current culture. The output groups thousands, e.g. "#,##0.00".
        Return String.Format("{0:#,##0" & format2 & "}", CType(str.Replace(".", ","), Decimal))
    End Function

    <Extension()>
    Function FormaToNum(dec As Decimal?, Optional Digits As Integer = 2) As Decimal
        Dim format2 As String = "."
        For i = 1 To Digits
            format2 &= 0
        Next
        ' A null input gives zero at the requested scale.
        Return If(dec IsNot Nothing AndAlso dec.HasValue AndAlso IsNumeric(CStr(dec.Value)),
    String.Format("{0:0" & format2 & "}", dec).Replace(".", CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator),
    String.Format("{0:0" & format2 & "}", 0).Replace(".", CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator))
    End Function

    <Extension()>
    Function FormaToNum(dec As Decimal, Optional Digits As Integer = 2) As Decimal
        Dim format2 As String = "."
        For i = 1 To Digits
            format2 &= 0
        Next
        Return String.Format("{0:0" & format2 & "}", dec).Replace(".", CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)
    End Function

    <Extension()>
    Public Function ConvertNulleableDecimal(ByVal aString As String) As Decimal?
        If aString Is Nothing OrElse Not IsNumeric(aString) Then
            Return Nothing
        Else
            Dim convert As Decimal
            ' TryParse is a second guard because Double and Decimal accept different ranges.
            If Not Decimal.TryParse(aString, convert) Then Return Nothing
            Return (New Decimal?(convert))
        End If
    End Function

    'String
    <Extension()>
    Public Function FiltraCharsSuf(pStr As String, Optional isCCPL As Boolean = False) As String
        '--Reemplazos para sufijo
        '      --comilla simple y acento grave por doble comilla
        '      --ordinales (º° ) por punto
        pStr = Replace(pStr, "'", """")
        pStr = Replace(pStr, "`", """")
        ' When isCCPL is set, the ordinal signs are kept.
        If Not isCCPL Then
            pStr = Replace(pStr, "º", ".")
            pStr = Replace(pStr, "°", ".")
        End If
        pStr = Replace(pStr, "±", "+")
        pStr = Replace(pStr, "²", "2")
        pStr = Replace(pStr, "È", "E")
        pStr = Replace(pStr, "Ë", "E")
        pStr = Replace(pStr, "Ê", "E")
        pStr = Replace(pStr, "É", "E")
        Return pStr
    End Function




    <Extension()>
    Public Function Replace(value As String, oldVal As String, newVal As String) As String
        ' This member shadows the Visual Basic Replace inside the module. A Nothing value throws
        ' NullReferenceException.
        Return value.Replace(oldVal, newVal)
    End Function

    'clone
    <Extension()>
    Public Function DeepClone(Of T)(obj As T) As T
        ' Copies only what Json.NET serializes by default, so members it skips fall back to their
        ' defaults in the copy. Nothing round-trips to Nothing.
        Return JsonConvert.DeserializeObject(Of T)(JsonConvert.SerializeObject(obj))
    End Function


End Module
