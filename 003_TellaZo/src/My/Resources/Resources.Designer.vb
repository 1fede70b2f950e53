Option Strict On
Option Explicit On

Imports System

Namespace My.Resources

    '''<summary>
    '''  A strongly-typed resource module for the program's images (TellaZo.Resources).
    '''  Being a module, its members can be written as My.Resources.X or My.Resources.Resources.X.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this module.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("TellaZo.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource module.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property

        Friend ReadOnly Property Acapo() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Acapo", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property add() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("add", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Bottone() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Bottone", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Cartella() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Cartella", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property cover() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("cover", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property file_type_csharp() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("file_type_csharp", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property file_type_css() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("file_type_css", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property file_type_default() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("file_type_default", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property file_type_folder() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("file_type_folder", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property file_type_folder_opened() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("file_type_folder_opened", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property file_type_font() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("file_type_font", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property file_type_generic() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("file_type_generic", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property file_type_git() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("file_type_git", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property file_type_image() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("file_type_image", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property file_type_js() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("file_type_js", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property file_type_php() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("file_type_php", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property file_type_slim() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("file_type_slim", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property file_type_svg() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("file_type_svg", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property file_type_textfile() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("file_type_textfile", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ic_check_square() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ic_check_square", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ic_heading() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ic_heading", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ic_list_nested() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ic_list_nested", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ic_list_ol() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ic_list_ol", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ic_list_ul() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ic_list_ul", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ic_radio() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ic_radio", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ic_star_fill() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ic_star_fill", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property img_additems() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("img_additems", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property img_additems_black() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("img_additems_black", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property img_explore() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("img_explore", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property img_explore_black() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("img_explore_black", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property img_new() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("img_new", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property img_new_black() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("img_new_black", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property img_save() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("img_save", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property img_save_all() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("img_save_all", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property img_save_all_black() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("img_save_all_black", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property img_save_black() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("img_save_black", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property img_scroll_black() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("img_scroll_black", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property img_settings() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("img_settings", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property img_settings_black() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("img_settings_black", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property img_trash_black() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("img_trash_black", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Info() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Info", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Logo() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Logo", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property settings() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("settings", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
