''' <summary>
''' Groups two independent lists of SubAccountModel and SubAccountAfectationsModel rows. Both lists
''' are created with the object, so they start empty rather than Nothing unless a setter replaces
''' them.
''' </summary>
Public Class jsonSubCuentaConsultarTodas

    Public Property Accounts As New List(Of SubAccountModel)

    Public Property Afectations As New List(Of SubAccountAfectationsModel)

End Class

Public Class SubAccountModel

    Public Property Fecha As Nullable(Of DateTime)

    Public Property IdDeposito As String

    Public Property Medio As String

    Public Property Divisa As String

    Public Property Importe As Nullable(Of Decimal)

    Public Property Saldo As Nullable(Of Decimal)

End Class

''' <summary>
''' Shares IdDeposito, Medio and Divisa with SubAccountModel, so a row can be matched to a
''' SubAccountModel only by comparing values, since no reference links them.
''' </summary>
Public Class SubAccountAfectationsModel

    Public Property Iddtext As String

    Public Property FechaDeposito As Nullable(Of DateTime)

    Public Property Fecha As Nullable(Of DateTime)

    Public Property Importe As Nullable(Of Decimal)

    Public Property ImporteDepositado As Nullable(Of Decimal)

    Public Property IdDeposito As String

    Public Property Medio As String

    Public Property Divisa As String

    Public Property Saldo As Nullable(Of Decimal)

End Class
