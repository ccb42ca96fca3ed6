''' <summary>
''' Texts and keys of the main window, from Etiquetas.resx.
''' </summary>
Public Class Etiquetas

    Private Shared resourceMan As Global.System.Resources.ResourceManager

    Public Shared ReadOnly Property ResourceManager As Global.System.Resources.ResourceManager
        Get
            If resourceMan Is Nothing Then
                resourceMan = New Global.System.Resources.ResourceManager("WelbeTo.Etiquetas", GetType(Etiquetas).Assembly)
            End If
            Return resourceMan
        End Get
    End Property

    Public Shared ReadOnly Property Etiqueta2 As String
        Get
            Return ResourceManager.GetString("Etiqueta2")
        End Get
    End Property

    Public Shared ReadOnly Property Etiqueta14 As String
        Get
            Return ResourceManager.GetString("Etiqueta14")
        End Get
    End Property

    Public Shared ReadOnly Property WeekDays As String
        Get
            Return ResourceManager.GetString("WeekDays")
        End Get
    End Property

    Public Shared ReadOnly Property Backup As String
        Get
            Return ResourceManager.GetString("Backup")
        End Get
    End Property

    Public Shared ReadOnly Property Etiqueta126 As String
        Get
            Return ResourceManager.GetString("Etiqueta126")
        End Get
    End Property

    Public Shared ReadOnly Property Etiqueta427 As String
        Get
            Return ResourceManager.GetString("Etiqueta427")
        End Get
    End Property

    Public Shared ReadOnly Property Etiqueta429 As String
        Get
            Return ResourceManager.GetString("Etiqueta429")
        End Get
    End Property

    Public Shared ReadOnly Property Etiqueta518 As String
        Get
            Return ResourceManager.GetString("Etiqueta518")
        End Get
    End Property

    Public Shared ReadOnly Property Etiqueta519 As String
        Get
            Return ResourceManager.GetString("Etiqueta519")
        End Get
    End Property

    Public Shared ReadOnly Property Etiqueta520 As String
        Get
            Return ResourceManager.GetString("Etiqueta520")
        End Get
    End Property

    Public Shared ReadOnly Property Etiqueta521 As String
        Get
            Return ResourceManager.GetString("Etiqueta521")
        End Get
    End Property

    Public Shared ReadOnly Property Etiqueta523 As String
        Get
            Return ResourceManager.GetString("Etiqueta523")
        End Get
    End Property

    Public Shared ReadOnly Property Etiqueta524 As String
        Get
            Return ResourceManager.GetString("Etiqueta524")
        End Get
    End Property

    Public Shared ReadOnly Property Etiqueta525 As String
        Get
            Return ResourceManager.GetString("Etiqueta525")
        End Get
    End Property

    Public Shared ReadOnly Property Etiqueta526 As String
        Get
            Return ResourceManager.GetString("Etiqueta526")
        End Get
    End Property

End Class
