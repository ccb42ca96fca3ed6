Imports System.IO

''' <summary>
''' How this copy of the program runs.
''' </summary>
Public Class GlobalSettings

    ''' <summary>
    ''' True when the program works on its own, with every screen of its licence; the screens
    ''' that need it stay disabled otherwise.
    ''' </summary>
    Public Shared WelbeToStandalone As Boolean = True

    ''' <summary>
    ''' The folder the program runs from.
    ''' </summary>
    Public Shared Function AppData() As String
        Return Application.StartupPath
    End Function

    ''' <summary>
    ''' Makes the folders the declarations' PDF documents are written to (the registry values
    ''' ProvisorioOUT and OficializationOUT), so the PDF timer can write them.
    ''' </summary>
    Public Shared Sub GeneratePDFDocument()
        For Each key In {"ProvisorioOUT", "OficializationOUT"}
            Dim folder As String = Regedit.RegGetString(Regedit.APL.WELBETO, key)
            If Not String.IsNullOrEmpty(folder) Then Directory.CreateDirectory(folder)
        Next
    End Sub

End Class
