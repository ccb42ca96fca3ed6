''' <summary>
''' Queries the SubAccount service's ConsultarTodas endpoint. GetSubAccounts packs its seven filter
''' arguments into one SubAccountsConsultarTodas request, sends it through WSget with a timeout
''' argument of 300000, and returns the jsonSubCuentaConsultarTodas reply.
''' </summary>
Public Class SubAccountService

    Const url As String = "https://b2b.example/WelbeToCoreEncrypt/SubAccount/"
    Const ApiSubAccount As String = url & "ConsultarTodas"

    ''' <summary>
    ''' The filters are passed through as strings. OperarComo comes from the current Usuario, not
    ''' from a parameter.
    ''' </summary>
    Public Function GetSubAccounts(StartDate As String, EndDate As String, cuit As String, codigo As String, cuitImpo As String, subcuenta As String, depositoSinSaldo As String) As jsonSubCuentaConsultarTodas

        Dim reg = New SubAccountsConsultarTodas With {
            .StartDate = StartDate,
            .EndDate = EndDate,
            .CUITDespachante = cuit,
            .Cliente = codigo,
            .CUITImportador = cuitImpo,
            .Subcuenta = subcuenta,
            .DepositoSinSaldo = depositoSinSaldo,
            .OperarComo = Usuario.RAZON_SOCIAL_OP_AS
        }

        ' The reply is returned exactly as WSget gives it, with no null or status check in this
        ' method.
        Dim response = WSget(Of SubAccountsConsultarTodas, jsonSubCuentaConsultarTodas)(ApiSubAccount, reg, 300000)

        Return response

    End Function

End Class
