Imports System.Data.OleDb
Imports DraftReader.Model
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Partial Public MustInherit Class SIMFileReader

    Protected Function ConvertToDataTable(Of T As Class)(ByVal data As List(Of IniFile), ByVal tablename As String) As DataTable

        Dim props As Type = GetType(T)
        Dim resultTable As New DataTable()
        Dim arrayPropertyInfo() As Reflection.PropertyInfo = props.GetProperties()

        For Each p As Reflection.PropertyInfo In arrayPropertyInfo
            Dim column As New DataColumn()
            column.AllowDBNull = True
            column.ColumnName = p.Name
            column.DataType = ConvertDataType(p.PropertyType)
            resultTable.Columns.Add(column)
        Next

        For Each item As List(Of FieldIniStructure) In data.Select(Function(r) r.Fields)

            Dim row As DataRow = resultTable.NewRow
            Dim valueFind As New FieldIniStructure

            For Each p As Reflection.PropertyInfo In arrayPropertyInfo
                ' Find returns Nothing when the record has no field named exactly like the
                ' property.
                valueFind = item.Find(Function(r As FieldIniStructure) r.Field.Equals(p.Name))
                row(p.Name) = ReturnData(p.PropertyType, valueFind)
            Next

            'Add the row to the Datatable
            resultTable.Rows.Add(row)
        Next


        resultTable.TableName = tablename
        resultTable.Namespace = tablename
        Return resultTable
    End Function

    ''' <summary>
    ''' Unwraps Nullable(Of X) because a DataColumn cannot hold a Nullable type. Matching is by
    ''' type-name substring, and any other nullable type becomes a String column.
    ''' </summary>
    Private Function ConvertDataType(ByVal value As Type) As Type
        If (Not value.Name.Contains("Nullable")) Then Return value
        If value.FullName.Contains("System.Int16") Then Return GetType(Int16)
        If value.FullName.Contains("System.Int32") Then Return GetType(Integer)
        If value.FullName.Contains("System.Decimal") Then Return GetType(Decimal)
        If value.FullName.Contains("System.DateTime") Then Return GetType(DateTime)
        If value.FullName.Contains("System.Double") Then Return GetType(Double)
        Return GetType(String)
    End Function

    Private Function ReturnData(ByVal typ As Type, ByVal dato As FieldIniStructure) As Object

        If (Not typ.Name.Contains("Nullable")) Then
            ' Gives DBNull only for a String property whose field is missing or empty and marked
            ' nullable. Otherwise the raw Value is returned unchanged.
            Return If(typ.Name.Contains("String") _
                               AndAlso (dato Is Nothing _
                               OrElse String.IsNullOrEmpty(dato?.Value)) _
                               AndAlso If(dato?.IsNulleable, False), DBNull.Value, CObj(dato?.Value))


        Else

            ' A missing field, or one with a Forbidden indicator, is stored as null whatever the
            ' underlying type.
            If IndicatorsEnum.Forbidden.Equals(dato?.Indicator) OrElse dato Is Nothing Then

                If typ.FullName.Contains("System.Int16") Then Return DBNull.Value
                If typ.FullName.Contains("System.Int32") Then Return DBNull.Value
                If typ.FullName.Contains("System.Decimal") Then Return DBNull.Value
                If typ.FullName.Contains("System.DateTime") Then Return DBNull.Value
                If typ.FullName.Contains("System.Double") Then Return DBNull.Value
                Return DBNull.Value
            Else
                Return dato?.Value
            End If
        End If
    End Function

    Protected Overridable Function KeepParsing(ByVal tableName As String, ByVal lineNumber As Integer, blockNumber As Integer, ByVal itemNumber As Integer) As Boolean
        Return True
    End Function

    Protected Overridable Function ValidateCUIT(ByVal cuit As String) As Boolean
        Dim i As Integer
        Dim acumula As Integer
        Dim dígito As Integer

        ' cuit must not be Nothing, since Length would throw.
        If cuit.Length() <> 11 Then
            Return False
        Else
            For i = 1 To cuit.Length
                ' Every character must be a digit, so Val only ever reads a single digit.
                If Not Mid(cuit, i, 1) Like "[0-9]" Then
                    Return False
                End If
            Next i

            ' Weights 5,4,3,2,7,6,5,4,3,2 apply to the first ten digits, then the sum is taken mod
            ' 11. Example: 2012345678 sums to 148, 148 mod 11 = 5, so the check digit is 11 - 5 =
            ' 6.
            acumula = Val(Mid(cuit, 1, 1)) * 5
            acumula = acumula + Val(Mid(cuit, 2, 1)) * 4
            acumula = acumula + Val(Mid(cuit, 3, 1)) * 3
            acumula = acumula + Val(Mid(cuit, 4, 1)) * 2
            acumula = acumula + Val(Mid(cuit, 5, 1)) * 7
            acumula = acumula + Val(Mid(cuit, 6, 1)) * 6
            acumula = acumula + Val(Mid(cuit, 7, 1)) * 5
            acumula = acumula + Val(Mid(cuit, 8, 1)) * 4
            acumula = acumula + Val(Mid(cuit, 9, 1)) * 3
            acumula = acumula + Val(Mid(cuit, 10, 1)) * 2
            acumula = acumula Mod 11

            ' A remainder of 0 or 1 is used directly as the check digit.
            If acumula = 0 Or acumula = 1 Then
                dígito = acumula
            Else
                dígito = 11 - acumula
            End If

            If dígito <> Val(Mid(cuit, 11, 1)) Then
                ValidateCUIT = False
            Else
                ValidateCUIT = True
            End If
        End If
    End Function
End Class
