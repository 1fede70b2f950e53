Option Strict On
Option Explicit On

Imports System

Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "17.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Class AppResources
        
        Private Shared resourceMan As Global.System.Resources.ResourceManager
        
        Private Shared resourceCulture As Global.System.Globalization.CultureInfo
        
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
        Friend Sub New()
            MyBase.New
        End Sub
        
        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("PrivoTix.AppResources", GetType(AppResources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        Public Shared ReadOnly Property app_name() As String
            Get
                Return ResourceManager.GetString("app_name", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property error_solution_alterated() As String
            Get
                Return ResourceManager.GetString("error_solution_alterated", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property notice_ask_contine_without_saving() As String
            Get
                Return ResourceManager.GetString("notice_ask_contine_without_saving", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property notice_ask_create_file() As String
            Get
                Return ResourceManager.GetString("notice_ask_create_file", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property notice_ask_delete() As String
            Get
                Return ResourceManager.GetString("notice_ask_delete", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property notice_ask_save_edits() As String
            Get
                Return ResourceManager.GetString("notice_ask_save_edits", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property notice_ask_save_run() As String
            Get
                Return ResourceManager.GetString("notice_ask_save_run", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property notice_delete_file() As String
            Get
                Return ResourceManager.GetString("notice_delete_file", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property notice_delete_folder() As String
            Get
                Return ResourceManager.GetString("notice_delete_folder", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property notice_project_modified_higher_version() As String
            Get
                Return ResourceManager.GetString("notice_project_modified_higher_version", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property tooltip_document() As String
            Get
                Return ResourceManager.GetString("tooltip_document", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property tooltip_folder() As String
            Get
                Return ResourceManager.GetString("tooltip_folder", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
