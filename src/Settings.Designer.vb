Option Strict On
Option Explicit On

Namespace My
<Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "16.10.0.0"),  _
 Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
Partial Friend NotInheritable Class MySettings
    Inherits Global.System.Configuration.ApplicationSettingsBase
    
    Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)
    
    Public Shared ReadOnly Property [Default]() As MySettings
        Get
            Return defaultInstance
        End Get
    End Property
    
    <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Data Source=sqlhost.example\SQLEXPRESS;Initial Catalog=BCC_2240;Integrated Security=True")>  _
    Public ReadOnly Property BCC_2240ConnectionString() As String
        Get
            Return CType(Me("BCC_2240ConnectionString"),String)
        End Get
    End Property
    
    <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Data Source=dbserver.example\HOTLINE2008R2EXP;Initial Catalog=BCC_2240;Integrated Security=True")>  _
    Public ReadOnly Property BCC_2240ConnectionString1() As String
        Get
            Return CType(Me("BCC_2240ConnectionString1"),String)
        End Get
    End Property
    
    <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Data Source=sqlhost.example\SQLEXPRESS;Initial Catalog=BCC_2330;Integrated Security=True")>  _
    Public ReadOnly Property BCC_2330ConnectionString() As String
        Get
            Return CType(Me("BCC_2330ConnectionString"),String)
        End Get
    End Property
    
    <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Data Source=sqlhost.example\SQLEXPRESS;Initial Catalog=BCC_2340;Integrated Security=True")>  _
    Public ReadOnly Property BCC_2340ConnectionString() As String
        Get
            Return CType(Me("BCC_2340ConnectionString"),String)
        End Get
    End Property
    
    <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Data Source=sqlhost.example\SQLEXPRESS;Initial Catalog=BCC_2420;Integrated Security=True")>  _
    Public ReadOnly Property BCC_2420ConnectionString() As String
        Get
            Return CType(Me("BCC_2420ConnectionString"),String)
        End Get
    End Property
    
    <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Data Source=127.0.0.1,1433;Initial Catalog=BCC_2240;User ID=ELSANOR;Password=;Encrypt=False")>  _
    Public ReadOnly Property FENTARO_2240ConnectionString() As String
        Get
            Return CType(Me("FENTARO_2240ConnectionString"),String)
        End Get
    End Property
    
    <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Data Source=127.0.0.1,1433;Initial Catalog=BCC_2240;User ID=ELSANOR;Password=;Encrypt=False")>  _
    Public ReadOnly Property FENTARO_2330ConnectionString() As String
        Get
            Return CType(Me("FENTARO_2330ConnectionString"),String)
        End Get
    End Property
    
    <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Data Source=127.0.0.1,1433;Initial Catalog=BCC_2240;User ID=ELSANOR;Password=;Encrypt=False")>  _
    Public ReadOnly Property FENTARO_2420ConnectionString() As String
        Get
            Return CType(Me("FENTARO_2420ConnectionString"),String)
        End Get
    End Property
    
    <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Data Source=127.0.0.1,1433;Initial Catalog=BCC_2240;User ID=ELSANOR;Password=;Encrypt=False")>  _
    Public ReadOnly Property ALLEZAConnectionString() As String
        Get
            Return CType(Me("ALLEZAConnectionString"),String)
        End Get
    End Property
    
    <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Data Source=127.0.0.1,1433;Initial Catalog=BCC_2240;User ID=ELSANOR;Password=;Encrypt=False")>  _
    Public ReadOnly Property ZENSATIAConnectionString() As String
        Get
            Return CType(Me("ZENSATIAConnectionString"),String)
        End Get
    End Property
End Class
End Namespace
