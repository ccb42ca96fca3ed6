''' <summary>
''' The texts and queries the export crossing screen (ExportCrossing) reads by key, the date format
''' of the dates the crossing service sends, and the PTR groups (CTPT) its codes are named in.
''' </summary>
Public Module LocalizedStrings

    Public Const SRVDateFmt As String = "dd/MM/yyyy"

    Private ReadOnly Texts As New Dictionary(Of String, String) From {
        {"EstadoPtr.No", "N"},
        {"Generico.Guion", "-"},
        {"Generico.SI", "SI"},
        {"RName.CruceExportacion.Busqueda.No.Validacion", "La declaración no corresponde a la aduana elegida."},
        {"RName.CruceExportacion.Cumplido.Estado.CumpNo", "NO"},
        {"RName.CruceExportacion.Cumplido.Estado.CumpNoReporta", "No reporta"},
        {"SQL.CruceExportacion.Consulta.ConsultaDocumentos", "SELECT * FROM DOC WHERE (DDOCINI IS NULL OR DDOCINI <= '{0}') AND (DDOCFIN IS NULL OR DDOCFIN >= '{0}') ORDER BY CDOC"},
        {"SQL.STA.Consulta", "SELECT * FROM STA WHERE ISTA = '{1}' AND (DSTAEFF IS NULL OR DSTAEFF <= '{0}') AND (DSTAFIN IS NULL OR DSTAFIN >= '{0}')"}
    }

    Public Function GetLocalizedString(key As String) As String
        Return Texts(key)
    End Function

End Module

''' <summary>The PTR groups (CTPT) of the export crossing's codes.</summary>
Public Class LCapturePoint
    Public Const Transmision As String = "ETADDT"
    Public Const Oficializacion As String = "PRDDDT"
    Public Const Cumplido As String = "CUMPLI"
    Public Const Reingenieria As String = "REINGE"
End Class
