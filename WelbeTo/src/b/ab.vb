Imports WelbeTo

Namespace Global.b
''' <summary>
''' The client number (NroCliente) that the licence answer gives; the calls to the backend send it.
''' </summary>
Module ab

    Public ReadOnly Property ko As Integer
        Get
            Return AppGlobals.NumberCuit
        End Get
    End Property

End Module
End Namespace
