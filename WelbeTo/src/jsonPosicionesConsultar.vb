''' <summary>
''' Holds one record with text codes and descriptions, six nullable Decimal values and two
''' non-nullable dates. A nullable value stays Nothing when absent, which is distinct from 0.
''' FECHA_INICIO and FECHA_FIN default to DateTime.MinValue if never assigned, so an unset range
''' still reads as a real date.
''' </summary>
Public Class jsonPosicionesConsultar
    Public Property CODIGO As String
    Public Property LETRA_CLAVE As String
    Public Property DESCRIPCION As String
    Public Property UNI_ESPECIFICA As String
    Public Property UNI_ESTADISTICA As String
    Public Property DER_EXPORTACION As Nullable(Of Decimal)
    Public Property REINT_EXTRAZONA As Nullable(Of Decimal)
    Public Property DER_IMP_EXTRAZONA As Nullable(Of Decimal)
    Public Property REINT_INTRAZONA As Nullable(Of Decimal)
    Public Property DER_IMP_ESP_MIN As Nullable(Of Decimal)
    Public Property DER_IMP_INTRAZONA As Nullable(Of Decimal)
    Public Property FECHA_INICIO As DateTime
    Public Property FECHA_FIN As DateTime
End Class
