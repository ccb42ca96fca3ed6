''' <summary>
''' Queries declarations and their interventions from the remote SIMIS endpoints through the shared
''' WSpostJson and WSget helpers. ConsSIMIS posts a filter built from a date range and optional
''' criteria, then records the search through InfoService.RegistrarUso. ConsSIMIIntervenciones
''' fetches the interventions of one declaration by its Iddtext.
''' </summary>
Public Class SIMIService

    Const url As String = "https://b2b.example/WelbeToCoreEncrypt/SIMIS/"
    Const ApiConsultarTodasLasSIMIs As String = url & "ConsultarTodasLasSIMIs"
    Const ApiConsultarTodasLasIntervencionesSIMI As String = url & "ConsultarTodasLasIntervencionesSIMI"

    ''' <summary>
    ''' Declaraciones SIMI
    ''' </summary>
    Public Function ConsSIMIS(dateINI As String, dateFIN As String, CUITDesp As String,
                              Optional estado As String = Nothing,
                              Optional BUR As String = Nothing,
                              Optional CUITImpo As String = Nothing,
                              Optional CODIntervencion As String = Nothing,
                              Optional Declaraciones As String = Nothing) As jsonSIMIConsulta
        ' Parameter names differ from the request fields: BUR fills Aduana and CODIntervencion
        ' fills CodigoIntervencion. Optional filters that are omitted are sent as Nothing.
        Dim Reg = New SIMIConsultarTodas With {
            .FechaOficDesde = dateINI,
            .FechaOficHasta = dateFIN,
            .CUITDespachante = CUITDesp,
            .Aduana = BUR,
            .CUITImportador = CUITImpo,
            .Declaraciones = Declaraciones,
            .Estado = estado,
            .CodigoIntervencion = CODIntervencion
        }

        Dim response = WSpostJson(Of SIMIConsultarTodas, jsonSIMIConsulta)(ApiConsultarTodasLasSIMIs, Reg, 300000)

        ' Runs only if the post returned without throwing. The logged search type depends on
        ' Declaraciones alone: for example, "" or Nothing logs the entered-filters label, while
        ' any non-empty value logs the declarations label.
        Call InfoService.RegistrarUso(Uso_Functions.CONSULTA_SIMI, $"Cuit Despachante: {CUITDesp}, Fecha Desde: {dateINI}, Fecha Hasta: {dateFIN}, Tipo busqueda: {If(Declaraciones IsNot Nothing AndAlso Not String.IsNullOrEmpty(Declaraciones), __DejarDeclaracionesSegunElTipo, __TraerConFiltrosIngresados)}")

        Return response

    End Function

    ''' <summary>
    ''' Intervenciones de la SIMI
    ''' </summary>
    Public Function ConsSIMIIntervenciones(CUITDesp As String, iddtext As String) As List(Of jsonSIMIIntervencionesConsulta)

        Dim reg = New SIMIIntervencionesConsultarTodas With {
            .Iddtext = iddtext,
            .CUITDespachante = CUITDesp
        }

        Dim response = WSget(Of SIMIIntervencionesConsultarTodas, List(Of jsonSIMIIntervencionesConsulta))(ApiConsultarTodasLasIntervencionesSIMI, reg, 300000)

        Return response

    End Function

End Class
