Namespace My

    ''' <summary>
    ''' Messages of the checks made on the Kit before the program drives it (b.KitWindowUtils).
    ''' </summary>
    Friend Module Labels

        Public Const KITOFF As String = "El Kit no está abierto."
        Public Const NotLoguedUser As String = "No hay un usuario conectado en el Kit."
        Public Const MustSelectedDeclaration As String = "Debe seleccionar una declaración en el Kit."
        Public Const MustNonSelectedDeclaration As String = "No debe haber una declaración seleccionada en el Kit."
        ''' <summary>{0}: the title of the Kit's window found instead of its menu.</summary>
        Public Const ErrorMenuKitExpected As String = "Se esperaba el menú del Kit y está abierta la ventana {0}."
        Public Const ErrorMenuKit As String = "El menú del Kit no está disponible. Cierre las ventanas abiertas en el Kit."
        Public Const DeclarationShouldBeSelectedToRunFromWelbeTo As String = "Debe seleccionar una declaración en el Kit para continuar."
        ''' <summary>{0}: the declaration the program expected to find selected.</summary>
        Public Const ExpectedDDTNotSelected As String = "La declaración {0} no está seleccionada en el Kit."

    End Module

End Namespace
