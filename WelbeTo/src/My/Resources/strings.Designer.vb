Namespace My.Resources

    '''<summary>
    '''  The texts of SelectProfile, from strings.resx.
    '''</summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module strings

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("WelbeTo.My.Resources.strings", GetType(strings).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property Panel1() As String
            Get
                Return ResourceManager.GetString("Panel1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnNewProfile() As String
            Get
                Return ResourceManager.GetString("btnNewProfile", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnNewProfile1() As String
            Get
                Return ResourceManager.GetString("btnNewProfile1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PanelTitle() As String
            Get
                Return ResourceManager.GetString("PanelTitle", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblFormTitle() As String
            Get
                Return ResourceManager.GetString("lblFormTitle", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblFormTitle2() As String
            Get
                Return ResourceManager.GetString("lblFormTitle2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnExit() As String
            Get
                Return ResourceManager.GetString("btnExit", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnExit1() As String
            Get
                Return ResourceManager.GetString("btnExit1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btCancelar() As String
            Get
                Return ResourceManager.GetString("btCancelar", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btCancelar3() As String
            Get
                Return ResourceManager.GetString("btCancelar3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btLogin() As String
            Get
                Return ResourceManager.GetString("btLogin", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btLogin1() As String
            Get
                Return ResourceManager.GetString("btLogin1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lvPerfiles() As String
            Get
                Return ResourceManager.GetString("lvPerfiles", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ColumnHeader11() As String
            Get
                Return ResourceManager.GetString("ColumnHeader11", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DefaultFontName() As String
            Get
                Return ResourceManager.GetString("DefaultFontName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Icono() As String
            Get
                Return ResourceManager.GetString("Icono", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SelectProfile() As String
            Get
                Return ResourceManager.GetString("SelectProfile", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property LoadPerfil() As String
            Get
                Return ResourceManager.GetString("LoadPerfil", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ProfileNew() As String
            Get
                Return ResourceManager.GetString("ProfileNew", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ProfileNameNew() As String
            Get
                Return ResourceManager.GetString("ProfileNameNew", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ProfileNameQ() As String
            Get
                Return ResourceManager.GetString("ProfileNameQ", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ProfileExistError() As String
            Get
                Return ResourceManager.GetString("ProfileExistError", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property InputedProfileName() As String
            Get
                Return ResourceManager.GetString("InputedProfileName", resourceCulture)
            End Get
        End Property

    End Module
End Namespace
