' Plain property bags for FDV operations, keyed mostly by Iddtext and CUITDespachante. TableFDV is
' the header record of one sheet. FDVGuardar extends it with child lists of TableFDVConceptos and
' TableFDVFacturas. The copy constructor of TableFDVConceptos lifts a concept row out of its
' sheet, taking the sheet's Iddtext when the row has none, so rows from many sheets can be pooled
' for totals. The classes hold no logic beyond that constructor, and no code here sets a default
' value.
Imports DraftReader

Public Class FDVConsultar
    Public Property Iddtext As String
    Public Property CUITDespachante As String
End Class

Public Class FDVConsultarTodos
    Public Property CUITDespachante As String
End Class
Public Class FDVConsultarVendedor
    Public Property CUITDespachante As String
    Public Property Vendedor As String
End Class
Public Class FDVDescarga
    Public Property Iddtext As String
End Class
Public Class FDVDetener
    Public Property Iddtext As String
End Class
''' <summary>
''' FDVOficializarEnviar below repeats these fields and adds Rol.
''' </summary>
Public Class FDVEnviar
    Public Property Iddtext As String
    Public Property Cliente As String
    Public Property CUITDespachante As String
    Public Property IdentPuesto As String
    Public Property Token As String
    Public Property Clave As String
End Class
''' <summary>
''' Inherits every TableFDV column, so one object carries a sheet header plus its concept and
''' invoice rows.
''' </summary>
Public Class FDVGuardar
Inherits TableFDV
    ''' <summary>
    ''' Neither list is created here, so both stay Nothing until a caller assigns them; iterate only
    ''' after checking.
    ''' </summary>
    Public Property conceptos As List(Of TableFDVConceptos)
    Public Property facturas As List(Of TableFDVFacturas)
End Class
''' <summary>
''' One sheet's header row; the non-nullable Date fields hold the Date default when never set,
''' unlike ContFecha4 and ResolFecha7.
''' </summary>
Public Class TableFDV
    Public Property Result As String
    Public Property Iddtext As String
    Public Property IdentPuesto As String
    Public Property NroCliente As Decimal
    Public Property CUITDespachante As String
    Public Property FechaRegistroFDV As Date
    Public Property Estado As String
    Public Property FechaEstado As Date
    Public Property FechaOficializacion As Date
    Public Property CUITImpoExpo As String
    ''' <summary>
    ''' Column names begin with a digit, which a VB identifier cannot, so the number moves to the
    ''' end of the property name; "1NombreImportador" maps to NombreImportador1, while
    ''' ImportadorDomicilio carries no suffix.
    ''' </summary>
    <ColumnNameAttributes("1NombreImportador")> Public Property NombreImportador1 As String
    <ColumnNameAttributes("1ImpoNivel")> Public Property ImpoNivel1 As String
    <ColumnNameAttributes("1ImportadorDomicilio")> Public Property ImportadorDomicilio As String
    <ColumnNameAttributes("2Vendedor")> Public Property Vendedor2 As String
    <ColumnNameAttributes("2VendNivel")> Public Property VendNivel2 As String
    <ColumnNameAttributes("2VendDomicilio")> Public Property VendDomicilio2 As String
    <ColumnNameAttributes("4ContratoVenta")> Public Property ContratoVenta4 As String
    ''' <summary>
    ''' Nullable, so a missing contract date is Nothing rather than the Date default.
    ''' </summary>
    <ColumnNameAttributes("4ContFecha")> Public Property ContFecha4 As Nullable(Of Date)
    <ColumnNameAttributes("4ContLugar")> Public Property ContLugar4 As String
    <ColumnNameAttributes("4ContPrecioRevis")> Public Property ContPrecioRevis4 As String
    <ColumnNameAttributes("5CondVenta")> Public Property CondVenta5 As String
    <ColumnNameAttributes("6ConsClasif")> Public Property ConsClasif6 As String
    <ColumnNameAttributes("6ConsClasResol")> Public Property ConsClasResol6 As String
    <ColumnNameAttributes("7ResolAduanera")> Public Property ResolAduanera7 As String
    <ColumnNameAttributes("7ResolNumero")> Public Property ResolNumero7 As String
    <ColumnNameAttributes("7ResolFecha")> Public Property ResolFecha7 As Nullable(Of Date)
    <ColumnNameAttributes("7ResolEmbarqEsc")> Public Property ResolEmbarqEsc7 As String
    <ColumnNameAttributes("7ResolDisposic")> Public Property ResolDisposic7 As String
    <ColumnNameAttributes("8aCompVendVinc")> Public Property CompVendVinc8a As String
    <ColumnNameAttributes("8bVinculInfluye")> Public Property VinculInfluye8b As String
    <ColumnNameAttributes("8cValorTransic")> Public Property ValorTransic8c As String
    <ColumnNameAttributes("8dExplicaciones")> Public Property Explicaciones8d As String
    <ColumnNameAttributes("9aRestricCesion")> Public Property RestricCesion9a As String
    <ColumnNameAttributes("9bDependePrecio")> Public Property DependePrecio9b As String
    <ColumnNameAttributes("9cNaturalezaRestric")> Public Property NaturalezaRestric9c As String
    <ColumnNameAttributes("10aCanones")> Public Property Canones10a As String
    <ColumnNameAttributes("10bVentaCondic")> Public Property VentaCondic10b As String
    <ColumnNameAttributes("10cCondiciones")> Public Property Condiciones10c As String
    <ColumnNameAttributes("11MarcasModelos")> Public Property MarcasModelos11 As String
    <ColumnNameAttributes("19LugarImport")> Public Property LugarImport19 As String
    Public Property ErroresAFIP As String
    Public Property HojaNumero As Decimal

End Class
Public Class TableFDVConceptos
    ''' <summary>
    ''' Needed because declaring the copy constructor removes the implicit parameterless one;
    ''' without it, New TableFDVConceptos() and object initializers would stop compiling.
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>A copy of a sheet's concept row, for totals over all the sheets.</summary>
    Public Sub New(hoja As FDVGuardar, c As TableFDVConceptos)
        ' The two-argument If returns c.Iddtext unless it is Nothing, so an empty string is kept.
        ' For example, c.Iddtext Nothing with hoja.Iddtext "A" gives "A". c must not be Nothing,
        ' and hoja is read only when the row lacks an Iddtext.
        Iddtext = If(c.Iddtext, hoja.Iddtext)
        Concepto = c.Concepto
        Moneda = c.Moneda
        ' A missing amount stays Nothing rather than becoming zero, so totals must skip or handle
        ' it.
        Importe = c.Importe
    End Sub

    Public Property Iddtext As String
    Public Property Concepto As String
    Public Property Moneda As String
    Public Property Importe As Nullable(Of Decimal)
End Class
Public Class TableFDVFacturas
    Public Property Iddtext As String
    Public Property Factura As String
    ''' <summary>
    ''' Nullable, so an invoice without a date is Nothing.
    ''' </summary>
    Public Property FechaFactura As Nullable(Of Date)
    Public Property Descuentos As String
End Class
Public Class FDVOficializarEnviar
    Public Property Iddtext As String
    Public Property Cliente As String
    Public Property CUITDespachante As String
    Public Property IdentPuesto As String
    Public Property Token As String
    Public Property Rol As String
    Public Property Clave As String
End Class
