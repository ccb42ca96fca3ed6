Imports KitWindowManager.Models

''' <summary>
''' Prints a declaration through the Kit, as the print options say.
''' </summary>
Public Module PrintManager

    ''' <summary>
    ''' Prints the sheets asked, one PDF per partial, into the folder the user's environment names
    ''' for the declaration's kind (b.Printing).
    ''' </summary>
    Public Sub StartPrint(properties As PrinterProperties)
        b.Printing.PrintDeclarationPDF(properties)
    End Sub

    ''' <summary>
    ''' Leaves the Kit's print preview: nothing to do until the Kit shows one (its print control
    ''' is read by TimerPrintDDT).
    ''' </summary>
    Public Sub OcultarVistaPrevia()
    End Sub

End Module
