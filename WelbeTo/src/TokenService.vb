''' <summary>
''' Registers and queries the tokens and remote sessions tied to a CUIT, with one shared function
''' per endpoint. Each function builds a request from its arguments, adding the workstation id from
''' GetKitID, the machine name or the client number from b.Client where the endpoint needs them. It
''' sends the request through WSpostJson or WSget and returns the reply unchanged. All members are
''' Shared, so no instance or stored state is involved.
''' </summary>
Public Class TokenService

    Const url As String = "https://b2b.example/WelbeToCoreEncrypt/Token/"
    Const ApiRegistrarToken As String = url & "RegistrarToken"
    Const ApiTokenVirtualConsultar As String = url & "TokenVirtualConsultar"
    Const ApiTokenFisicoConsultar As String = url & "TokenFisicoConsultar"
    Const ApiTokenFisicoConsultarCant As String = url & "TokenFisicoConsultarCant"
    Const ApiRegistrarTokenFisico As String = url & "RegistrarTokenFisico"
    Const ApiLogearEnAFIP As String = url & "LogearEnAFIP"
    Const ApiConsultarAfipLogeado As String = url & "ConsultarAfipLogeado"

    Public Shared Function RegisterTKN(CuitDesp As String, tkn As Byte()) As jsonGenericResponse

        Dim reg = New TokenVirtualRegistrar With {
            .TokenCuitHabilitado = CuitDesp,
            .IdentPuesto = GetKitID.GetKITID(),
            .NombreEquipo = Environment.MachineName,
            .Token = tkn
        }

        Dim response = WSpostJson(Of TokenVirtualRegistrar, jsonGenericResponse)(ApiRegistrarToken, reg, 300000)

        Return response

    End Function

    Public Shared Function ConsultarTKN(CuitDesp As String) As jsonTokenVirtualConsultar

        Dim reg = New TokenVirtualConsultar With {
            .CUITDespachante = CuitDesp,
            .Cliente = b.Client.NroCliente
        }

        Dim response = WSget(Of TokenVirtualConsultar, jsonTokenVirtualConsultar)(ApiTokenVirtualConsultar, reg, 300000)

        Return response

    End Function

    ''' <summary>
    ''' Unlike the virtual-token query and the count query, this one also sends the workstation id,
    ''' as IdentPuestoUso.
    ''' </summary>
    Public Shared Function ConsultarTKNFisico(CuitDesp As String) As jsonTokenFisicoConsultar

        Dim reg = New TokenFisicoConsultar With {
            .CUITDespachante = CuitDesp,
            .Cliente = b.Client.NroCliente,
            .IdentPuestoUso = GetKitID.GetKITID()
        }

        Dim response = WSget(Of TokenFisicoConsultar, jsonTokenFisicoConsultar)(ApiTokenFisicoConsultar, reg, 300000)

        Return response

    End Function

    Public Shared Function ConsultarTKNFisicoCantidad(CuitDesp As String) As jsonTokenFisicoCantidad

        Dim reg = New TokenFisicoConsultarCantidad With {
            .CUITDespachante = CuitDesp,
            .Cliente = b.Client.NroCliente
        }

        Dim response = WSget(Of TokenFisicoConsultarCantidad, jsonTokenFisicoCantidad)(ApiTokenFisicoConsultarCant, reg, 300000)

        Return response

    End Function

    Public Shared Function RegisterTKNFisico(CuitDesp As String, tkn As String()) As jsonGenericResponse

        ' Read once, so every entry in the batch carries the same workstation id.
        Dim kit As String = GetKitID.GetKITID()
        Dim tknList As New List(Of TokenFisicoRegistrar)

        For Each txt In tkn

            ' Null or empty entries are skipped, and a repeated token aborts with WelbeToException
            ' before anything is sent. For {"A", "", "A"}, the first A is added, the blank is
            ' skipped and the second A throws.
            If Not String.IsNullOrEmpty(txt) Then
                If tknList.Exists(Function(e) e.Token = txt) Then
                    Throw New WelbeToException(token_validador_duplicado, txt)
                End If
                tknList.Add(New TokenFisicoRegistrar With {
                            .TokenCuitHabilitado = CuitDesp,
                            .IdentPuesto = kit,
                            .Token = txt
                            })
            End If

        Next

        ' The whole batch goes in one post. If every entry was empty, an empty list is sent.
        Dim response = WSpostJson(Of List(Of TokenFisicoRegistrar), jsonGenericResponse)(ApiRegistrarTokenFisico, tknList, 300000)

        Return response

    End Function

    Public Shared Function LoginInAfip(cuit As String, clave As String, token As String, sesionFor As String) As jsonGenericResponse

        Dim reg = New AFIPRegistrarLogin With {
            .CUIT = cuit,
            .Cliente = b.Client.NroCliente,
            .IdentPuesto = GetKitID.GetKITID(),
            .Token = token,
            .Clave = clave,
            .SessionFor = sesionFor
        }

        ' The clave and token travel in the request body with the CUIT, client number and
        ' workstation id, and sesionFor is passed through as SessionFor.
        Dim response = WSpostJson(Of AFIPRegistrarLogin, jsonGenericResponse)(ApiLogearEnAFIP, reg, 300000)

        Return response

    End Function

    Public Shared Function GetSessionActivesForKitID() As List(Of jsonSesionesActivas)

        Dim reg = New AFIPConsultarLogin With {
            .IdentPuesto = GetKitID.GetKITID()
        }

        ' Same request shape as the SIGEmbalajeService method of this name, but here the reply is
        ' read as a list of jsonSesionesActivas.
        Dim response = WSget(Of AFIPConsultarLogin, List(Of jsonSesionesActivas))(ApiConsultarAfipLogeado, reg, 300000)

        Return response

    End Function

End Class
