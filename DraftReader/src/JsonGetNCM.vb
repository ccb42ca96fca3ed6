''' <summary>
''' Response of the ConsultarNCMStartWith request; PosicionesService throws with errorMessage when
''' Result equals "ERR" and otherwise returns it without caching. Posiciones starts as an empty list
''' rather than Nothing, the nullable Decimal fields can hold Nothing apart from zero, and the two
''' Date fields default to Date.MinValue.
''' </summary>
Public Class JsonGetNCM

    Public Class NCM
        Public Property CODIGO As String
        Public Property LETRA_CLAVE As String
        Public Property DESCRIPCION As String
        Public Property UNI_ESPECIFICA As String
        Public Property UNI_ESTADISTICA As String
        Public Property DER_EXPORTACION As Decimal?
        Public Property REINT_EXTRAZONA As Decimal?
        Public Property DER_IMP_EXTRAZONA As Decimal?
        Public Property REINT_INTRAZONA As Decimal?
        Public Property DER_IMP_ESP_MIN As Decimal?
        Public Property DER_IMP_INTRAZONA As Decimal?
        Public Property FECHA_INICIO As Date
        Public Property FECHA_FIN As Date
    End Class
    Public Property Result As String
    Public Property errorMessage As String
    Public Property Posiciones As New List(Of NCM)

End Class
