' Supplies the shared resources and settings used by the Galtatro user control, alongside an empty
' partial part of that control that adds no members. The Resources module builds one
' ResourceManager on its first use and keeps it. Each bitmap property asks that manager for one
' named image under the culture held in the module. MySettings keeps a single synchronized
' settings instance, and My.Settings hands back that same instance to every caller.
Imports DevExpress.XtraEditors
Imports System.Threading
Imports CALROVIA.Devices
Imports CALROVIA.Interface.GaltatroMemory
Imports ECTSerialPortComm
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win
Imports System.Drawing.Printing

Partial Public Class XtraUserControl_Galtatro
    Inherits DevExpress.XtraEditors.XtraUserControl

End Class

Namespace My.Resources

    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        ''' <summary>
        ''' Stays Nothing until ResourceManager is first read, and is reused on every read after
        ''' that.
        ''' </summary>
        Private resourceMan As Global.System.Resources.ResourceManager

        ''' <summary>
        ''' Nothing by default, and GetObject then uses the current thread's CurrentUICulture. Any
        ''' value set through Culture overrides that for every lookup made through this module.
        ''' </summary>
        Private resourceCulture As Global.System.Globalization.CultureInfo

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                ' The manager is built only on the first read, so every later bitmap lookup shares
                ' the same manager and its cache of loaded resources.
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    ' The base name must match the embedded resource name.
                    ' GetType(Resources).Assembly makes the search happen in the assembly that
                    ' holds this module.
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("CALROVIA.Galtatro.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                ' This changes only lookups made through this module. The thread's own UI culture
                ' is left as it is.
                resourceCulture = value
            End Set
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property _1321007564_preferences_desktop_notification() As System.Drawing.Bitmap
            Get
                ' A property name cannot hold hyphens or start with a digit, so the name gets a
                ' leading underscore and underscores for hyphens. The lookup still uses the raw
                ' key. If the key is absent, GetObject returns Nothing, and CType passes Nothing
                ' through instead of throwing.
                Dim obj As Object = ResourceManager.GetObject("1321007564_preferences-desktop-notification", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property _1321007631_preferences_desktop_notification() As System.Drawing.Bitmap
            Get
                ' The key differs from the one above only in its numeric prefix. Each key reaches
                ' a separate image, so the two must not be merged.
                Dim obj As Object = ResourceManager.GetObject("1321007631_preferences-desktop-notification", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property _1321007728_alert() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("1321007728_alert", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property _1321007859_exclamation() As System.Drawing.Bitmap
            Get
                ' Calls CType only to change the returned object's type. The image data stays as
                ' the ResourceManager handed it back.
                Dim obj As Object = ResourceManager.GetObject("1321007859_exclamation", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property IMG_1274() As System.Drawing.Bitmap
            Get
                ' This key is already a valid identifier, so the property name and the key are the
                ' same.
                Dim obj As Object = ResourceManager.GetObject("IMG_1274", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property SnapAlert_GIF_450_x_450() As System.Drawing.Bitmap
            Get
                ' The key's hyphens become underscores in the property name. Any rename must keep
                ' the string key as it is.
                Dim obj As Object = ResourceManager.GetObject("SnapAlert-GIF-450-x-450", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace

Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "10.0.0.0"), _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        ''' <summary>
        ''' Synchronized wraps a new instance so that access to its settings is serialized across
        ''' threads. The instance is created once, when the class is first used.
        ''' </summary>
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)

        ''' <summary>
        ''' Brackets are needed because Default is a Visual Basic keyword. Every caller gets the
        ''' same synchronized instance.
        ''' </summary>
        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property
    End Class
End Namespace

Namespace My

    ''' <summary>
    ''' HideModuleName lets callers write My.Settings without naming this module.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()> _
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")> _
        Friend ReadOnly Property Settings() As Global.CALROVIA.Galtatro.My.MySettings
            Get
                ' Returns the shared default instance, so changes made through My.Settings are
                ' seen everywhere that reads MySettings.Default.
                Return Global.CALROVIA.Galtatro.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
