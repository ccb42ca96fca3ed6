' Declares a Windows Forms form's controls and per-instance state; being Partial, it merges at
' compile time with any other Partial declarations of ValueSheet into one class. Controls are
' Friend WithEvents fields, so code in the same assembly can reach them and event handlers can
' bind to them through Handles clauses.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ValueSheet
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblEstado As Label
    Friend WithEvents ColumnHeader5 As ColumnHeader
    Friend WithEvents ColumnHeader9 As ColumnHeader
    Friend WithEvents ColumnHeader10 As ColumnHeader
    Friend WithEvents btnSendAfip As FontAwesome.Sharp.IconButton
    Friend WithEvents btnContinue As FontAwesome.Sharp.IconButton
    Friend WithEvents btnStop As FontAwesome.Sharp.IconButton
    Friend WithEvents lblTotalAjuInc As Label
    Friend WithEvents cboAjusteIncDed As ComboBox
    Friend WithEvents lblAjuInc As Label
    Friend WithEvents lblTotalAjuDed As Label
    Friend WithEvents lblAjuDed As Label
    Friend WithEvents btnBorarAjuste As FontAwesome.Sharp.IconButton
    Friend WithEvents btnInsertarAjuste As FontAwesome.Sharp.IconButton
    Friend WithEvents lblImporteAjuste As Label
    Friend WithEvents lblConcepto As Label
    Friend WithEvents txtImporteAjuste As TextBox
    Friend WithEvents btnDownload As FontAwesome.Sharp.IconButton
    Friend WithEvents cboCondicionVta As ComboBox
    Friend WithEvents btnOficialiceToAfip As FontAwesome.Sharp.IconButton
    Friend WithEvents btnNext As FontAwesome.Sharp.IconButton
    Friend WithEvents btnLast As FontAwesome.Sharp.IconButton
    Friend WithEvents btnNueva As FontAwesome.Sharp.IconButton
    Friend WithEvents lblHoja As Label
    Friend WithEvents ColumnHeader12 As ColumnHeader
    Friend WithEvents ContextMenuStripDeleteDate As ContextMenuStrip
    Friend WithEvents BorrarToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ContextMenuStripDeleteCheck As ContextMenuStrip
    Friend WithEvents DesmarcarToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents btnCargaRapidaVendedor As FontAwesome.Sharp.IconButton
    Friend WithEvents btnRefresh As FontAwesome.Sharp.IconButton
    Friend WithEvents lblFilter As Label
    Friend WithEvents txtFilter As TextBox
    Friend WithEvents cboAduana As ComboBox
    Friend WithEvents lblAdu As Label
    Friend WithEvents btnExport As FontAwesome.Sharp.IconButton

    ''' <summary>
    ''' ReadOnly fixes only the reference, which can be set just in the declaration or a
    ''' constructor; sorters can still be added to or removed from the list.
    ''' </summary>
    Private ReadOnly listViewColumnSorters As List(Of ListViewColumnSorter)

    Private ValueSheetTitle As String

    Private model As String

    'Variables para la carga de datos provenientes de BBDD

    Private contratoVtaFecha As Date
    Private contratoVtaTextil As String

    ''' <summary>
    ''' Unlike the Decimal totals below, this amount is kept as text, so it must be converted before
    ''' it is used in arithmetic.
    ''' </summary>
    Private ajusteImporte As String

    ''' <summary>
    ''' Decimal keeps base-10 fractions exact, so sums built in these fields avoid binary rounding
    ''' error; each starts at zero until assigned.
    ''' </summary>
    Private totalIncTrabajados As Decimal
    Private totalDedTrabajados As Decimal
    Private totalIncSinTrabajar As Decimal
    Private totalDedSinTrabajar As Decimal
    Private totalAjustes As Decimal

    Private incrementos As String
    Private deducciones As String

    ''' <summary>
    ''' Like the other List fields, this starts as Nothing and must be given a new list before
    ''' anything is added to it.
    ''' </summary>
    Private tableFV As List(Of TableFDVFacturas)

    Private tableConcepto As List(Of TableFDVConceptos)


    'Variables para el envio del request json hacia afip
    Private jsonQueryResponse As List(Of jsonFDVConsultar)

    Private jsonFeedResponse As Integer

    'Variables para acceso a TDataware
    Private oDbsGeneral As DraftReader.Database

    ''' <summary>
    ''' A ListViewItem can belong to only one ListView at a time; adding an item held here while it
    ''' is still in another ListView raises an exception.
    ''' </summary>
    Private days As List(Of ListViewItem)
End Class
