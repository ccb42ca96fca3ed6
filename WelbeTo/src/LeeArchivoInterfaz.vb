Imports DraftReader
Imports DraftReader.Model

''' <summary>
''' The program's reader of draft interface files: DraftReader's SIMFileReader on the SIM
''' database the licence gave (AppGlobals.ConectionString).
''' </summary>
Public Class LeeArchivoInterfaz
    Inherits SIMFileReader

    Public Sub New()
        MyBase.New(AppGlobals.ConectionString, WelbeTo.Logging.LogUtils.Logger(GetType(LeeArchivoInterfaz)))
    End Sub

    ''' <summary>
    ''' The next internal number of the SIM database.
    ''' </summary>
    Public Overrides Function GetNextNroInt() As Integer
        Return db.GetNextNroInt()
    End Function

    ''' <summary>
    ''' Checks the format and check letter of the item's tariff position; a failure is recorded as
    ''' the item's error, with the line of the position.
    ''' </summary>
    Protected Overrides Sub ValidateNomenclature(CodDestinacion As FieldIniStructure, reflexDestinationOrigen As String, article As IniFile, position As FieldIniStructure)
        Try
            CheckNomenclatureFormat(position?.Value)
        Catch ex As ApplicationException
            AddError(article.ItemNumber, String.Empty, $"{ex.Message} Línea Nº {position?.NumberOfLine}.")
        End Try
    End Sub

End Class
