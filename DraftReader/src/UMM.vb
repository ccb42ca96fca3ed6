''' <summary>
''' Holds just two string properties, with no logic, validation or defaults beyond Nothing.
''' </summary>
Public Class UMM

    Public Property CUMMUNTMSR As String
    Public Property LUMMUNTMSR As String

End Class
