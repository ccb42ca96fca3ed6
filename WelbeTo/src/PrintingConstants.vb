''' <summary>
''' The kinds of declaration print (b.Printing): the marker that the print's kind text (IMP field
''' 10015) holds for each, and the prefix its PDF's name gets.
''' </summary>
Public Class DeclarationTypePDF
    Public Const Declaration As String = "OFICIALIZADO"
    Public Const DUA As String = "DUA"
    Public Const CartaTitular As String = "CARTA TITULAR"
    Public Const Unknown As String = ""
End Class

Public Class DeclarationStatusPDF
    Public Const Declaration As String = "DEC"
    Public Const DUA As String = "DUA"
    Public Const CartaTitular As String = "CT"
    Public Const General As String = "GEN"
End Class

Public Class DeclarationsConstants
    ''' <summary>Between the kind's prefix and the name the user gave.</summary>
    Public Const PDFName As String = "_"
    Public Const PDFExtension As String = ".pdf"
End Class

''' <summary>
''' Names the program hands to the system.
''' </summary>
Public Class ApplicationConstants
    ''' <summary>The shell verb that prints a file.</summary>
    Public Const Print As String = "print"
End Class

''' <summary>
''' The user's environment variables that name the folders of the declarations' PDFs.
''' </summary>
Public Module VarEntorno

    Public Enum AmbitoEntorno
        Usuario = EnvironmentVariableTarget.User
    End Enum

    Public Enum VariableEntorno
        WelbeToPathImport
        WelbeToPathQR
        WelbeToPathFisico
    End Enum

    ''' <summary>
    ''' The variable's value, or defaultValue when it is not set. Where the system keeps no user's
    ''' variables (Linux), they are in the process's environment.
    ''' </summary>
    Public Function GetVarEntorno(ambito As AmbitoEntorno, variable As VariableEntorno, defaultValue As String) As String
        Return If(If(Environment.GetEnvironmentVariable(variable.ToString(), CType(ambito, EnvironmentVariableTarget)), Environment.GetEnvironmentVariable(variable.ToString())), defaultValue)
    End Function

End Module
