Namespace UI

    ''' <summary>
    ''' What Main's menu asks before it opens a screen: one value typed in InputBoxForm, checked for
    ''' its kind, and kept until the handler reads it with GetInputValue.
    ''' </summary>
    Public Class Helpers

        ''' <summary>
        ''' CodArancelario and RecursoCompartido: a customs office code; Reporte: an IDDT.
        ''' </summary>
        Public Enum InputType
            CodArancelario
            RecursoCompartido
            Reporte
        End Enum

        Private Shared inputValue As String

        ''' <summary>
        ''' True when a value was entered and accepted; False when the dialog was closed.
        ''' </summary>
        Public Shared Function RequestInput(type As InputType) As Boolean
            Dim isIddt As Boolean = type = InputType.Reporte
            Using dialog As New InputBoxForm
                dialog.ShowDialog(If(isIddt, Resources.Language.InputIddtTitle, Resources.Language.InputAduanaTitle),
                                  If(isIddt, Resources.Language.InputIddtField, Resources.Language.InputAduanaField),
                                  If(isIddt, REGEXP_IDDT, Resources.Language.InputAduanaRegex),
                                  Nothing, True, DataTypeConstants.String)
                inputValue = If(dialog.DialogResult = DialogResult.OK, dialog.Result, Nothing)
            End Using
            Return Not String.IsNullOrEmpty(inputValue)
        End Function

        Public Shared Function GetInputValue() As String
            Return inputValue
        End Function

        Public Class TextoExtra

            ''' <summary>
            ''' The name a Kit tariff prompt asks for, as KitWindowManager's ValidationManager reads it.
            ''' </summary>
            Public Shared Function ExtractCOMText(text As String) As String
                Return KitOperations.ValidationManager.ExtractCOMText(text)
            End Function

        End Class

    End Class

End Namespace
