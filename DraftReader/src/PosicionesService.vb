Imports System.Net
Imports Newtonsoft.Json

''' <summary>
''' Servicios para interactuar con el sistema de posiciones
''' </summary>
Public Class PosicionesService

    Const URL_API As String = "https://b2b.tariffs.example/WelbeToCore/Posiciones/"
    ''' <summary>
    ''' Shared, so one fetched result serves every PosicionesService instance.
    ''' </summary>
    Private Shared estampillas As JsonGetEstampillas
    ''' <summary>
    ''' Obtener estampillas de todas las posiciones
    ''' </summary>
    Public Function ConsultarEstampillas() As JsonGetEstampillas
        ' Fetches only while nothing is cached. A result marked "ERR" throws before being stored,
        ' so the next call retries.
        If estampillas Is Nothing Then
            Dim r As JsonGetEstampillas = WebRequest.WSget(Of JsonGetEstampillas)(URL_API & "PosicionesEstampillas", New Dictionary(Of String, String), 300000)
            If "ERR".Equals(r.Result) Then
                Throw New ApplicationException(r.errorMessage)
            End If
            estampillas = r
        End If
        Return estampillas
    End Function

    ''' <summary>
    ''' Consulta todos los NCM que inician como el valor pasado por parametro
    ''' </summary>
    Public Function ConsultarNCMStartWith(ncm As String) As JsonGetNCM
        Dim parameters As New Dictionary(Of String, String)
        parameters.Add("ncm=", ncm)
        ' Never cached, unlike ConsultarEstampillas; every call contacts the service.
        Dim r As JsonGetNCM = WebRequest.WSpost(Of JsonGetNCM)(URL_API & "ConsultarNCMStartWith", parameters, 300000)
        If "ERR".Equals(r.Result) Then
            Throw New ApplicationException(r.errorMessage)
        End If
        Return r
    End Function

End Class
