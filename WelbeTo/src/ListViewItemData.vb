''' <summary>
''' Plain data holders. ListViewItemData pairs an item's text with a list of sub-item texts. The
''' three validator classes hold per-control settings.
''' </summary>
Public Class ListViewItemData
    Public Property Text As String
    Public Property SubItemTexts As List(Of String)

    Public Sub New(Text As String)
        Me.Text = Text
        ' The list is created empty here, so callers can add sub-items without a null check.
        SubItemTexts = New List(Of String)()
    End Sub
End Class

''' <summary>
''' The back color defaults to the system window color and custom validation defaults to on. The
''' other two classes use the same defaults.
''' </summary>
Class ValidatorProvidedProperties
    Public Required As Boolean
    Public ExistingToolTip As String
    Public NormalBackColor As Color = SystemColors.Window
    Public DisplayName As String
    Public CustomValidationEnabled As Boolean = True
End Class

Class CustomValidatorProvidedProperties
    Public ExistingToolTip As String
    Public NormalBackColor As Color = SystemColors.Window
    Public CustomValidationEnabled As Boolean = True
End Class

Class TextboxValidatorProvidedProperties
    Public DataType As DataTypeConstants
    ''' <summary>
    ''' The string settings default to String.Empty rather than Nothing, so they can be compared or
    ''' tested for length without a null check.
    ''' </summary>
    Public RegExErrorMessage As String = String.Empty
    Public RegularExpression As String = String.Empty
    Public MinValue As String = String.Empty
    Public MaxValue As String = String.Empty
    Public Required As Boolean = False
    Public ExistingToolTip As String
    Public NormalBackColor As Color = SystemColors.Window
    Public DisplayName As String
    Public CustomValidationEnabled As Boolean = True
End Class
