''' <summary>
''' Pairs an input model made only of string fields (declaration, two CUITs, date, time, address,
''' phone and notes) with a GenericModel-derived result that returns a single IdentificadorAVC
''' string.
''' </summary>
Public Class InformarAvisodeCargaModel
    Public Property Declaracion As String
    Public Property CuitImportador As String
    Public Property CuitDespachante As String
    ''' <summary>
    ''' Date and time are separate strings, and this class enforces no format on either.
    ''' </summary>
    Public Property FechaAvisoCarga As String
    Public Property HoraAvisoCarga As String
    Public Property Calle As String
    Public Property Puerta As String
    Public Property Localidad As String
    Public Property Telefono As String
    Public Property Observaciones As String
End Class

Public Class InformarAvisodeCargaResponseModel
    Inherits GenericModel
    Public Property IdentificadorAVC As String
End Class
