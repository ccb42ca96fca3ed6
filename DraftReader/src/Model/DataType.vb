Namespace Model.Types
''' <summary>
''' Kind of value a SIM column holds, as VerificarDatos checks it.
''' </summary>
Public Enum DataType
    Number
    [Date]
    [String]
End Enum
End Namespace
