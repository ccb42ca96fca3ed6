''' <summary>
''' The fiscal keys the broker keeps on the server, one for each CUIT to connect as.
''' </summary>
Public Class ClaveFiscalService

    Const url As String = "https://b2b.example/WelbeToCoreEncrypt/ClaveFiscal/"
    Const ApiConsultarTodas As String = url & "ConsultarTodas"
    Const ApiRegistrar As String = url & "Registrar"
    Const ApiBorrar As String = url & "Borrar"

    Public Function ConsultarTodaslasClaves(CuitDesp As String) As List(Of jsonClaveFiscalConsultarTodas)

        Dim reg = New ClaveFiscalConsultarTodas With {
            .CUITDespachante = CuitDesp
        }

        Return WSget(Of ClaveFiscalConsultarTodas, List(Of jsonClaveFiscalConsultarTodas))(ApiConsultarTodas, reg, 300000)

    End Function

    Public Function GuardarClaveFiscal(CuitDesp As String, CuitAConectar As String, Clave As String) As jsonGenericResponse

        Dim reg = New ClaveFiscalRegistrar With {
            .CUITDespachante = CuitDesp,
            .CUITAConectar = CuitAConectar,
            .Clave = Clave,
            .Cliente = b.Client.NroCliente
        }

        Return WSpostJson(Of ClaveFiscalRegistrar, jsonGenericResponse)(ApiRegistrar, reg, 300000)

    End Function

    Public Function BorrarClaveFiscal(CuitDesp As String, CuitAConectar As String) As jsonGenericResponse

        Dim reg = New ClaveFiscalBorrar With {
            .CUITDespachante = CuitDesp,
            .CUITAConectar = CuitAConectar
        }

        Return WSpostJson(Of ClaveFiscalBorrar, jsonGenericResponse)(ApiBorrar, reg, 300000)

    End Function

End Class
