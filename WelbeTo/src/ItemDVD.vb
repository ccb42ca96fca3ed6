Option Strict On
Option Explicit On
Option Infer Off
''' <summary>
''' Three string auto-properties with no logic, each Nothing until assigned.
''' </summary>
Public Class ItemDVD
    Public Property NroItem() As String
    Public Property Código() As String
    Public Property Referencia() As String

End Class
