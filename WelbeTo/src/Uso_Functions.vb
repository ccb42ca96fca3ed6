''' <summary>
''' Seven function identifiers, valued zero through six in declaration order; reordering changes
''' values.
''' </summary>
Public Enum Uso_Functions
    CARGA_PREMIUM
    CONSULTA_SIMI
    HARDWARE_TOKEN
    RATIFICAR_AUTORIA
    SOFTWARE_TOKEN
    VALIDAR_DECLARACIONES
    VALIDAR_NOCTURNA
End Enum
