''' <summary>
''' Properties declared without modifiers are Public in a VB class. The date range and flags are
''' strings in whatever format callers choose.
''' </summary>
Public Class SubAccountsConsultarTodas
    Property StartDate As String
    Property EndDate As String
    Property CUITDespachante As String
    Property Cliente As String
    Property CUITImportador As String
    Property Subcuenta As String
    Property DepositoSinSaldo As String
    Property OperarComo As String
End Class
