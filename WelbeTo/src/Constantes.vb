''' <summary>
''' Fixed texts of the importer screens: the labels of the tax-data states, the separator of the
''' importers sent to stop, the shown date format and the validation rules of the designers.
''' </summary>
Public Module Constantes

    Public Const SINDATOS As String = "SIN DATOS"
    Public Const MINIMO As String = "MÍNIMO"
    Public Const COMPLETO As String = "COMPLETO"
    Public Const pDosPuntos As String = ":"
    Public Const FormatoFechaHoraMostrar As String = "dd/MM/yyyy HH:mm"
    ''' <summary>Separator of the identifications sent in one request (RatifyAuthorship).</summary>
    Public Const COMMA_STRING As String = ","
    ''' <summary>Setting of the importer whose certificates of digital origin this workstation registers.</summary>
    Public Const cfImporterID As String = "ImporterID"

    ''' <summary>
    ''' Folder, ending in its separator, where the files the server generates are downloaded and
    ''' unzipped before they are read (Reflex).
    ''' </summary>
    Public Function getcPathSalidaTMP() As String
        Return IO.Path.GetTempPath()
    End Function

    Public Class ValidationRules
        Public Const OnlyNumbers As String = "^[0-9]+$"
    End Class

End Module
