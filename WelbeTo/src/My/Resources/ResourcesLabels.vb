Namespace My.Resources

    ''' <summary>
    ''' Labels of the LNA screen (PresentLNA).
    ''' </summary>
    Public Class ResourcesLabels
        ''' <summary>Nothing to show: a missing date, no display name, no file chosen.</summary>
        Public Const cmbNot As String = ""
        Public Const cboCountry As String = "Aduana"
        Public Const btnIDDT As String = "Seleccionar declaración"
        ''' <summary>The states of an LNA request whose result holds errors to show.</summary>
        Public Const lblSIM As String = "SIM"
        Public Const lblSFC As String = "SFC"
        Public Const lblImported As String = "Resultado de la LNA"
        Public Const lblExported As String = "Resultado de la LNA (exportación)"
    End Class

End Namespace
