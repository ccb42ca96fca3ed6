Imports DraftReader

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class IndividualLoad
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ValidationManager1 As ValidationManager
    Friend WithEvents RequiredValidator1 As RequiredValidator
    Friend WithEvents TextboxValidator1 As TextboxValidator
    Friend WithEvents lblItem As System.Windows.Forms.Label
    Friend WithEvents cboNroItem As System.Windows.Forms.ComboBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tpSufijos As System.Windows.Forms.TabPage
    Friend WithEvents lblValor As System.Windows.Forms.Label
    Friend WithEvents txtSufijo As System.Windows.Forms.TextBox
    Friend WithEvents lvSufijos As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblSBT As System.Windows.Forms.Label
    Friend WithEvents cboSBT As System.Windows.Forms.ComboBox
    Friend WithEvents lblSuf As System.Windows.Forms.Label
    Friend WithEvents tpPeso As System.Windows.Forms.TabPage
    Friend WithEvents lvItemsPeso As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblPeso As System.Windows.Forms.Label
    Friend WithEvents txtPeso As System.Windows.Forms.TextBox
    Friend WithEvents lvPeso As System.Windows.Forms.ListView
    Friend WithEvents lblPesoItems As System.Windows.Forms.Label
    Friend WithEvents lblPesoNeto As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ItemHeader As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblDiferencia As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents TVItems As System.Windows.Forms.TreeView
    Friend WithEvents tpMontoFob As System.Windows.Forms.TabPage
    Friend WithEvents lvFob As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblFobInc As System.Windows.Forms.Label
    Friend WithEvents txtMontoFobInc As System.Windows.Forms.TextBox
    Friend WithEvents lvItemsFOB As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader12 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblDivisa As System.Windows.Forms.Label
    Friend WithEvents lblMDDTFOB As System.Windows.Forms.Label
    Friend WithEvents lblFobCar As System.Windows.Forms.Label
    Friend WithEvents lblFobAju As System.Windows.Forms.Label
    Friend WithEvents lblFOBAjustetxt As System.Windows.Forms.Label
    Friend WithEvents lblFobDed As System.Windows.Forms.Label
    Friend WithEvents txtMontoFobDed As System.Windows.Forms.TextBox
    Friend WithEvents btnSelectNoneSuf As FontAwesome.Sharp.IconButton
    Friend WithEvents btnSelectAllSuf As FontAwesome.Sharp.IconButton
    Friend WithEvents btnSelectNonePeso As FontAwesome.Sharp.IconButton
    Friend WithEvents btnSelectAllPeso As FontAwesome.Sharp.IconButton
    Friend WithEvents btnSelectNoneFob As FontAwesome.Sharp.IconButton
    Friend WithEvents btnSelectAllFOB As FontAwesome.Sharp.IconButton
    Friend WithEvents btnProrratearFob As FontAwesome.Sharp.IconButton
    Friend WithEvents btnActualizarFOB As FontAwesome.Sharp.IconButton
    Friend WithEvents btnActPeso As FontAwesome.Sharp.IconButton
    Friend WithEvents btnActualizar As FontAwesome.Sharp.IconButton
    Friend WithEvents btnProrratearPeso As FontAwesome.Sharp.IconButton
    Friend WithEvents tpListView As System.Windows.Forms.TabPage
    Friend WithEvents lvDetail As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader13 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader14 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader15 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader16 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader17 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader18 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader19 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader20 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader21 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader22 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader23 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader24 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader25 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader26 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader27 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader28 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader29 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader30 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader31 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnExport As FontAwesome.Sharp.IconButton
    Friend WithEvents lblFilter As System.Windows.Forms.Label
    Friend WithEvents txtFilter As System.Windows.Forms.TextBox
    Friend WithEvents ColumnHeader32 As ColumnHeader
    Friend WithEvents tpBorrarSubitems As TabPage
    Friend WithEvents btnDeleteSubItemsActualizar As FontAwesome.Sharp.IconButton
    Friend WithEvents btnDeleteSubItemsUnSelectAll As FontAwesome.Sharp.IconButton
    Friend WithEvents btnDeleteSubItemsSelectAll As FontAwesome.Sharp.IconButton
    Friend WithEvents lvDeleteSubitems As ListView
    Friend WithEvents ColumnHeader33 As ColumnHeader
    Friend WithEvents lblDeleteSubitems As Label
    Friend WithEvents cboDeleteSubitemsItems As ComboBox
    Friend WithEvents btnDeleteItems As FontAwesome.Sharp.IconButton
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents rbDeleteSubItems As RadioButton
    Friend WithEvents rbDeleteItems As RadioButton
    Friend WithEvents lvDeleteItems As ListView
    Friend WithEvents ColumnHeader34 As ColumnHeader
    Friend WithEvents ColumnHeader35 As ColumnHeader
    Friend WithEvents ColumnHeader36 As ColumnHeader
    Friend WithEvents lblPesoNetoActualMonto As Label
    Friend WithEvents lblPesoActual As Label
    Friend WithEvents ColumnHeader37 As ColumnHeader
    Friend WithEvents ColumnHeader38 As ColumnHeader

#Region "Private Variables"
    Private nroComercialAnterior As String
    Private lviLIst As List(Of ListViewItem)
    Private sbtList As List(Of SBT)
    Private numero As String
    Private ReadOnly columnasOrdenables As List(Of ListViewColumnSorter)
    Private DB As Database
#End Region

End Class
