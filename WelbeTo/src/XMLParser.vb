' Deserializes an XML string into T with XmlSerializer, feeding the text through an in-memory
' stream.
Imports System.IO
Imports System.Xml
Imports System.Xml.Serialization

Public Class XMLParser

    Private Shared Function GetStreamFromString(text As String) As Stream
        Dim stream = New MemoryStream()
        Dim writer = New StreamWriter(stream)
        writer.Write(text)
        writer.Flush()
        ' The writer is flushed but not disposed, because disposing it would close the stream.
        ' Rewinding lets the reader start at the first byte.
        stream.Position = 0
        Return stream
    End Function

    Public Shared Function ParseXML(Of T As Class)(ByVal This As String) As T
        Dim xml As XmlReader
        xml = XmlReader.Create(GetStreamFromString(This.Trim), _
                    New XmlReaderSettings() With {.ConformanceLevel = ConformanceLevel.Document})
        Dim res = New XmlSerializer(GetType(T)).Deserialize(xml)
        Return TryCast(res, T)
    End Function

End Class
