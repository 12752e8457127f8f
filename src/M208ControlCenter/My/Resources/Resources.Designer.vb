Option Strict On
Option Explicit On


Namespace My.Resources
    
    '''<summary>
    '''  Eine stark typisierte Ressourcenklasse zum Suchen von lokalisierten Zeichenfolgen usw.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        '''<summary>
        '''  Gibt die zwischengespeicherte ResourceManager-Instanz zurück, die von dieser Klasse verwendet wird.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("M208ControlCenter.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''  Überschreibt die CurrentUICulture-Eigenschaft des aktuellen Threads für alle
        '''  Ressourcenzuordnungen, die diese stark typisierte Ressourcenklasse verwenden.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        Friend ReadOnly Property BlaueLinien() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BlaueLinien", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Book_openHS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Book_openHS", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ExitHBlau() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ExitHBlau", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property help() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("help", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HLP() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HLP", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property info() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("info", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property INIText() As String
            Get
                Return ResourceManager.GetString("INIText", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property m208a() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("m208a", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property PrimaryKeyHS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PrimaryKeyHS", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Settings() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Settings", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property strallgError() As String
            Get
                Return ResourceManager.GetString("strallgError", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strAnyDevice() As String
            Get
                Return ResourceManager.GetString("strAnyDevice", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strBaudrateChangeWarning() As String
            Get
                Return ResourceManager.GetString("strBaudrateChangeWarning", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strBusyError() As String
            Get
                Return ResourceManager.GetString("strBusyError", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strChangeName() As String
            Get
                Return ResourceManager.GetString("strChangeName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strChangeSensitivity() As String
            Get
                Return ResourceManager.GetString("strChangeSensitivity", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strChannel() As String
            Get
                Return ResourceManager.GetString("strChannel", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strComNotFoundError() As String
            Get
                Return ResourceManager.GetString("strComNotFoundError", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strComPortChangeWarning() As String
            Get
                Return ResourceManager.GetString("strComPortChangeWarning", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strComPortError() As String
            Get
                Return ResourceManager.GetString("strComPortError", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strDevice() As String
            Get
                Return ResourceManager.GetString("strDevice", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strDoubleIntegrator() As String
            Get
                Return ResourceManager.GetString("strDoubleIntegrator", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strEncM208() As String
            Get
                Return ResourceManager.GetString("strEncM208", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strErrorhinweis() As String
            Get
                Return ResourceManager.GetString("strErrorhinweis", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strGlobalError() As String
            Get
                Return ResourceManager.GetString("strGlobalError", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strHelpProvider() As String
            Get
                Return ResourceManager.GetString("strHelpProvider", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strhighTemp() As String
            Get
                Return ResourceManager.GetString("strhighTemp", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strhighTempWarn() As String
            Get
                Return ResourceManager.GetString("strhighTempWarn", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strInfo() As String
            Get
                Return ResourceManager.GetString("strInfo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strIniError() As String
            Get
                Return ResourceManager.GetString("strIniError", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strIniLoad() As String
            Get
                Return ResourceManager.GetString("strIniLoad", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strInvalidChannelError() As String
            Get
                Return ResourceManager.GetString("strInvalidChannelError", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strInvalidValueError() As String
            Get
                Return ResourceManager.GetString("strInvalidValueError", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strKeyLoadError() As String
            Get
                Return ResourceManager.GetString("strKeyLoadError", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strlowTemp() As String
            Get
                Return ResourceManager.GetString("strlowTemp", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strlowTempWarn() As String
            Get
                Return ResourceManager.GetString("strlowTempWarn", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strM208notfound() As String
            Get
                Return ResourceManager.GetString("strM208notfound", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strManual() As String
            Get
                Return ResourceManager.GetString("strManual", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strNewAlarm() As String
            Get
                Return ResourceManager.GetString("strNewAlarm", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strNewIni() As String
            Get
                Return ResourceManager.GetString("strNewIni", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strNewLowTemp() As String
            Get
                Return ResourceManager.GetString("strNewLowTemp", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strNewSensitivity() As String
            Get
                Return ResourceManager.GetString("strNewSensitivity", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strNewUpTemp() As String
            Get
                Return ResourceManager.GetString("strNewUpTemp", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strNoComPort() As String
            Get
                Return ResourceManager.GetString("strNoComPort", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strNoTempEvents() As String
            Get
                Return ResourceManager.GetString("strNoTempEvents", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strOtherDevice() As String
            Get
                Return ResourceManager.GetString("strOtherDevice", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strSaturation() As String
            Get
                Return ResourceManager.GetString("strSaturation", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strSavedTempLogFile() As String
            Get
                Return ResourceManager.GetString("strSavedTempLogFile", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strSingleinstance() As String
            Get
                Return ResourceManager.GetString("strSingleinstance", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strSingleIntegrator() As String
            Get
                Return ResourceManager.GetString("strSingleIntegrator", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strSirene() As String
            Get
                Return ResourceManager.GetString("strSirene", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strSoftwarelicense() As String
            Get
                Return ResourceManager.GetString("strSoftwarelicense", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strTedsError() As String
            Get
                Return ResourceManager.GetString("strTedsError", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strTEDSfound() As String
            Get
                Return ResourceManager.GetString("strTEDSfound", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strTempNOK() As String
            Get
                Return ResourceManager.GetString("strTempNOK", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strTempOK() As String
            Get
                Return ResourceManager.GetString("strTempOK", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strTempWarning() As String
            Get
                Return ResourceManager.GetString("strTempWarning", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strTimeoutError() As String
            Get
                Return ResourceManager.GetString("strTimeoutError", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strVersionhistory() As String
            Get
                Return ResourceManager.GetString("strVersionhistory", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strWebpageadress() As String
            Get
                Return ResourceManager.GetString("strWebpageadress", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Version() As String
            Get
                Return ResourceManager.GetString("Version", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Version1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Version1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
