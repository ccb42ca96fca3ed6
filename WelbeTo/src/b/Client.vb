Imports WelbeTo

Namespace Global.b
''' <summary>
''' The client number (NroCliente) that the licence answer gives; the calls to the backend send it.
''' </summary>
Module Client

    Public ReadOnly Property NroCliente As Integer
        Get
            Return AppGlobals.NumberCuit
        End Get
    End Property

End Module
End Namespace
