''' <summary>
''' The sections of Exportable's general report of one declaration, each a list of rows written as
''' one CSV block under the names of its properties.
''' </summary>
Public Class DeclarationModel
    Public Property DeclarationDetail As New List(Of DeclarationDetail)
    Public Property Montos As New List(Of DeclarationMonts)
    Public Property InformacionComplementaria As New List(Of DeclarationCPL)
    Public Property Facturas As New List(Of DeclarationDVD)
    Public Property IB As New List(Of DeclarationIB)
    Public Property DetailIB As New List(Of DeclarationDetailIB)
    Public Property Bultos As New List(Of DeclarationBUL)
    Public Property DetailBultos As New List(Of DeclarationDetailBUL)
End Class

Public Class DeclarationDetail
    Public Property Procedimiento As String
    Public Property Despachante As String
    Public Property ImportExport As String
    Public Property ComprVend As String
    Public Property PaísProcDest As String
    Public Property AduanaDestSal As String
End Class

''' <summary>The first six are written in pairs (currency and amount), the rest one a row.</summary>
Public Class DeclarationMonts
    Public Property FOBTotal As String
    Public Property FleteTotal As String
    Public Property SeguroTotal As String
    Public Property MontoFOB As Decimal?
    Public Property MontoFlete As Decimal?
    Public Property MontoSeguro As Decimal?
    Public Property FacilidadPago As String
    Public Property AjusteDeducir As Decimal?
    Public Property AjusteIncluir As Decimal?
    Public Property CondVenta As String
End Class

Public Class DeclarationCPL
    Public Property Código As String
    Public Property Valor As String
End Class

Public Class DeclarationDVD
    Public Property Referencia As String
End Class

Public Class DeclarationIB
    Public Property CondFrenteIB As String
    Public Property InsConvenio As String
    Public Property Sede As String
End Class

Public Class DeclarationDetailIB
    Public Property CodJurisdiccion As String
    Public Property CoeficDistribucion As Decimal?
End Class

Public Class DeclarationBUL
    Public Property Vía As String
    Public Property NombreTransporte As String
    Public Property Bandera As String
    Public Property VencEmbarque As Date?
    Public Property FechaArribo As Date?
    Public Property AgenteTransporte As String
End Class

Public Class DeclarationDetailBUL
    Public Property Código As String
    Public Property Tipo As String
    Public Property Disponible As Integer?
    Public Property ADespachar As Integer?
    Public Property Peso As Decimal?
End Class
