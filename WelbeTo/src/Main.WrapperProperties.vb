Partial Public Class Main
    Inherits Form

#Region "WrapperProperties"


#End Region

End Class
