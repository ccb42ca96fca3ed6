Partial Class StringResources

    ''' <summary>
    ''' Used as the placeholder text of lblIddtNum each time the declaration list is reloaded.
    ''' </summary>
    Public Shared ReadOnly Property Passage_lvDeclaraciones_DoubleClick() As String
        Get
            Return Nx()
        End Get
    End Property

    Public Shared ReadOnly Property Animated_imgAnimated_Name() As String
        Get
            Return Nx()
        End Get
    End Property

    ''' <summary>
    ''' Format string for the confirmation question, taking the selected declaration id as {0} and
    ''' the chosen destination as {1}.
    ''' </summary>
    Public Shared ReadOnly Property Passage_btnAceptar_ConfirmMessageBody() As String
        Get
            Return Nx()
        End Get
    End Property

    ''' <summary>
    ''' Format string shown after the copy, taking the new declaration number as {0}.
    ''' </summary>
    Public Shared ReadOnly Property Passage_btnAceptar_GetDeclaracionFull() As String
        Get
            Return Nx()
        End Get
    End Property

End Class
