Imports System.Drawing.Printing

''' <summary>
''' What the print options read: the machine's printers, the texts of their checks and the name of
''' the declaration's kind.
''' </summary>
Public Module PrintSettings

    Public Delegate Sub DelegateEvent()

    Public Const LANG_REGEX_STRING_NAME As String = "^[A-Za-z0-9_\-@ ]+$"
    Public Const LANG_WELBETO_REFERENCE_FORMAT As String = "{0}"
    Public Const LANG_WELBETO_ERROR_NO_PRINTER_SELECTED As String = "Debe elegir una impresora."
    Public Const LANG_WELBETO_ERROR_NAME_EMPTY As String = "Debe indicar el nombre del PDF."
    Public Const LANG_WELBETO_ERROR_NAME_NOT_VALID As String = "El nombre {0} no es válido."
    Public Const LANG_WELBETO_ERROR_INITIAL_PARTIAL_EMPTY As String = "Debe elegir el parcial inicial."
    Public Const LANG_WELBETO_ERROR_FINAL_PARTIAL_EMPTY As String = "Debe elegir el parcial final."
    Public Const LANG_WELBETO_ERROR_PARTIAL_INITIALXFINAL_EMPTY As String = "El parcial inicial {0} no puede ser mayor que el final {1}."
    Public Const LANG_WELBETO_ERROR_PAGE_FROM_EMPTY As String = "Debe indicar la hoja desde."
    Public Const LANG_WELBETO_ERROR_PAGE_TO_EMPTY As String = "Debe indicar la hoja hasta."
    Public Const LANG_WELBETO_ERROR_PAGE_FROM_INVALID_NUMBER As String = "La hoja desde {0} no es un número."
    Public Const LANG_WELBETO_ERROR_PAGE_TO_INVALID_NUMBER As String = "La hoja hasta {0} no es un número."
    Public Const LANG_WELBETO_ERROR_PAGE_FROM_INVALID_RANGE As String = "La hoja desde {0} no puede ser menor que {1}."
    Public Const LANG_WELBETO_ERROR_PAGE_TO_INVALID_RANGE As String = "La hoja hasta {0} no puede ser mayor que {1}."
    Public Const LANG_WELBETO_ERROR_PAGE_INVALID_INITIALXFINAL As String = "La hoja desde {0} no puede ser mayor que la hoja hasta {1}."

    ''' <summary>
    ''' The names of the printers installed here.
    ''' </summary>
    Public Function GetListPrinters() As List(Of String)
        Return PrinterSettings.InstalledPrinters.Cast(Of String)().ToList()
    End Function

    Public Function GetDefaultPrinter() As String
        Return New PrinterSettings().PrinterName
    End Function

    ''' <summary>
    ''' The title the print options show for the declaration's kind.
    ''' </summary>
    Public Function getNombreDReporte(operacion As String) As String
        Return String.Format("Impresión {0}", operacion)
    End Function

    ''' <summary>
    ''' Title of the program's active window; empty when none is active.
    ''' </summary>
    Public Function GetActiveWindowTitle() As String
        Return If(Form.ActiveForm?.Text, String.Empty)
    End Function

End Module
