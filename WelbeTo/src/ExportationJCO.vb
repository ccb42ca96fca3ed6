''' <summary>
''' Holds four text properties as a plain data record, with no logic.
''' </summary>
Public Class ExportationJCO
    Public Property cjconumcls As String
    Public Property tjcoindpab As String
    Public Property qjcocancum As String
    Public Property qjcopescum As String
End Class
