Imports DraftReader

''' <summary>
''' What the parts of IndividualLoad call and none of them holds: the texts and SQL of the weight
''' proration (Strings), the marks of the summary's totals row, the list of items to delete and the
''' reload of the lists of items.
''' </summary>
Partial Public Class IndividualLoad

    ' The summary's totals row: its text (a short name that stands for a hidden string, see NOTES.md:
    ' it returns its own name), its filler cells and its tag, which also names the exported file.
    Private Const ICO As String = "ICO"
    Private Const NARTEXT As String = ""
    Private Const ART_ID As String = "ART_ID"

    ''' <summary>
    ''' The texts and SQL (on the SIM tables, filled with String.Format) of the weight proration.
    ''' </summary>
    Private NotInheritable Class Strings
        ''' <summary>The unit code of the kilogram.</summary>
        Public Const KG As String = "01"
        Public Const COMMA As String = ","
        Public Const DOT As String = "."
        ''' <summary>Joins item numbers inside the quotes of an IN ('...').</summary>
        Public Const COMMASQL As String = "','"
        ''' <summary>The items {1} of the declaration {0}.</summary>
        Public Const ART_GetFromSKU1 As String = "SELECT * FROM [ART] WHERE [IDDT]='{0}' AND [NART] IN ('{1}') ORDER BY [NART]"
        ''' <summary>The other items of the declaration {0}: their weight stays.</summary>
        Public Const ART_GetPesoNetoFromSKU1 As String = "SELECT * FROM [ART] WHERE [IDDT]='{0}' AND [NART] NOT IN ('{1}')"
        Public Const SBT_GetFromSKU2 As String = "SELECT * FROM [SBT] WHERE [IDDT]='{0}' AND [NART]='{1}' ORDER BY [ISBT]"
        ''' <summary>The net weight {2} of the item {1}, whose statistical unit is the kilogram.</summary>
        Public Const ART_Update_Peso_from_Unit1 As String = "UPDATE [ART] SET [QARTKGRNET]={2}, [QARTUNTEST]={2} WHERE [IDDT]='{0}' AND [NART]='{1}'"
        ''' <summary>The kilograms {3} (statistical unit) of the sub-item {2} of the item {1}.</summary>
        Public Const SBT_Update_Peso_from_Unit1 As String = "UPDATE [SBT] SET [QSBTUNTEST]={3} WHERE [IDDT]='{0}' AND [NART]='{1}' AND [ISBT]='{2}'"
        ''' <summary>The net weight {2} of the item {1}.</summary>
        Public Const ART_Update_Unit_itemisPeso2 As String = "UPDATE [ART] SET [QARTKGRNET]={2} WHERE [IDDT]='{0}' AND [NART]='{1}'"
        Public Const PESO_MENOR As String = "El peso debe ser mayor que el de los ítems declarados en kilogramos."
        Public Const ERROR_PESO_CERO As String = "El prorrateo deja ítems con peso cero."
        Public Const ERROR_PESO0 As String = "El prorrateo deja el ítem {0} sin peso."
        Public Const MSG_COMMENT As String = "¿Desea actualizar el peso de los ítems?"
        Public Const OK_COMMENTS As String = "Peso actualizado."
    End Class

    ''' <summary>
    ''' Fills the list of items to delete with the items given.
    ''' </summary>
    Private Sub SetDeleteItems(arts As List(Of ART))
        lvDeleteItems.Items.Clear()
        For Each art As ART In arts
            Dim itm = New ListViewItem(art.NARTEXT)
            itm.SubItems.Add(art.IESPNCE)
            itm.SubItems.Add(art.CARTPAYORI)
            itm.SubItems.Add(String.Empty)
            itm.SubItems.Add(art.NART)
            lvDeleteItems.Items.Add(itm)
        Next
    End Sub

    ''' <summary>
    ''' Loads again the lists of items of the weight, FOB and summary tabs: with the items given, or each
    ''' with its own query when they are Nothing.
    ''' </summary>
    Private Sub CleanScreen(arts As List(Of ART))
        LoadArtsIntoListview(arts)
        LoadFobItems(arts)
        _FillInfo(arts)
    End Sub

End Class
