''' <summary>
''' Implementers check a Windows Forms control and return their validation outcome as a string.
''' </summary>
Public Interface ICustomValidationHolder
    Function CustomValidate(ctrl As Windows.Forms.Control) As String
End Interface
