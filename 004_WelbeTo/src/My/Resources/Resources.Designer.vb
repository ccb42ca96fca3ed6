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
    End Module
End Namespace
