''' <summary>
''' The certificate of digital origin's XML as CertificateOfDigitalOrigin reads it
''' (XMLParser.ParseXML(Of Envelope)): &lt;Envelope&gt;&lt;CertOrigin&gt;&lt;CODEH&gt; holding the COD
''' of CODVer6.vb, its certification (id and date) and the parts of CODEH that CODVer6.vb names
''' and nothing reads. Property names are the element names.
''' </summary>
<System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)>
Public Class Envelope
    Public Property CertOrigin As EnvelopeCertOrigin
End Class

<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)>
Public Class EnvelopeCertOrigin
    Public Property CODEH As CODEH
End Class

<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)>
Public Class CODEHCODExporter
    Public Property COD As CODEHCODExporterCOD
End Class

<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)>
Public Class CODEHCertificationEH
    Public Property CertificateID As String
    ''' <summary>As written in the file; the service turns it into a date.</summary>
    Public Property CertificateDate As String
End Class

<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)>
Public Class CODEHEH
End Class

<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)>
Public Class CODEHCODExporterCODAgreement
End Class

<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)>
Public Class CODEHCODExporterCODFormA18Declaration
End Class

<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)>
Public Class CODEHCODExporterCODFormA18CommentsThirdOpComments
End Class

<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)>
Public Class CODEHCODExporterCODFormA35Invoices
End Class

<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)>
Public Class CODEHCODExporterCODFormA35Consignee
End Class

<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)>
Public Class CODEHCODExporterCODFormA35Comments
End Class

<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)>
Public Class CODEHCODExporterCODFormA35Declaration
End Class
