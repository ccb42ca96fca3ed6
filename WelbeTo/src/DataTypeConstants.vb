''' <summary>
''' Nine type choices covering text, integers, floating-point, decimal and date-time, numbered from
''' zero.
''' </summary>
Public Enum DataTypeConstants
    [String]
    [Byte]
    [Int16]
    [Int32]
    [Int64]
    [Single]
    [Double]
    [Decimal]
    [DateTime]
End Enum
