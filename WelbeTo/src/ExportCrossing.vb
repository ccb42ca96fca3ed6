' Declares part of a Windows Forms form: a Dispose override plus the controls it holds. These are
' tab pages with list views, a tab of read-only-style text boxes with labels and two list views
' inside group boxes, a query icon button, a customs combo box and a validator. Below them are
' private fields with two folio strings, a date, a list and a database handle, which the class's
' members share as state.
Imports System.Net.Mime.MediaTypeNames
Imports DraftReader
Imports Newtonsoft.Json

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class ExportCrossing
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Form cleanup run even if disposing the component
        ' container throws.
        Try
            ' Components are released only on an explicit Dispose (disposing True), and only when
            ' a container was created, since it stays Nothing if no component needed one.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Passing the same flag lets the base class release its own handles and child
            ' controls.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods in this class attach to these controls' events with Handles clauses,
    ''' and Friend exposes them to other code in the same assembly.
    ''' </summary>
    Friend WithEvents lvITEMitemslitigiosos As ListView
    Friend WithEvents tpTitulo As TabPage
    Friend WithEvents lvTITtituloTransporte As ListView
    Friend WithEvents tpContenedores As TabPage
    Friend WithEvents lvCONTcontenedores As ListView
    Friend WithEvents tpBajas As TabPage
    Friend WithEvents GroupBox5 As GroupBox
    Friend WithEvents lvBAJAdatosContenedores As ListView
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents lvBAJAdatosItems As ListView
    Friend WithEvents txtBAJArutaRemision As TextBox
    Friend WithEvents Label39 As Label
    Friend WithEvents txtBAJAresolDispos As TextBox
    Friend WithEvents Label40 As Label
    Friend WithEvents txtBAJAfechaUltimoCumplido As TextBox
    Friend WithEvents Label41 As Label
    Friend WithEvents txtBAJAprecumplidoCerrado As TextBox
    Friend WithEvents Label42 As Label
    Friend WithEvents txtBAJAprecumplidoConforme As TextBox
    Friend WithEvents Label43 As Label
    Friend WithEvents txtBAJAcumplidoCerrado As TextBox
    Friend WithEvents Label44 As Label
    Friend WithEvents txtBAJAcumplidoConforme As TextBox
    Friend WithEvents Label45 As Label
    Friend WithEvents txtBAJAfechaCancTrans As TextBox
    Friend WithEvents Label38 As Label
    Friend WithEvents txtBAJApesoPrecmplido As TextBox
    Friend WithEvents Label37 As Label
    Friend WithEvents txtBAJAcantidadPrecumplida As TextBox
    Friend WithEvents Label36 As Label
    Friend WithEvents txtBAJApesoCumplido As TextBox
    Friend WithEvents Label35 As Label
    Friend WithEvents txtBAJAcantidadCumplida As TextBox
    Friend WithEvents Label34 As Label
    Friend WithEvents txtBAJAfechaOperacion As TextBox
    Friend WithEvents Label33 As Label
    Friend WithEvents txtBAJAfechaUltimoPrecumplido As TextBox
    Friend WithEvents Label32 As Label
    ''' <summary>
    ''' Column headers are numbered out of order (7 after 10, 17 and 18 after 22), so their numbers
    ''' do not give their list or column position.
    ''' </summary>
    Friend WithEvents ColumnHeader1 As ColumnHeader
    Friend WithEvents ColumnHeader2 As ColumnHeader
    Friend WithEvents ColumnHeader3 As ColumnHeader
    Friend WithEvents ColumnHeader4 As ColumnHeader
    Friend WithEvents ColumnHeader5 As ColumnHeader
    Friend WithEvents ColumnHeader6 As ColumnHeader
    Friend WithEvents ColumnHeader8 As ColumnHeader
    Friend WithEvents ColumnHeader9 As ColumnHeader
    Friend WithEvents ColumnHeader10 As ColumnHeader
    Friend WithEvents ColumnHeader7 As ColumnHeader
    Friend WithEvents ColumnHeader11 As ColumnHeader
    Friend WithEvents ColumnHeader12 As ColumnHeader
    Friend WithEvents ColumnHeader13 As ColumnHeader
    Friend WithEvents ColumnHeader14 As ColumnHeader
    Friend WithEvents ColumnHeader15 As ColumnHeader
    Friend WithEvents ColumnHeader16 As ColumnHeader
    Friend WithEvents ColumnHeader19 As ColumnHeader
    Friend WithEvents ColumnHeader20 As ColumnHeader
    Friend WithEvents ColumnHeader21 As ColumnHeader
    Friend WithEvents ColumnHeader22 As ColumnHeader
    Friend WithEvents ColumnHeader17 As ColumnHeader
    Friend WithEvents ColumnHeader18 As ColumnHeader
    ''' <summary>
    ''' This button type comes from the FontAwesome.Sharp library rather than from Windows Forms.
    ''' </summary>
    Friend WithEvents btnConsultar As FontAwesome.Sharp.IconButton
    Friend WithEvents cboAduana As ComboBox
    Friend WithEvents lblAdu As Label
    Friend WithEvents RequiredValidator1 As RequiredValidator

    ''' <summary>
    ''' These fields are plain Private members without WithEvents, so no event wiring applies to
    ''' them.
    ''' </summary>
    Private sFoliocruce As String
    Private sFolioGeneral As String
    ''' <summary>
    ''' As a Date value type it holds Date.MinValue until assigned, and the list and database
    ''' reference below stay Nothing until set.
    ''' </summary>
    Private dFechaHoy As Date
    Private colPTR As List(Of PTR)
    Private dbMain As Database

End Class
