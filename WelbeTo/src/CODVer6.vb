''' <summary>
''' Defines a tree of plain data classes that XmlSerializer maps to and from an XML document whose
''' root element is CODEH, in no namespace. CODEHCODExporterCOD carries version and submitter
''' strings, an agreement, and two form layouts, FormA18 and FormA35. Each form splits into
''' exporter, invoices, goods list, importer, consignee, transport, comments and declaration parts.
''' Every class is only backing fields behind get/set properties with no checks, so consistency
''' between parts, such as a count matching its list, rests with the code that fills or reads the
''' tree. Element names come from property names, so renaming a property changes the XML. Renaming
''' CODEH does too, because its class name is the root element name, but renaming a nested
''' anonymous-type class does not.
''' </summary>
<System.SerializableAttribute(), _
System.ComponentModel.DesignerCategory("code"), _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)> _
Public Class CODEH

    ''' <summary>
    ''' Like every reference-typed member here, this stays Nothing until set. The serializer writes
    ''' no element for a Nothing child, so an unset part is left out of the output rather than
    ''' written empty.
    ''' </summary>
    Private CODExporterField As CODEHCODExporter

    Private EHField As CODEHEH

    Private CertificationEHField As CODEHCertificationEH

    ''' <summary>
    ''' Backs the id property, which the XmlAttribute marking turns into an id attribute on the
    ''' CODEH element instead of a child element. When this field is Nothing, the attribute is left
    ''' off.
    ''' </summary>
    Private idField As String

    ''' <summary>
    ''' The child elements are named CODExporter, EH and CertificationEH after these properties,
    ''' because no XmlElement attribute renames them.
    ''' </summary>
    Public Property CODExporter() As CODEHCODExporter
        Get
            Return Me.CODExporterField
        End Get
        Set(ByVal value As CODEHCODExporter)
            Me.CODExporterField = value
        End Set
    End Property

    Public Property EH() As CODEHEH
        Get
            Return Me.EHField
        End Get
        Set(ByVal value As CODEHEH)
            Me.EHField = value
        End Set
    End Property

    Public Property CertificationEH() As CODEHCertificationEH
        Get
            Return Me.CertificationEHField
        End Get
        Set(ByVal value As CODEHCertificationEH)
            Me.CertificationEHField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property id() As String
        Get
            Return Me.idField
        End Get
        Set(ByVal value As String)
            Me.idField = value
        End Set
    End Property
End Class

''' <summary>
''' Uses the same attribute set as every nested class here. SerializableAttribute allows runtime
''' serialization of the private backing fields, apart from the XML mapping.
''' DesignerCategory("code") makes Visual Studio open the class in the code editor.
''' AnonymousType:=True keeps the class name out of the XML.
''' </summary>
<System.SerializableAttribute(), _
System.ComponentModel.DesignerCategory("code"), _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class CODEHCODExporterCOD
    ''' <summary>
    ''' Held as free text. No format or allowed value is checked here, so any parsing or comparison
    ''' of versions is up to callers.
    ''' </summary>
    Private CODVerField As String
    Private CODSubmitterTypeField As String
    ''' <summary>
    ''' FormA18 and FormA35 sit beside this as separate optional members. Nothing here makes the two
    ''' forms exclusive, so if both are set, both are written side by side under this element.
    ''' </summary>
    Private AgreementField As CODEHCODExporterCODAgreement
    Private FormA18Field As CODEHCODExporterCODFormA18
    Private FormA35Field As CODEHCODExporterCODFormA35
    Private idField As String

    Public Property CODVer() As String
        Get
            Return Me.CODVerField
        End Get
        Set(ByVal value As String)
            Me.CODVerField = value
        End Set
    End Property

    Public Property CODSubmitterType() As String
        Get
            Return Me.CODSubmitterTypeField
        End Get
        Set(ByVal value As String)
            Me.CODSubmitterTypeField = value
        End Set
    End Property

    Public Property Agreement() As CODEHCODExporterCODAgreement
        Get
            Return Me.AgreementField
        End Get
        Set(ByVal value As CODEHCODExporterCODAgreement)
            Me.AgreementField = value
        End Set
    End Property

    Public Property FormA18() As CODEHCODExporterCODFormA18
        Get
            Return Me.FormA18Field
        End Get
        Set(ByVal value As CODEHCODExporterCODFormA18)
            Me.FormA18Field = value
        End Set
    End Property

    Public Property FormA35() As CODEHCODExporterCODFormA35
        Get
            Return Me.FormA35Field
        End Get
        Set(ByVal value As CODEHCODExporterCODFormA35)
            Me.FormA35Field = value
        End Set
    End Property

    ''' <summary>
    ''' Same id pattern as on the root: written as an id attribute on this element, and omitted when
    ''' Nothing.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property id() As String
        Get
            Return Me.idField
        End Get
        Set(ByVal value As String)
            Me.idField = value
        End Set
    End Property
End Class

''' <summary>
''' The fuller of the two form layouts. Compared with FormA35, its exporter adds contact fields, its
''' invoice number is a string, and its goods add an invoice ordinal, a plain value and a
''' declaration date in place of an FOB amount.
''' </summary>
<System.SerializableAttribute(), _
System.ComponentModel.DesignerCategory("code"), _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class CODEHCODExporterCODFormA18
    Private ExporterField As CODEHCODExporterCODFormA18Exporter
    Private InvoicesField As CODEHCODExporterCODFormA18Invoices
    Private GoodsListField As CODEHCODExporterCODFormA18GoodsList
    Private ImporterField As CODEHCODExporterCODFormA18Importer
    Private ConsigneeField As CODEHCODExporterCODFormA18Consignee
    Private TransportField As CODEHCODExporterCODFormA18Transport
    Private CommentsField As CODEHCODExporterCODFormA18Comments
    ''' <summary>
    ''' Its type is referenced only here; the FormA35 form keeps its own declaration type, so the
    ''' two are changed separately.
    ''' </summary>
    Private DeclarationField As CODEHCODExporterCODFormA18Declaration

    Public Property Exporter() As CODEHCODExporterCODFormA18Exporter
        Get
            Return Me.ExporterField
        End Get
        Set(ByVal value As CODEHCODExporterCODFormA18Exporter)
            Me.ExporterField = value
        End Set
    End Property

    Public Property Invoices() As CODEHCODExporterCODFormA18Invoices
        Get
            Return Me.InvoicesField
        End Get
        Set(ByVal value As CODEHCODExporterCODFormA18Invoices)
            Me.InvoicesField = value
        End Set
    End Property

    Public Property GoodsList() As CODEHCODExporterCODFormA18GoodsList
        Get
            Return Me.GoodsListField
        End Get
        Set(ByVal value As CODEHCODExporterCODFormA18GoodsList)
            Me.GoodsListField = value
        End Set
    End Property

    Public Property Importer() As CODEHCODExporterCODFormA18Importer
        Get
            Return Me.ImporterField
        End Get
        Set(ByVal value As CODEHCODExporterCODFormA18Importer)
            Me.ImporterField = value
        End Set
    End Property

    Public Property Consignee() As CODEHCODExporterCODFormA18Consignee
        Get
            Return Me.ConsigneeField
        End Get
        Set(ByVal value As CODEHCODExporterCODFormA18Consignee)
            Me.ConsigneeField = value
        End Set
    End Property

    Public Property Transport() As CODEHCODExporterCODFormA18Transport
        Get
            Return Me.TransportField
        End Get
        Set(ByVal value As CODEHCODExporterCODFormA18Transport)
            Me.TransportField = value
        End Set
    End Property

    Public Property Comments() As CODEHCODExporterCODFormA18Comments
        Get
            Return Me.CommentsField
        End Get
        Set(ByVal value As CODEHCODExporterCODFormA18Comments)
            Me.CommentsField = value
        End Set
    End Property

    Public Property Declaration() As CODEHCODExporterCODFormA18Declaration
        Get
            Return Me.DeclarationField
        End Get
        Set(ByVal value As CODEHCODExporterCODFormA18Declaration)
            Me.DeclarationField = value
        End Set
    End Property
End Class

''' <summary>
''' Seven free-text strings with no validation. Only this exporter has telephone, email and URL; the
''' FormA35 exporter stops at country, business name, address and city.
''' </summary>
<System.SerializableAttribute(), _
System.ComponentModel.DesignerCategory("code"), _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class CODEHCODExporterCODFormA18Exporter
    Private ExporterCountryField As String

    Private ExporterBusinessNameField As String

    Private ExporterAddressField As String

    Private ExporterCityField As String

    Private ExporterTelephoneField As String

    Private ExporterEmailField As String

    Private ExporterURLField As String

    Public Property ExporterCountry() As String
        Get
            Return Me.ExporterCountryField
        End Get
        Set(ByVal value As String)
            Me.ExporterCountryField = value
        End Set
    End Property

    Public Property ExporterBusinessName() As String
        Get
            Return Me.ExporterBusinessNameField
        End Get
        Set(ByVal value As String)
            Me.ExporterBusinessNameField = value
        End Set
    End Property

    Public Property ExporterAddress() As String
        Get
            Return Me.ExporterAddressField
        End Get
        Set(ByVal value As String)
            Me.ExporterAddressField = value
        End Set
    End Property

    Public Property ExporterCity() As String
        Get
            Return Me.ExporterCityField
        End Get
        Set(ByVal value As String)
            Me.ExporterCityField = value
        End Set
    End Property

    Public Property ExporterTelephone() As String
        Get
            Return Me.ExporterTelephoneField
        End Get
        Set(ByVal value As String)
            Me.ExporterTelephoneField = value
        End Set
    End Property

    Public Property ExporterEmail() As String
        Get
            Return Me.ExporterEmailField
        End Get
        Set(ByVal value As String)
            Me.ExporterEmailField = value
        End Set
    End Property

    Public Property ExporterURL() As String
        Get
            Return Me.ExporterURLField
        End Get
        Set(ByVal value As String)
            Me.ExporterURLField = value
        End Set
    End Property
End Class

''' <summary>
''' Holds a count and the invoice list as two independent members.
''' </summary>
<System.SerializableAttribute(), _
System.ComponentModel.DesignerCategory("code"), _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class CODEHCODExporterCODFormA18Invoices

    ''' <summary>
    ''' A Byte, so the count is limited to 0 through 255, and a larger number in the XML fails to
    ''' parse into it. Nothing ties it to Invoice.Length: with three Invoice entries and InvoiceQty
    ''' set to 2, both values are kept and written exactly as given.
    ''' </summary>
    Private InvoiceQtyField As Byte

    ''' <summary>
    ''' The getter hands out this same array instance, so changing an element through the property
    ''' changes this object.
    ''' </summary>
    Private InvoiceField() As CODEHCODExporterCODFormA18InvoicesInvoice

    Public Property InvoiceQty() As Byte
        Get
            Return Me.InvoiceQtyField
        End Get
        Set(ByVal value As Byte)
            Me.InvoiceQtyField = value
        End Set
    End Property

    ''' <summary>
    ''' Each array entry is written as its own Invoice element directly inside Invoices, with no
    ''' wrapper element around the list. A Nothing array writes no Invoice elements at all.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("Invoice")> _
    Public Property Invoice() As CODEHCODExporterCODFormA18InvoicesInvoice()
        Get
            Return Me.InvoiceField
        End Get
        Set(ByVal value As CODEHCODExporterCODFormA18InvoicesInvoice())
            Me.InvoiceField = value
        End Set
    End Property

End Class

''' <summary>
''' One invoice entry. The type is separate from the FormA35 invoice, whose number has a different
''' type.
''' </summary>
<System.SerializableAttribute(), _
System.ComponentModel.DesignerCategory("code"), _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class CODEHCODExporterCODFormA18InvoicesInvoice

    ''' <summary>
    ''' A Byte ordinal from 0 to 255. Nothing checks that ordinals are unique or sequential across
    ''' the Invoice array.
    ''' </summary>
    Private InvoiceOrderNoField As Byte

    ''' <summary>
    ''' A string in this form, so numbers containing letters or separators are accepted as they are.
    ''' </summary>
    Private InvoiceNoField As String

    ''' <summary>
    ''' DateTime is a value type, so it is always serialized. An invoice built without a date is
    ''' written with DateTime.MinValue rather than left out. The field is System.DateTime and the
    ''' property is Date, which are the same type in Visual Basic.
    ''' </summary>
    Private InvoiceDateField As System.DateTime

    Public Property InvoiceOrderNo() As Byte
        Get
            Return Me.InvoiceOrderNoField
        End Get
        Set(ByVal value As Byte)
            Me.InvoiceOrderNoField = value
        End Set
    End Property

    Public Property InvoiceNo() As String
        Get
            Return Me.InvoiceNoField
        End Get
        Set(ByVal value As String)
            Me.InvoiceNoField = value
        End Set
    End Property

    ''' <summary>
    ''' No DataType is given, so the value is written as a full xs:dateTime that includes a time
    ''' part, not a bare date.
    ''' </summary>
    Public Property InvoiceDate() As Date
        Get
            Return Me.InvoiceDateField
        End Get
        Set(ByVal value As Date)
            Me.InvoiceDateField = value
        End Set
    End Property
End Class

''' <summary>
''' Same count-plus-list shape as the invoices, with its own unrelated count.
''' </summary>
<System.SerializableAttribute(), _
System.ComponentModel.DesignerCategory("code"), _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class CODEHCODExporterCODFormA18GoodsList

    ''' <summary>
    ''' Same rule as InvoiceQty: a Byte count from 0 to 255, kept separate from Goods.Length and
    ''' never checked against it.
    ''' </summary>
    Private GoodsQtyField As Byte

    Private GoodsField() As CODEHCODExporterCODFormA18GoodsListGoods

    Public Property GoodsQty() As Byte
        Get
            Return Me.GoodsQtyField
        End Get
        Set(ByVal value As Byte)
            Me.GoodsQtyField = value
        End Set
    End Property

    ''' <summary>
    ''' Repeated Goods elements sit directly under GoodsList. On reading, the serializer collects
    ''' them into this array in document order.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("Goods")> _
    Public Property Goods() As CODEHCODExporterCODFormA18GoodsListGoods()
        Get
            Return Me.GoodsField
        End Get
        Set(ByVal value As CODEHCODExporterCODFormA18GoodsListGoods())
            Me.GoodsField = value
        End Set
    End Property
End Class

<System.SerializableAttribute(), _
System.ComponentModel.DesignerCategory("code"), _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class CODEHCODExporterCODFormA18GoodsListGoods

    ''' <summary>
    ''' A Byte ordinal for this line, from 0 to 255. Uniqueness within the list is not enforced.
    ''' </summary>
    Private GoodsOrderNoField As Byte

    ''' <summary>
    ''' Held as a plain Byte. No code here relates it to the InvoiceOrderNo values in Invoices, so a
    ''' goods line can carry an ordinal that no invoice has.
    ''' </summary>
    Private GoodsInvoiceOrderNoField As Byte

    Private GoodsItemCodeField As String

    Private GoodsItemNameField As String

    ''' <summary>
    ''' Decimal keeps exact base-ten values, so 12.5 stays 12.5, and XmlSerializer writes it with a
    ''' dot separator whatever the machine culture. Its unit is the separate GoodsItemMeasureUnit
    ''' string, which nothing here interprets or converts.
    ''' </summary>
    Private GoodsItemWeightAmountField As Decimal

    Private GoodsItemMeasureUnitField As String

    ''' <summary>
    ''' A value type with no matching Specified member, so an unset value is written as 0 rather
    ''' than omitted. That makes "not given" and "zero" look the same to a reader of the XML.
    ''' </summary>
    Private GoodsItemValueField As Decimal

    ''' <summary>
    ''' Free text; no set of allowed values is checked here.
    ''' </summary>
    Private GoodsItemOriginRulesField As String

    ''' <summary>
    ''' Behaves like InvoiceDate: it is always written, and is DateTime.MinValue when never set. The
    ''' FormA35 goods have no such field.
    ''' </summary>
    Private GoodsDeclarationDateField As System.DateTime

    Public Property GoodsOrderNo() As Byte
        Get
            Return Me.GoodsOrderNoField
        End Get
        Set(ByVal value As Byte)
            Me.GoodsOrderNoField = value
        End Set
    End Property

    Public Property GoodsInvoiceOrderNo() As Byte
        Get
            Return Me.GoodsInvoiceOrderNoField
        End Get
        Set(ByVal value As Byte)
            Me.GoodsInvoiceOrderNoField = value
        End Set
    End Property

    Public Property GoodsItemCode() As String
        Get
            Return Me.GoodsItemCodeField
        End Get
        Set(ByVal value As String)
            Me.GoodsItemCodeField = value
        End Set
    End Property

    Public Property GoodsItemName() As String
        Get
            Return Me.GoodsItemNameField
        End Get
        Set(ByVal value As String)
            Me.GoodsItemNameField = value
        End Set
    End Property

    Public Property GoodsItemWeightAmount() As Decimal
        Get
            Return Me.GoodsItemWeightAmountField
        End Get
        Set(ByVal value As Decimal)
            Me.GoodsItemWeightAmountField = value
        End Set
    End Property

    Public Property GoodsItemMeasureUnit() As String
        Get
            Return Me.GoodsItemMeasureUnitField
        End Get
        Set(ByVal value As String)
            Me.GoodsItemMeasureUnitField = value
        End Set
    End Property

    Public Property GoodsItemValue() As Decimal
        Get
            Return Me.GoodsItemValueField
        End Get
        Set(ByVal value As Decimal)
            Me.GoodsItemValueField = value
        End Set
    End Property

    Public Property GoodsItemOriginRules() As String
        Get
            Return Me.GoodsItemOriginRulesField
        End Get
        Set(ByVal value As String)
            Me.GoodsItemOriginRulesField = value
        End Set
    End Property

    Public Property GoodsDeclarationDate() As Date
        Get
            Return Me.GoodsDeclarationDateField
        End Get
        Set(ByVal value As Date)
            Me.GoodsDeclarationDateField = value
        End Set
    End Property
End Class

''' <summary>
''' Four plain strings. The FormA35 importer has the same shape but is a separate class, so a change
''' to one does not carry over to the other.
''' </summary>
<System.SerializableAttribute(), _
System.ComponentModel.DesignerCategory("code"), _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class CODEHCODExporterCODFormA18Importer
    Private ImporterCountryField As String
    Private ImporterBusinessNameField As String
    Private ImporterAddressField As String
    Private ImporterCityField As String

    Public Property ImporterCountry() As String
        Get
            Return Me.ImporterCountryField
        End Get
        Set(ByVal value As String)
            Me.ImporterCountryField = value
        End Set
    End Property

    Public Property ImporterBusinessName() As String
        Get
            Return Me.ImporterBusinessNameField
        End Get
        Set(ByVal value As String)
            Me.ImporterBusinessNameField = value
        End Set
    End Property

    Public Property ImporterAddress() As String
        Get
            Return Me.ImporterAddressField
        End Get
        Set(ByVal value As String)
            Me.ImporterAddressField = value
        End Set
    End Property

    Public Property ImporterCity() As String
        Get
            Return Me.ImporterCityField
        End Get
        Set(ByVal value As String)
            Me.ImporterCityField = value
        End Set
    End Property
End Class

''' <summary>
''' Same four-string shape as the importer, under its own element names. Each string left Nothing is
''' dropped from the output.
''' </summary>
<System.SerializableAttribute(), _
System.ComponentModel.DesignerCategory("code"), _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class CODEHCODExporterCODFormA18Consignee

    Private ConsigneeCountryField As String

    Private ConsigneeBusinessNameField As String

    Private ConsigneeAddressField As String

    Private ConsigneeCityField As String

    Public Property ConsigneeCountry() As String
        Get
            Return Me.ConsigneeCountryField
        End Get
        Set(ByVal value As String)
            Me.ConsigneeCountryField = value
        End Set
    End Property

    Public Property ConsigneeBusinessName() As String
        Get
            Return Me.ConsigneeBusinessNameField
        End Get
        Set(ByVal value As String)
            Me.ConsigneeBusinessNameField = value
        End Set
    End Property

    Public Property ConsigneeAddress() As String
        Get
            Return Me.ConsigneeAddressField
        End Get
        Set(ByVal value As String)
            Me.ConsigneeAddressField = value
        End Set
    End Property

    Public Property ConsigneeCity() As String
        Get
            Return Me.ConsigneeCityField
        End Get
        Set(ByVal value As String)
            Me.ConsigneeCityField = value
        End Set
    End Property

End Class

''' <summary>
''' Three strings. The destination country is stored apart from ImporterCountry and
''' ConsigneeCountry, and nothing here compares them.
''' </summary>
<System.SerializableAttribute(), _
System.ComponentModel.DesignerCategory("code"), _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class CODEHCODExporterCODFormA18Transport

    Private TransportPortOfLoadingField As String

    Private TransportMeansField As String

    Private TransportCountryDestinationField As String

    Public Property TransportPortOfLoading() As String
        Get
            Return Me.TransportPortOfLoadingField
        End Get
        Set(ByVal value As String)
            Me.TransportPortOfLoadingField = value
        End Set
    End Property

    Public Property TransportMeans() As String
        Get
            Return Me.TransportMeansField
        End Get
        Set(ByVal value As String)
            Me.TransportMeansField = value
        End Set
    End Property

    Public Property TransportCountryDestination() As String
        Get
            Return Me.TransportCountryDestinationField
        End Get
        Set(ByVal value As String)
            Me.TransportCountryDestinationField = value
        End Set
    End Property
End Class

''' <summary>
''' Mixes typed strings, an untyped member and a nested third-party comments object under one
''' Comments element.
''' </summary>
<System.SerializableAttribute(), _
System.ComponentModel.DesignerCategory("code"), _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class CODEHCODExporterCODFormA18Comments

    Private GeneralCommentsField As String

    ''' <summary>
    ''' Typed as Object, so the serializer has no fixed type for this content. A value read back
    ''' must be inspected at run time before use. Assigning an instance of a class the serializer
    ''' was not told about makes serialization fail.
    ''' </summary>
    Private PACCommentsField As Object

    Private ThirdOpCommentsField As CODEHCODExporterCODFormA18CommentsThirdOpComments

    ''' <summary>
    ''' A plain string with no format check. Nothing in these classes links it to the Decimal
    ''' amounts, which carry no currency of their own.
    ''' </summary>
    Private LocalCurrencyField As String

    Public Property GeneralComments() As String
        Get
            Return Me.GeneralCommentsField
        End Get
        Set(ByVal value As String)
            Me.GeneralCommentsField = value
        End Set
    End Property

    Public Property PACComments() As Object
        Get
            Return Me.PACCommentsField
        End Get
        Set(ByVal value As Object)
            Me.PACCommentsField = value
        End Set
    End Property

    Public Property ThirdOpComments() As CODEHCODExporterCODFormA18CommentsThirdOpComments
        Get
            Return Me.ThirdOpCommentsField
        End Get
        Set(ByVal value As CODEHCODExporterCODFormA18CommentsThirdOpComments)
            Me.ThirdOpCommentsField = value
        End Set
    End Property

    Public Property LocalCurrency() As String
        Get
            Return Me.LocalCurrencyField
        End Get
        Set(ByVal value As String)
            Me.LocalCurrencyField = value
        End Set
    End Property
End Class

''' <summary>
''' Mirrors FormA18 property for property, but through its own set of classes. That lets the two
''' forms differ in fields and types, and means each must be edited separately.
''' </summary>
<System.SerializableAttribute(), _
System.ComponentModel.DesignerCategory("code"), _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class CODEHCODExporterCODFormA35
    Private ExporterField As CODEHCODExporterCODFormA35Exporter
    Private InvoicesField As CODEHCODExporterCODFormA35Invoices
    Private GoodsListField As CODEHCODExporterCODFormA35GoodsList
    Private ImporterField As CODEHCODExporterCODFormA35Importer
    Private ConsigneeField As CODEHCODExporterCODFormA35Consignee
    Private TransportField As CODEHCODExporterCODFormA35Transport
    Private CommentsField As CODEHCODExporterCODFormA35Comments

    Private DeclarationField As CODEHCODExporterCODFormA35Declaration

    Public Property Exporter() As CODEHCODExporterCODFormA35Exporter
        Get
            Return Me.ExporterField
        End Get
        Set(ByVal value As CODEHCODExporterCODFormA35Exporter)
            Me.ExporterField = value
        End Set
    End Property

    Public Property Invoices() As CODEHCODExporterCODFormA35Invoices
        Get
            Return Me.InvoicesField
        End Get
        Set(ByVal value As CODEHCODExporterCODFormA35Invoices)
            Me.InvoicesField = value
        End Set
    End Property

    Public Property GoodsList() As CODEHCODExporterCODFormA35GoodsList
        Get
            Return Me.GoodsListField
        End Get
        Set(ByVal value As CODEHCODExporterCODFormA35GoodsList)
            Me.GoodsListField = value
        End Set
    End Property

    Public Property Importer() As CODEHCODExporterCODFormA35Importer
        Get
            Return Me.ImporterField
        End Get
        Set(ByVal value As CODEHCODExporterCODFormA35Importer)
            Me.ImporterField = value
        End Set
    End Property

    Public Property Consignee() As CODEHCODExporterCODFormA35Consignee
        Get
            Return Me.ConsigneeField
        End Get
        Set(ByVal value As CODEHCODExporterCODFormA35Consignee)
            Me.ConsigneeField = value
        End Set
    End Property

    Public Property Transport() As CODEHCODExporterCODFormA35Transport
        Get
            Return Me.TransportField
        End Get
        Set(ByVal value As CODEHCODExporterCODFormA35Transport)
            Me.TransportField = value
        End Set
    End Property

    Public Property Comments() As CODEHCODExporterCODFormA35Comments
        Get
            Return Me.CommentsField
        End Get
        Set(ByVal value As CODEHCODExporterCODFormA35Comments)
            Me.CommentsField = value
        End Set
    End Property

    Public Property Declaration() As CODEHCODExporterCODFormA35Declaration
        Get
            Return Me.DeclarationField
        End Get
        Set(ByVal value As CODEHCODExporterCODFormA35Declaration)
            Me.DeclarationField = value
        End Set
    End Property
End Class

''' <summary>
''' Only the four core exporter strings, all free text. Any value left Nothing is omitted when
''' written.
''' </summary>
<System.SerializableAttribute(), _
System.ComponentModel.DesignerCategory("code"), _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class CODEHCODExporterCODFormA35Exporter

    Private ExporterCountryField As String

    Private ExporterBusinessNameField As String

    Private ExporterAddressField As String

    Private ExporterCityField As String

    Public Property ExporterCountry() As String
        Get
            Return Me.ExporterCountryField
        End Get
        Set(ByVal value As String)
            Me.ExporterCountryField = value
        End Set
    End Property

    Public Property ExporterBusinessName() As String
        Get
            Return Me.ExporterBusinessNameField
        End Get
        Set(ByVal value As String)
            Me.ExporterBusinessNameField = value
        End Set
    End Property

    Public Property ExporterAddress() As String
        Get
            Return Me.ExporterAddressField
        End Get
        Set(ByVal value As String)
            Me.ExporterAddressField = value
        End Set
    End Property

    Public Property ExporterCity() As String
        Get
            Return Me.ExporterCityField
        End Get
        Set(ByVal value As String)
            Me.ExporterCityField = value
        End Set
    End Property
End Class

''' <summary>
''' The FormA35 invoice entry, holding the same three members as the FormA18 one, but with a numeric
''' invoice number.
''' </summary>
<System.SerializableAttribute(), _
System.ComponentModel.DesignerCategory("code"), _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class CODEHCODExporterCODFormA35InvoicesInvoice

    Private InvoiceOrderNoField As Byte

    ''' <summary>
    ''' UInt16, so the invoice number must be a whole number from 0 to 65535. A value of 12345 fits,
    ''' while 70000 or A-17 fails to parse when the XML is read. Moving a FormA18 string number into
    ''' this field needs an explicit conversion.
    ''' </summary>
    Private InvoiceNoField As UInt16

    Private InvoiceDateField As System.DateTime

    Public Property InvoiceOrderNo() As Byte
        Get
            Return Me.InvoiceOrderNoField
        End Get
        Set(ByVal value As Byte)
            Me.InvoiceOrderNoField = value
        End Set
    End Property

    Public Property InvoiceNo() As UInt16
        Get
            Return Me.InvoiceNoField
        End Get
        Set(ByVal value As UInt16)
            Me.InvoiceNoField = value
        End Set
    End Property

    ''' <summary>
    ''' Same DateTime handling as the FormA18 invoice date: always written, and DateTime.MinValue
    ''' when unset.
    ''' </summary>
    Public Property InvoiceDate() As Date
        Get
            Return Me.InvoiceDateField
        End Get
        Set(ByVal value As Date)
            Me.InvoiceDateField = value
        End Set
    End Property
End Class

''' <summary>
''' Same count-plus-list arrangement as the FormA18 goods list, but over its own goods type.
''' </summary>
<System.SerializableAttribute(), _
System.ComponentModel.DesignerCategory("code"), _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class CODEHCODExporterCODFormA35GoodsList
    ''' <summary>
    ''' A Byte count from 0 to 255, and nothing here keeps it in step with Goods.Length.
    ''' </summary>
    Private GoodsQtyField As Byte
    Private GoodsField() As CODEHCODExporterCODFormA35GoodsListGoods

    Public Property GoodsQty() As Byte
        Get
            Return Me.GoodsQtyField
        End Get
        Set(ByVal value As Byte)
            Me.GoodsQtyField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute("Goods")> _
    Public Property Goods() As CODEHCODExporterCODFormA35GoodsListGoods()
        Get
            Return Me.GoodsField
        End Get
        Set(ByVal value As CODEHCODExporterCODFormA35GoodsListGoods())
            Me.GoodsField = value
        End Set
    End Property
End Class

''' <summary>
''' Goods line for FormA35. It has no invoice ordinal and no declaration date, so goods cannot point
''' at a particular invoice here.
''' </summary>
<System.SerializableAttribute(), _
System.ComponentModel.DesignerCategory("code"), _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class CODEHCODExporterCODFormA35GoodsListGoods

    Private GoodsOrderNoField As Byte

    Private GoodsItemCodeField As String

    Private GoodsItemNameField As String

    Private GoodsItemWeightAmountField As Decimal

    Private GoodsItemMeasureUnitField As String

    ''' <summary>
    ''' An FOB amount in place of FormA18's GoodsItemValue. As a Decimal value type it is always
    ''' written, as 0 when unset.
    ''' </summary>
    Private GoodsItemFOBField As Decimal

    Private GoodsItemOriginRulesField As String

    Public Property GoodsOrderNo() As Byte
        Get
            Return Me.GoodsOrderNoField
        End Get
        Set(ByVal value As Byte)
            Me.GoodsOrderNoField = value
        End Set
    End Property

    Public Property GoodsItemCode() As String
        Get
            Return Me.GoodsItemCodeField
        End Get
        Set(ByVal value As String)
            Me.GoodsItemCodeField = value
        End Set
    End Property

    Public Property GoodsItemName() As String
        Get
            Return Me.GoodsItemNameField
        End Get
        Set(ByVal value As String)
            Me.GoodsItemNameField = value
        End Set
    End Property

    Public Property GoodsItemWeightAmount() As Decimal
        Get
            Return Me.GoodsItemWeightAmountField
        End Get
        Set(ByVal value As Decimal)
            Me.GoodsItemWeightAmountField = value
        End Set
    End Property

    Public Property GoodsItemMeasureUnit() As String
        Get
            Return Me.GoodsItemMeasureUnitField
        End Get
        Set(ByVal value As String)
            Me.GoodsItemMeasureUnitField = value
        End Set
    End Property

    Public Property GoodsItemFOB() As Decimal
        Get
            Return Me.GoodsItemFOBField
        End Get
        Set(ByVal value As Decimal)
            Me.GoodsItemFOBField = value
        End Set
    End Property

    Public Property GoodsItemOriginRules() As String
        Get
            Return Me.GoodsItemOriginRulesField
        End Get
        Set(ByVal value As String)
            Me.GoodsItemOriginRulesField = value
        End Set
    End Property
End Class

''' <summary>
''' Same four-string importer shape as in FormA18, kept as its own class.
''' </summary>
<System.SerializableAttribute(), _
System.ComponentModel.DesignerCategory("code"), _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class CODEHCODExporterCODFormA35Importer

    Private ImporterCountryField As String

    Private ImporterBusinessNameField As String

    Private ImporterAddressField As String

    Private ImporterCityField As String

    Public Property ImporterCountry() As String
        Get
            Return Me.ImporterCountryField
        End Get
        Set(ByVal value As String)
            Me.ImporterCountryField = value
        End Set
    End Property

    Public Property ImporterBusinessName() As String
        Get
            Return Me.ImporterBusinessNameField
        End Get
        Set(ByVal value As String)
            Me.ImporterBusinessNameField = value
        End Set
    End Property

    Public Property ImporterAddress() As String
        Get
            Return Me.ImporterAddressField
        End Get
        Set(ByVal value As String)
            Me.ImporterAddressField = value
        End Set
    End Property

    Public Property ImporterCity() As String
        Get
            Return Me.ImporterCityField
        End Get
        Set(ByVal value As String)
            Me.ImporterCityField = value
        End Set
    End Property
End Class

''' <summary>
''' Three free-text transport strings, with no cross-check against the importer or consignee
''' country.
''' </summary>
<System.SerializableAttribute(), _
System.ComponentModel.DesignerCategory("code"), _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class CODEHCODExporterCODFormA35Transport

    Private TransportPortOfLoadingField As String

    Private TransportMeansField As String

    Private TransportCountryDestinationField As String

    Public Property TransportPortOfLoading() As String
        Get
            Return Me.TransportPortOfLoadingField
        End Get
        Set(ByVal value As String)
            Me.TransportPortOfLoadingField = value
        End Set
    End Property

    Public Property TransportMeans() As String
        Get
            Return Me.TransportMeansField
        End Get
        Set(ByVal value As String)
            Me.TransportMeansField = value
        End Set
    End Property

    Public Property TransportCountryDestination() As String
        Get
            Return Me.TransportCountryDestinationField
        End Get
        Set(ByVal value As String)
            Me.TransportCountryDestinationField = value
        End Set
    End Property
End Class
