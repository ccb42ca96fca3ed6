Imports System.IO
Imports KitWindowManager.Models

''' <summary>
''' Prints a declaration through the Kit, as the print options say.
''' </summary>
Public Module PrintManager

    ''' <summary>
    ''' Prints the sheets asked to a PDF in the folder of the registry value ProvisorioOUT (the
    ''' program's folder when it is not set).
    ''' </summary>
    Public Sub StartPrint(properties As PrinterProperties)
        Dim folder As String = If(Regedit.RegGetString(Regedit.APL.WELBETO, "ProvisorioOUT"), Application.StartupPath)
        Directory.CreateDirectory(folder)
        Dim printPath As String = Path.Combine(folder, If(properties.PDFName, properties.Iddt) & ".pdf")
        If Not KitOperations.ValidationManager.PrintDraft(printPath, properties.Iddt, properties.DesdePages, properties.HastaPages, properties.CoverPages, properties.PartialHasta) Then
            Throw New WelbeToException(KitOperations.ValidationManager.Responses?.ProcessError?.Value)
        End If
    End Sub

    ''' <summary>
    ''' Leaves the Kit's print preview: nothing to do until the Kit shows one (its print control
    ''' is read by TimerPrintDDT).
    ''' </summary>
    Public Sub OcultarVistaPrevia()
    End Sub

End Module
