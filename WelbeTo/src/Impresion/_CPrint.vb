' Declares a COM interface that managed code calls through fixed dispatch IDs. Callers call Init
' with a connection string, set the page range and cover-page count through the write-only
' properties, then call the two print functions and finally Finalize. Each print function returns
' a BSTR, which PrintPDF in this document parses as JSON.
Imports WelbeTo
#Region "Referencias de Microsoft.NET"
Imports System.Runtime.InteropServices
#End Region
Namespace Global.Impresion
<Global.System.Runtime.InteropServices.ComImport()> _
<Global.System.Runtime.InteropServices.GuidAttribute("826EED42-4EBC-4860-83C9-DE3E37FA4EFB")> _
<Global.System.Runtime.InteropServices.TypeIdentifierAttribute()> _
Public Interface _CPrint

    ''' <summary>
    ''' The connection string is marshalled as a BSTR in both directions because of ByRef with In
    ''' and Out, so the callee may overwrite the caller's variable.
    ''' </summary>
    <DispIdAttribute(1610809352)> _
    Function Init(<[In](), Out(), MarshalAs(UnmanagedType.BStr)> ByRef ConectionString As String) As Boolean

    <DispIdAttribute(1610809354)> _
    Function Finalize() As Boolean

    <DispIdAttribute(1610809356)> _
    Function PrintPDFCaratula() As <MarshalAs(UnmanagedType.BStr)> String

    <DispIdAttribute(1610809357)> _
    Function PrintPDFSubItems() As <MarshalAs(UnmanagedType.BStr)> String

    <DispIdAttribute(1745027075)> _
    WriteOnly Property SetHojaDesde() As Short

    <DispIdAttribute(1745027074)> _
    WriteOnly Property SetHojaHasta() As Short

    <DispIdAttribute(1745027072)> _
    WriteOnly Property SetCaratulaHojas() As Short
End Interface
End Namespace
