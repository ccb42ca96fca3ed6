''' <summary>
''' A declaration as the load notice needs it: importer, deposit, official date, the address the
''' notice may carry, and the branch, channel and state the registration sends back.
''' </summary>
Public Class jsonAVCConsultar
    Public Property CuitImportador As String
    Public Property DescImportador As String
    Public Property Deposito As String
    Public Property DescDeposito As String
    Public Property FechaOficializacion As String
    Public Property Calle As String
    Public Property NroPuerta As String
    Public Property Localidad As String
    Public Property Telefono As String
    Public Property Observaciones As String
    Public Property CDDTRAMO As String
    Public Property CDDTCIRVIS As String
    Public Property ETADDT As String
End Class
