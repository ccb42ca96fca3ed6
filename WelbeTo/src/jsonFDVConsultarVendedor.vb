''' <summary>
''' Holds two text values, Domicilio and Nivel, with no logic.
''' </summary>
Public Class jsonFDVConsultarVendedor
    Public Property Domicilio As String
    Public Property Nivel As String
End Class
