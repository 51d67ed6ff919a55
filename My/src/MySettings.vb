' Exposes three read-only, application-scoped string settings through one shared, synchronized
' instance of an ApplicationSettingsBase subclass. Each property reads its value by name through
' the base class indexer, which supplies the DefaultSettingValue attribute's text when
' configuration holds no value.
Option Strict On
Option Explicit On


Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "14.0.0.0"),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        ''' <summary>
        ''' Synchronized wraps the new instance for use from several threads; CType is required
        ''' under Option Strict because Synchronized returns the base type.
        ''' </summary>
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)

        ''' <summary>
        ''' Every caller gets this same shared object.
        ''' </summary>
        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        ''' <summary>
        ''' SpecialSetting.WebServiceUrl marks this value as a web service address.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://wsdl.vendor.example/wsdl/licmgr.asmx")>  _
        Public ReadOnly Property SureTDSEnt17_TDSRegSrv_licmgr() As String
            Get
                ' The key must match the property name exactly, or the indexer throws
                ' SettingsPropertyNotFoundException.
                Return CType(Me("SureTDSEnt17_TDSRegSrv_licmgr"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public ReadOnly Property CheckUpdates() As String
            Get
                ' Stored as a string, so callers must parse it, for example the default "0".
                Return CType(Me("CheckUpdates"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("DEV1\DEV2008")>  _
        Public ReadOnly Property DatabaseServer() As String
            Get
                ' Application scope makes this read-only at run time, so it is changed only in the
                ' configuration file.
                Return CType(Me("DatabaseServer"),String)
            End Get
        End Property
    End Class
End Namespace
