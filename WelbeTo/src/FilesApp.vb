''' <summary>
''' The files the program carries in its resources.
''' </summary>
Public Class FilesApp

    ''' <summary>
    ''' The Kit's tariff file.
    ''' </summary>
    Public Shared ReadOnly Property Arancel As Byte()
        Get
            Return My.Resources.Arancel
        End Get
    End Property

    ''' <summary>
    ''' The Kit's client file.
    ''' </summary>
    Public Shared ReadOnly Property esdclmt As Byte()
        Get
            Return My.Resources.esdclmt
        End Get
    End Property

    ''' <summary>
    ''' The waiting animation.
    ''' </summary>
    Public Shared ReadOnly Property animated As Bitmap
        Get
            Return My.Resources.animated
        End Get
    End Property

End Class
