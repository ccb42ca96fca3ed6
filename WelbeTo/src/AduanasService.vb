' Loads the customs offices valid on the database's operation date, turns each into a Key/Value
' pair labelled "code name", and binds those pairs to a combo box. The output of GetAduanas feeds
' FormatADU, and the output of FormatADU feeds setcombo.
Imports b
Imports DraftReader
Imports DraftReader.Extensions
Imports WelbeTo.Logging

Public Class AduanasService
    Private Database As New Database(AppGlobals.ConectionString, LogUtils.Logger(GetType(AduanasService)))

    Public Function GetAduanas() As List(Of BUR)
        Dim operationDate = Database.GetOperationDate()
        Return Database.QueryDB(Of BUR)(String.Format(My.SmartStrings.SelectAduanas, operationDate.ToIso))
    End Function

    Public Function FormatADU(lst As List(Of BUR)) As Object
        Dim lstADU = New List(Of Object)
        lstADU.AddRange(lst.Select(Function(x) New With {.Key = x.CBUR, .Value = $"{x.CBUR} {x.LBUR}"}))

        Return lstADU

    End Function

    ''' <summary>
    ''' Re-enters itself through Invoke when called off the UI thread. FindString matches the start
    ''' of the "code name" label, so passing a code selects its entry, and no match gives -1.
    ''' </summary>
    Public Sub setcombo(combo As ComboBox, datacombo As List(Of Object), aduana As String)
        If combo.InvokeRequired Then
            combo.Invoke(Sub() setcombo(combo, datacombo, aduana))
        Else
            combo.BeginUpdate()
            combo.DisplayMember = "Value"
            combo.ValueMember = "Key"
            combo.Enabled = True
            combo.DataSource = If(datacombo.Count > 0, datacombo, Nothing)
            combo.SelectedIndex = If(aduana Is Nothing, -1, combo.FindString(aduana))
            combo.EndUpdate()
        End If
    End Sub

End Class
