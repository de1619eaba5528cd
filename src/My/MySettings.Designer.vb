Namespace My
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "17.5.0.0"),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)
        
#Region "My.Settings Auto-Save Functionality"
#If _MyType = "WindowsForms" Then
    Private Shared addedHandler As Boolean

    Private Shared addedHandlerLockObject As New Object

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Private Shared Sub AutoSaveSettings(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
        If My.Application.SaveMySettingsOnExit Then
            My.Settings.Save()
        End If
    End Sub
#End If
#End Region
        
        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                
#If _MyType = "WindowsForms" Then
               If Not addedHandler Then
                    SyncLock addedHandlerLockObject
                        If Not addedHandler Then
                            AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                            addedHandler = True
                        End If
                    End SyncLock
                End If
#End If
                Return defaultInstance
            End Get
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("NotSet")>  _
        Public Property CreativityDBServerName() As String
            Get
                Return CType(Me("CreativityDBServerName"),String)
            End Get
            Set
                Me("CreativityDBServerName") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("NotSet")>  _
        Public Property CreativityDBServerPath() As String
            Get
                Return CType(Me("CreativityDBServerPath"),String)
            End Get
            Set
                Me("CreativityDBServerPath") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("NotSet")>  _
        Public Property TraderDBLocalPath() As String
            Get
                Return CType(Me("TraderDBLocalPath"),String)
            End Get
            Set
                Me("TraderDBLocalPath") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("NotSet")>  _
        Public Property ReportsDBLocalPath() As String
            Get
                Return CType(Me("ReportsDBLocalPath"),String)
            End Get
            Set
                Me("ReportsDBLocalPath") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("NotSet")>  _
        Public Property DmfDBServerName() As String
            Get
                Return CType(Me("DmfDBServerName"),String)
            End Get
            Set
                Me("DmfDBServerName") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("NotSet")>  _
        Public Property DmfDBServerPath() As String
            Get
                Return CType(Me("DmfDBServerPath"),String)
            End Get
            Set
                Me("DmfDBServerPath") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Cre@tivity")>  _
        Public Property SelectDB() As String
            Get
                Return CType(Me("SelectDB"),String)
            End Get
            Set
                Me("SelectDB") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("NotSet")>  _
        Public Property ArtDBServerName() As String
            Get
                Return CType(Me("ArtDBServerName"),String)
            End Get
            Set
                Me("ArtDBServerName") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("NotSet")>  _
        Public Property ArtDBServerPath() As String
            Get
                Return CType(Me("ArtDBServerPath"),String)
            End Get
            Set
                Me("ArtDBServerPath") = value
            End Set
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),  _
         Global.System.Configuration.DefaultSettingValueAttribute("character set=WIN1251;dialect=3;data source=localhost;initial catalog=""\IRREPOR"& _ 
            "TS.FDB"";user id=SYSDBA;password=<password>;server type=1")>  _
        Public ReadOnly Property CSReports() As String
            Get
                Return CType(Me("CSReports"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),  _
         Global.System.Configuration.DefaultSettingValueAttribute("character set=WIN1251;data source=localhost;initial catalog=""\TRADER.FDB"";user i"& _ 
            "d=SYSDBA;password=<password>;Server Type=1")>  _
        Public ReadOnly Property CSTrader() As String
            Get
                Return CType(Me("CSTrader"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Dsn=sytero;uid=SYSDBA;pwd=<password>")>  _
        Public ReadOnly Property CSSyteRoReporting() As String
            Get
                Return CType(Me("CSSyteRoReporting"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),  _
         Global.System.Configuration.DefaultSettingValueAttribute("character set=WIN1251;dialect=3;data source=localhost;initial catalog=""\IRREPOR"& _ 
            "TS.FDB"";user id=SYSDBA;Password=<password>;Server Type=1")>  _
        Public ReadOnly Property CSSyteRo() As String
            Get
                Return CType(Me("CSSyteRo"),String)
            End Get
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("NotSet")>  _
        Public Property IhkDBServerName() As String
            Get
                Return CType(Me("IhkDBServerName"),String)
            End Get
            Set
                Me("IhkDBServerName") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("NotSet")>  _
        Public Property IhkDBServerPath() As String
            Get
                Return CType(Me("IhkDBServerPath"),String)
            End Get
            Set
                Me("IhkDBServerPath") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("NotSet")>  _
        Public Property AgtDBServerName() As String
            Get
                Return CType(Me("AgtDBServerName"),String)
            End Get
            Set
                Me("AgtDBServerName") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("NotSet")>  _
        Public Property AgtDBServerPath() As String
            Get
                Return CType(Me("AgtDBServerPath"),String)
            End Get
            Set
                Me("AgtDBServerPath") = value
            End Set
        End Property
    End Class
    
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Module MySettingsProperty
        
        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.SyteRo.My.MySettings
            Get
                Return Global.SyteRo.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
