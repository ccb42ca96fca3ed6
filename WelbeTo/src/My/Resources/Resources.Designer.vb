Namespace My.Resources
    
    '''<summary>
    '''  Clase de recurso fuertemente tipado, para buscar cadenas traducidas, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "16.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Private resourceCulture As Global.System.Globalization.CultureInfo
        
        '''<summary>
        '''  Devuelve la instancia de ResourceManager almacenada en caché utilizada por esta clase.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("WelbeTo.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Reemplaza la propiedad CurrentUICulture del subproceso actual para todas las
        '''  búsquedas de recursos mediante esta clase de recurso fuertemente tipado.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property adb() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("adb", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property AdbWinApi() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("AdbWinApi", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property AdbWinUsbApi() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("AdbWinUsbApi", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property animated() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("animated", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property Arancel() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("Arancel", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property AutoUpdater_NET() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("AutoUpdater_NET", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property avcodec_58() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("avcodec_58", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property avformat_58() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("avformat_58", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property avutil_56() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("avutil_56", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property DeclaracionEstadoInvalido() As String
            Get
                Return ResourceManager.GetString("DeclaracionEstadoInvalido", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DeclaracionEstadoValido() As String
            Get
                Return ResourceManager.GetString("DeclaracionEstadoValido", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DeclaracionSinItems() As String
            Get
                Return ResourceManager.GetString("DeclaracionSinItems", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property esdclmt() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("esdclmt", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property FileAutoLogin() As String
            Get
                Return ResourceManager.GetString("FileAutoLogin", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FileAutoLoginDDT() As String
            Get
                Return ResourceManager.GetString("FileAutoLoginDDT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FileReflex() As String
            Get
                Return ResourceManager.GetString("FileReflex", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FileSolvelixPerfiles() As String
            Get
                Return ResourceManager.GetString("FileSolvelixPerfiles", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FolderSolvelix() As String
            Get
                Return ResourceManager.GetString("FolderSolvelix", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property generalException() As String
            Get
                Return ResourceManager.GetString("generalException", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property GetKITID() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("GetKITID", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property Impresion() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("Impresion", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property maxvalueError() As String
            Get
                Return ResourceManager.GetString("maxvalueError", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property minvalueError() As String
            Get
                Return ResourceManager.GetString("minvalueError", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property onlyIntegers() As String
            Get
                Return ResourceManager.GetString("onlyIntegers", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property pdfexpt() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("pdfexpt", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property regexError() As String
            Get
                Return ResourceManager.GetString("regexError", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property RegWelbeTo() As String
            Get
                Return ResourceManager.GetString("RegWelbeTo", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property RegKitMariax64() As String
            Get
                Return ResourceManager.GetString("RegKitMariax64", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property RegKitMariax86() As String
            Get
                Return ResourceManager.GetString("RegKitMariax86", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property RegLoginData() As String
            Get
                Return ResourceManager.GetString("RegLoginData", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property RegPDFCreator() As String
            Get
                Return ResourceManager.GetString("RegPDFCreator", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property RegSolvelix() As String
            Get
                Return ResourceManager.GetString("RegSolvelix", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property RegVPNx64() As String
            Get
                Return ResourceManager.GetString("RegVPNx64", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property RegVPNx86() As String
            Get
                Return ResourceManager.GetString("RegVPNx86", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property required() As String
            Get
                Return ResourceManager.GetString("required", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property requiredListItem() As String
            Get
                Return ResourceManager.GetString("requiredListItem", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SolvelixAppName() As String
            Get
                Return ResourceManager.GetString("SolvelixAppName", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property scrcpy() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("scrcpy", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property scrcpy_server() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("scrcpy_server", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property SDL2() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("SDL2", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property swresample_3() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("swresample_3", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property swscale_5() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("swscale_5", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property typeCastError() As String
            Get
                Return ResourceManager.GetString("typeCastError", resourceCulture)
            End Get
        End Property
        Friend ReadOnly Property ViewProcess_DateFormat() As String
            Get
                Return ResourceManager.GetString("ViewProcess_DateFormat", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property url() As String
            Get
                Return ResourceManager.GetString("url", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property defaultPort() As String
            Get
                Return ResourceManager.GetString("defaultPort", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property puerto_webapi() As String
            Get
                Return ResourceManager.GetString("puerto_webapi", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property default_name() As String
            Get
                Return ResourceManager.GetString("default_name", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property default_template() As String
            Get
                Return ResourceManager.GetString("default_template", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property json_content_type() As String
            Get
                Return ResourceManager.GetString("json_content_type", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Ninguno() As String
            Get
                Return ResourceManager.GetString("Ninguno", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ListaNumeros() As String
            Get
                Return ResourceManager.GetString("ListaNumeros", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property eSoloNumeros() As String
            Get
                Return ResourceManager.GetString("eSoloNumeros", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property NumberSimple() As String
            Get
                Return ResourceManager.GetString("NumberSimple", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Horario() As String
            Get
                Return ResourceManager.GetString("Horario", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DiaDelMes() As String
            Get
                Return ResourceManager.GetString("DiaDelMes", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property txtB() As String
            Get
                Return ResourceManager.GetString("txtB", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property clave() As String
            Get
                Return ResourceManager.GetString("clave", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CuitAConectar() As String
            Get
                Return ResourceManager.GetString("CuitAConectar", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Cuit_error() As String
            Get
                Return ResourceManager.GetString("Cuit_error", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _ARCA_Cuit() As String
            Get
                Return ResourceManager.GetString("_ARCA_Cuit", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CuitImportadorDefault() As String
            Get
                Return ResourceManager.GetString("CuitImportadorDefault", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CuitIncorrecto() As String
            Get
                Return ResourceManager.GetString("CuitIncorrecto", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PanelTitle_1_5() As String
            Get
                Return ResourceManager.GetString("PanelTitle_1_5", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property lblFormTitle() As String
            Get
                Return ResourceManager.GetString("lblFormTitle", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Errores() As String
            Get
                Return ResourceManager.GetString("Errores", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property btnExit_1_4() As String
            Get
                Return ResourceManager.GetString("btnExit_1_4", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property X_Out() As String
            Get
                Return ResourceManager.GetString("X_Out", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property txtInformation() As String
            Get
                Return ResourceManager.GetString("txtInformation", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ShowInfo_Icon() As String
            Get
                Return ResourceManager.GetString("ShowInfo_Icon", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property show_info() As String
            Get
                Return ResourceManager.GetString("show_info", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property h0000() As String
            Get
                Return ResourceManager.GetString("h0000", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property h0030() As String
            Get
                Return ResourceManager.GetString("h0030", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property h0100() As String
            Get
                Return ResourceManager.GetString("h0100", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property h0130() As String
            Get
                Return ResourceManager.GetString("h0130", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property h0200() As String
            Get
                Return ResourceManager.GetString("h0200", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property h0230() As String
            Get
                Return ResourceManager.GetString("h0230", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property h0300() As String
            Get
                Return ResourceManager.GetString("h0300", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property h0330() As String
            Get
                Return ResourceManager.GetString("h0330", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property h0400() As String
            Get
                Return ResourceManager.GetString("h0400", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property h0430() As String
            Get
                Return ResourceManager.GetString("h0430", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property h0500() As String
            Get
                Return ResourceManager.GetString("h0500", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property h0530() As String
            Get
                Return ResourceManager.GetString("h0530", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property h0600() As String
            Get
                Return ResourceManager.GetString("h0600", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property h0630() As String
            Get
                Return ResourceManager.GetString("h0630", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property h0700() As String
            Get
                Return ResourceManager.GetString("h0700", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property h0730() As String
            Get
                Return ResourceManager.GetString("h0730", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property h0800() As String
            Get
                Return ResourceManager.GetString("h0800", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property h0830() As String
            Get
                Return ResourceManager.GetString("h0830", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property h0900() As String
            Get
                Return ResourceManager.GetString("h0900", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property h0930() As String
            Get
                Return ResourceManager.GetString("h0930", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property h1000() As String
            Get
                Return ResourceManager.GetString("h1000", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property h1030() As String
            Get
                Return ResourceManager.GetString("h1030", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property h1100() As String
            Get
                Return ResourceManager.GetString("h1100", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property h1130() As String
            Get
                Return ResourceManager.GetString("h1130", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property d1() As String
            Get
                Return ResourceManager.GetString("d1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property d2() As String
            Get
                Return ResourceManager.GetString("d2", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property d3() As String
            Get
                Return ResourceManager.GetString("d3", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property d4() As String
            Get
                Return ResourceManager.GetString("d4", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property d5() As String
            Get
                Return ResourceManager.GetString("d5", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property d6() As String
            Get
                Return ResourceManager.GetString("d6", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property d7() As String
            Get
                Return ResourceManager.GetString("d7", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property d8() As String
            Get
                Return ResourceManager.GetString("d8", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property d9() As String
            Get
                Return ResourceManager.GetString("d9", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property d10() As String
            Get
                Return ResourceManager.GetString("d10", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property d11() As String
            Get
                Return ResourceManager.GetString("d11", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property d12() As String
            Get
                Return ResourceManager.GetString("d12", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property d13() As String
            Get
                Return ResourceManager.GetString("d13", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property d14() As String
            Get
                Return ResourceManager.GetString("d14", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property d15() As String
            Get
                Return ResourceManager.GetString("d15", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property d16() As String
            Get
                Return ResourceManager.GetString("d16", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property d17() As String
            Get
                Return ResourceManager.GetString("d17", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property d18() As String
            Get
                Return ResourceManager.GetString("d18", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property d19() As String
            Get
                Return ResourceManager.GetString("d19", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property d20() As String
            Get
                Return ResourceManager.GetString("d20", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property d21() As String
            Get
                Return ResourceManager.GetString("d21", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property d22() As String
            Get
                Return ResourceManager.GetString("d22", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property d23() As String
            Get
                Return ResourceManager.GetString("d23", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property d24() As String
            Get
                Return ResourceManager.GetString("d24", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property d25() As String
            Get
                Return ResourceManager.GetString("d25", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property d26() As String
            Get
                Return ResourceManager.GetString("d26", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property d27() As String
            Get
                Return ResourceManager.GetString("d27", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property d28() As String
            Get
                Return ResourceManager.GetString("d28", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property d29() As String
            Get
                Return ResourceManager.GetString("d29", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property d30() As String
            Get
                Return ResourceManager.GetString("d30", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property d31() As String
            Get
                Return ResourceManager.GetString("d31", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0__1() As String
            Get
                Return ResourceManager.GetString("_0__1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Aceptar() As String
            Get
                Return ResourceManager.GetString("Aceptar", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property actualizado() As String
            Get
                Return ResourceManager.GetString("actualizado", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property addbultoaduana() As String
            Get
                Return ResourceManager.GetString("addbultoaduana", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property addbultodeposito() As String
            Get
                Return ResourceManager.GetString("addbultodeposito", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property addbultoestado() As String
            Get
                Return ResourceManager.GetString("addbultoestado", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property addbultofecha() As String
            Get
                Return ResourceManager.GetString("addbultofecha", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AeropuertoOperadoCodigo() As String
            Get
                Return ResourceManager.GetString("AeropuertoOperadoCodigo", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property aguadilla() As String
            Get
                Return ResourceManager.GetString("aguadilla", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property arial() As String
            Get
                Return ResourceManager.GetString("arial", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AuthorAddress() As String
            Get
                Return ResourceManager.GetString("AuthorAddress", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AVC() As String
            Get
                Return ResourceManager.GetString("AVC", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AvisoDeCarga() As String
            Get
                Return ResourceManager.GetString("AvisoDeCarga", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property btnAceptar() As String
            Get
                Return ResourceManager.GetString("btnAceptar", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property btnCSV() As String
            Get
                Return ResourceManager.GetString("btnCSV", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property btnIDDT() As String
            Get
                Return ResourceManager.GetString("btnIDDT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property btnStop() As String
            Get
                Return ResourceManager.GetString("btnStop", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property btupdate() As String
            Get
                Return ResourceManager.GetString("btupdate", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property bultoerror() As String
            Get
                Return ResourceManager.GetString("bultoerror", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property bultomani() As String
            Get
                Return ResourceManager.GetString("bultomani", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property bultosaduaccod() As String
            Get
                Return ResourceManager.GetString("bultosaduaccod", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property bultosnro() As String
            Get
                Return ResourceManager.GetString("bultosnro", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CalleRe() As String
            Get
                Return ResourceManager.GetString("CalleRe", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property caption() As String
            Get
                Return ResourceManager.GetString("caption", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property cboAduana() As String
            Get
                Return ResourceManager.GetString("cboAduana", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property codigotarifa() As String
            Get
                Return ResourceManager.GetString("codigotarifa", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Comma() As String
            Get
                Return ResourceManager.GetString("Comma", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property commit() As String
            Get
                Return ResourceManager.GetString("commit", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ConsDTCB() As String
            Get
                Return ResourceManager.GetString("ConsDTCB", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ConsDTCobli() As String
            Get
                Return ResourceManager.GetString("ConsDTCobli", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ConsultaExitosa() As String
            Get
                Return ResourceManager.GetString("ConsultaExitosa", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ConsultaExitosaAVC() As String
            Get
                Return ResourceManager.GetString("ConsultaExitosaAVC", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property cpaise() As String
            Get
                Return ResourceManager.GetString("cpaise", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DateFormat() As String
            Get
                Return ResourceManager.GetString("DateFormat", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property dategmt() As String
            Get
                Return ResourceManager.GetString("dategmt", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property descripciontarifa() As String
            Get
                Return ResourceManager.GetString("descripciontarifa", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Desp() As String
            Get
                Return ResourceManager.GetString("Desp", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property detener() As String
            Get
                Return ResourceManager.GetString("detener", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DineroPuestoGanado() As String
            Get
                Return ResourceManager.GetString("DineroPuestoGanado", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DslDom() As String
            Get
                Return ResourceManager.GetString("DslDom", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DslDom2() As String
            Get
                Return ResourceManager.GetString("DslDom2", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DslLlg() As String
            Get
                Return ResourceManager.GetString("DslLlg", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DslObs() As String
            Get
                Return ResourceManager.GetString("DslObs", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property dtpFAvc() As String
            Get
                Return ResourceManager.GetString("dtpFAvc", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property eliminar() As String
            Get
                Return ResourceManager.GetString("eliminar", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property EnviafacturasSituacionFiscal() As String
            Get
                Return ResourceManager.GetString("EnviafacturasSituacionFiscal", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Err032() As String
            Get
                Return ResourceManager.GetString("Err032", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Err033() As String
            Get
                Return ResourceManager.GetString("Err033", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Err034() As String
            Get
                Return ResourceManager.GetString("Err034", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Err035() As String
            Get
                Return ResourceManager.GetString("Err035", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ErrCalle() As String
            Get
                Return ResourceManager.GetString("ErrCalle", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ErrFechaFuturo() As String
            Get
                Return ResourceManager.GetString("ErrFechaFuturo", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ErrFld() As String
            Get
                Return ResourceManager.GetString("ErrFld", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ErrHoraMax() As String
            Get
                Return ResourceManager.GetString("ErrHoraMax", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ErrIdDT() As String
            Get
                Return ResourceManager.GetString("ErrIdDT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ErrItemNoSeleccionado() As String
            Get
                Return ResourceManager.GetString("ErrItemNoSeleccionado", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ErrLocPart() As String
            Get
                Return ResourceManager.GetString("ErrLocPart", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ErrNumero() As String
            Get
                Return ResourceManager.GetString("ErrNumero", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ErrObs() As String
            Get
                Return ResourceManager.GetString("ErrObs", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property error1() As String
            Get
                Return ResourceManager.GetString("error1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property errorCode() As String
            Get
                Return ResourceManager.GetString("errorCode", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property errorDesc() As String
            Get
                Return ResourceManager.GetString("errorDesc", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ErrTel() As String
            Get
                Return ResourceManager.GetString("ErrTel", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property expired1() As String
            Get
                Return ResourceManager.GetString("expired1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Export_CSV() As String
            Get
                Return ResourceManager.GetString("Export_CSV", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Fecha10() As String
            Get
                Return ResourceManager.GetString("Fecha10", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Fecha11() As String
            Get
                Return ResourceManager.GetString("Fecha11", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Fecha12() As String
            Get
                Return ResourceManager.GetString("Fecha12", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Fecha16() As String
            Get
                Return ResourceManager.GetString("Fecha16", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Fecha2() As String
            Get
                Return ResourceManager.GetString("Fecha2", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Fecha3() As String
            Get
                Return ResourceManager.GetString("Fecha3", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Fecha33() As String
            Get
                Return ResourceManager.GetString("Fecha33", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Fecha34() As String
            Get
                Return ResourceManager.GetString("Fecha34", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Fecha35() As String
            Get
                Return ResourceManager.GetString("Fecha35", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Fecha36() As String
            Get
                Return ResourceManager.GetString("Fecha36", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Fecha37() As String
            Get
                Return ResourceManager.GetString("Fecha37", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Fecha38() As String
            Get
                Return ResourceManager.GetString("Fecha38", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Fecha39() As String
            Get
                Return ResourceManager.GetString("Fecha39", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Fecha4() As String
            Get
                Return ResourceManager.GetString("Fecha4", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Fecha40() As String
            Get
                Return ResourceManager.GetString("Fecha40", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Fecha41() As String
            Get
                Return ResourceManager.GetString("Fecha41", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Fecha42() As String
            Get
                Return ResourceManager.GetString("Fecha42", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Fecha43() As String
            Get
                Return ResourceManager.GetString("Fecha43", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Fecha44() As String
            Get
                Return ResourceManager.GetString("Fecha44", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Fecha5() As String
            Get
                Return ResourceManager.GetString("Fecha5", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Fecha6() As String
            Get
                Return ResourceManager.GetString("Fecha6", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Fecha7() As String
            Get
                Return ResourceManager.GetString("Fecha7", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Fecha8() As String
            Get
                Return ResourceManager.GetString("Fecha8", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property filters() As String
            Get
                Return ResourceManager.GetString("filters", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Filtro() As String
            Get
                Return ResourceManager.GetString("Filtro", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property fulllinebelow() As String
            Get
                Return ResourceManager.GetString("fulllinebelow", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property getbultobuscar() As String
            Get
                Return ResourceManager.GetString("getbultobuscar", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property gpserie1() As String
            Get
                Return ResourceManager.GetString("gpserie1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property grpAviso() As String
            Get
                Return ResourceManager.GetString("grpAviso", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property grpDec() As String
            Get
                Return ResourceManager.GetString("grpDec", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Hora() As String
            Get
                Return ResourceManager.GetString("Hora", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property HoraRe() As String
            Get
                Return ResourceManager.GetString("HoraRe", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property consultarňñ() As String
            Get
                Return ResourceManager.GetString("consultarňñ", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ImportoresRe() As String
            Get
                Return ResourceManager.GetString("ImportoresRe", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Label067() As String
            Get
                Return ResourceManager.GetString("Label067", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property labeltext() As String
            Get
                Return ResourceManager.GetString("labeltext", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property lblAdu() As String
            Get
                Return ResourceManager.GetString("lblAdu", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property lbladuana() As String
            Get
                Return ResourceManager.GetString("lbladuana", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property lbladuanacod() As String
            Get
                Return ResourceManager.GetString("lbladuanacod", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property lblbultocuit() As String
            Get
                Return ResourceManager.GetString("lblbultocuit", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property lblbultosadu() As String
            Get
                Return ResourceManager.GetString("lblbultosadu", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property lblbultosdocumento() As String
            Get
                Return ResourceManager.GetString("lblbultosdocumento", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property lblbultosnro() As String
            Get
                Return ResourceManager.GetString("lblbultosnro", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property lblCalle() As String
            Get
                Return ResourceManager.GetString("lblCalle", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property lblCuitDesp() As String
            Get
                Return ResourceManager.GetString("lblCuitDesp", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property lblCuitDespCons() As String
            Get
                Return ResourceManager.GetString("lblCuitDespCons", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property lblDep() As String
            Get
                Return ResourceManager.GetString("lblDep", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property lbldesc() As String
            Get
                Return ResourceManager.GetString("lbldesc", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property lblDesp() As String
            Get
                Return ResourceManager.GetString("lblDesp", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property lblDespCons() As String
            Get
                Return ResourceManager.GetString("lblDespCons", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property lblFAvc() As String
            Get
                Return ResourceManager.GetString("lblFAvc", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property lblFOfic() As String
            Get
                Return ResourceManager.GetString("lblFOfic", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property lblHora() As String
            Get
                Return ResourceManager.GetString("lblHora", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property lblIdent() As String
            Get
                Return ResourceManager.GetString("lblIdent", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property lblImpo() As String
            Get
                Return ResourceManager.GetString("lblImpo", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property lblLocalidad() As String
            Get
                Return ResourceManager.GetString("lblLocalidad", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property lblnumero() As String
            Get
                Return ResourceManager.GetString("lblnumero", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property lblObs() As String
            Get
                Return ResourceManager.GetString("lblObs", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property lblpais() As String
            Get
                Return ResourceManager.GetString("lblpais", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property lblPuerta() As String
            Get
                Return ResourceManager.GetString("lblPuerta", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property lblTelefono() As String
            Get
                Return ResourceManager.GetString("lblTelefono", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property lblTit() As String
            Get
                Return ResourceManager.GetString("lblTit", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property LeyendaStop() As String
            Get
                Return ResourceManager.GetString("LeyendaStop", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ListadoTags_CUITIMPOEXPO() As String
            Get
                Return ResourceManager.GetString("ListadoTags_CUITIMPOEXPO", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property LocalidadPartidoRe() As String
            Get
                Return ResourceManager.GetString("LocalidadPartidoRe", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property lvAVC() As String
            Get
                Return ResourceManager.GetString("lvAVC", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property message() As String
            Get
                Return ResourceManager.GetString("message", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSJ_BUL_AGREGADO() As String
            Get
                Return ResourceManager.GetString("MSJ_BUL_AGREGADO", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSJ_BULS_ELIMINADOS() As String
            Get
                Return ResourceManager.GetString("MSJ_BULS_ELIMINADOS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSJ_ELIMINARBUL() As String
            Get
                Return ResourceManager.GetString("MSJ_ELIMINARBUL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSJ_PARARBULTOS() As String
            Get
                Return ResourceManager.GetString("MSJ_PARARBULTOS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSJ_PRECARGARDOCUMENTOS() As String
            Get
                Return ResourceManager.GetString("MSJ_PRECARGARDOCUMENTOS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSJ_PROCESANDO() As String
            Get
                Return ResourceManager.GetString("MSJ_PROCESANDO", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSJ_SELECCIONARBUL() As String
            Get
                Return ResourceManager.GetString("MSJ_SELECCIONARBUL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSJ_SELECCIONARBULEXISTENTES() As String
            Get
                Return ResourceManager.GetString("MSJ_SELECCIONARBULEXISTENTES", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property NO_INGRESO() As String
            Get
                Return ResourceManager.GetString("NO_INGRESO", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property NoHayAvisosDeCargaActivos() As String
            Get
                Return ResourceManager.GetString("NoHayAvisosDeCargaActivos", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property NumeroRe() As String
            Get
                Return ResourceManager.GetString("NumeroRe", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ObsRe() As String
            Get
                Return ResourceManager.GetString("ObsRe", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PathGeneradorFacturas() As String
            Get
                Return ResourceManager.GetString("PathGeneradorFacturas", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PrefijoAeropuerto() As String
            Get
                Return ResourceManager.GetString("PrefijoAeropuerto", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property pregunta() As String
            Get
                Return ResourceManager.GetString("pregunta", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Pregunta_Aceptar() As String
            Get
                Return ResourceManager.GetString("Pregunta_Aceptar", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Pregunta_DetenerAviso() As String
            Get
                Return ResourceManager.GetString("Pregunta_DetenerAviso", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property saldo() As String
            Get
                Return ResourceManager.GetString("saldo", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property separator() As String
            Get
                Return ResourceManager.GetString("separator", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TabControl1() As String
            Get
                Return ResourceManager.GetString("TabControl1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TabPage1() As String
            Get
                Return ResourceManager.GetString("TabPage1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TabPage2() As String
            Get
                Return ResourceManager.GetString("TabPage2", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Tahoma() As String
            Get
                Return ResourceManager.GetString("Tahoma", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Telefono() As String
            Get
                Return ResourceManager.GetString("Telefono", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TelRe() As String
            Get
                Return ResourceManager.GetString("TelRe", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TODOS_LOS_CIE() As String
            Get
                Return ResourceManager.GetString("TODOS_LOS_CIE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property txtCalle() As String
            Get
                Return ResourceManager.GetString("txtCalle", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property txtDep() As String
            Get
                Return ResourceManager.GetString("txtDep", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property txtDepDesc() As String
            Get
                Return ResourceManager.GetString("txtDepDesc", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property txtFOfic() As String
            Get
                Return ResourceManager.GetString("txtFOfic", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property txtHora() As String
            Get
                Return ResourceManager.GetString("txtHora", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property txtIDDT() As String
            Get
                Return ResourceManager.GetString("txtIDDT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property txtImpoCuit() As String
            Get
                Return ResourceManager.GetString("txtImpoCuit", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property txtImpoDesc() As String
            Get
                Return ResourceManager.GetString("txtImpoDesc", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property txtLocalidad() As String
            Get
                Return ResourceManager.GetString("txtLocalidad", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property txtObs() As String
            Get
                Return ResourceManager.GetString("txtObs", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property txtPuerta() As String
            Get
                Return ResourceManager.GetString("txtPuerta", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property txtTelefono() As String
            Get
                Return ResourceManager.GetString("txtTelefono", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property VBCrLf() As String
            Get
                Return ResourceManager.GetString("VBCrLf", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Label1() As String
            Get
                Return ResourceManager.GetString("Label1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ReflexTransferirForm_Name() As String
            Get
                Return ResourceManager.GetString("ReflexTransferirForm_Name", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ReflexTransferirForm_Text() As String
            Get
                Return ResourceManager.GetString("ReflexTransferirForm_Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property btnConfirmar() As String
            Get
                Return ResourceManager.GetString("btnConfirmar", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property btnConfirmar_Text() As String
            Get
                Return ResourceManager.GetString("btnConfirmar_Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property btnIDDT_Text() As String
            Get
                Return ResourceManager.GetString("btnIDDT_Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property lblCuit() As String
            Get
                Return ResourceManager.GetString("lblCuit", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property lblCuit_Name() As String
            Get
                Return ResourceManager.GetString("lblCuit_Name", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property lblIddt() As String
            Get
                Return ResourceManager.GetString("lblIddt", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strAduana() As String
            Get
                Return ResourceManager.GetString("strAduana", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strFontName() As String
            Get
                Return ResourceManager.GetString("strFontName", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strFormICO() As String
            Get
                Return ResourceManager.GetString("strFormICO", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strMsgErrorCuit() As String
            Get
                Return ResourceManager.GetString("strMsgErrorCuit", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strMsgErrorIDDT() As String
            Get
                Return ResourceManager.GetString("strMsgErrorIDDT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strNroIDDT() As String
            Get
                Return ResourceManager.GetString("strNroIDDT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strRegExCuit() As String
            Get
                Return ResourceManager.GetString("strRegExCuit", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strRegExIDDT() As String
            Get
                Return ResourceManager.GetString("strRegExIDDT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property txtCuit() As String
            Get
                Return ResourceManager.GetString("txtCuit", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property zero() As String
            Get
                Return ResourceManager.GetString("zero", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strFirm1() As String
            Get
                Return ResourceManager.GetString("strFirm1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strMsgAduanaDiferente() As String
            Get
                Return ResourceManager.GetString("strMsgAduanaDiferente", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strTransferenciaExitosa() As String
            Get
                Return ResourceManager.GetString("strTransferenciaExitosa", resourceCulture)
            End Get
        End Property
        Friend ReadOnly Property GrillaDDT() As String
            Get
                Return ResourceManager.GetString("GrillaDDT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PRMDateById() As String
            Get
                Return ResourceManager.GetString("PRMDateById", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property State_Correct() As String
            Get
                Return ResourceManager.GetString("State_Correct", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ArticleByDDT() As String
            Get
                Return ResourceManager.GetString("ArticleByDDT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FilledGR() As String
            Get
                Return ResourceManager.GetString("FilledGR", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AsignedGR() As String
            Get
                Return ResourceManager.GetString("AsignedGR", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property LoadedDMD() As String
            Get
                Return ResourceManager.GetString("LoadedDMD", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property NoneItemSelected() As String
            Get
                Return ResourceManager.GetString("NoneItemSelected", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DeleteMsg() As String
            Get
                Return ResourceManager.GetString("DeleteMsg", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SP_DeleteDR() As String
            Get
                Return ResourceManager.GetString("SP_DeleteDR", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property pIDDT() As String
            Get
                Return ResourceManager.GetString("pIDDT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SuccessMsg() As String
            Get
                Return ResourceManager.GetString("SuccessMsg", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ReportGrids_Invalid() As String
            Get
                Return ResourceManager.GetString("ReportGrids_Invalid", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ReportGrids_Valid() As String
            Get
                Return ResourceManager.GetString("ReportGrids_Valid", resourceCulture)
            End Get
        End Property
        
    End Module
End Namespace
