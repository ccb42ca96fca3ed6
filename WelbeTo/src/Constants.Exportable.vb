Partial Public Class Constants
    ''' <summary>What the report list of Exportable shows of each ComboItem; it gives its Value.</summary>
    Public Const INFO As String = ComboItem.DisplayMember
End Class
