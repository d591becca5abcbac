Option Strict On
Option Explicit On


Namespace My
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "10.0.0.0"), _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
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
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://onlinetools.ups.com/webservices/Registration")>  _
        Public ReadOnly Property UPSWeb_RegWebReference_RegisterMgrAcctService() As String
            Get
                Return CType(Me("UPSWeb_RegWebReference_RegisterMgrAcctService"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://onlinetools.ups.com/webservices/Ship")>  _
        Public ReadOnly Property UPSWeb_ShipWebReference_ShipService() As String
            Get
                Return CType(Me("UPSWeb_ShipWebReference_ShipService"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://onlinetools.ups.com/webservices/TimeInTransit")>  _
        Public ReadOnly Property UPSWeb_TinTWebReference_TimeInTransitService() As String
            Get
                Return CType(Me("UPSWeb_TinTWebReference_TimeInTransitService"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://onlinetools.ups.com/webservices/Void")>  _
        Public ReadOnly Property UPSWeb_VoidWebReference_VoidService() As String
            Get
                Return CType(Me("UPSWeb_VoidWebReference_VoidService"),String)
            End Get
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://onlinetools.ups.com/webservices"),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property production_url() As String
            Get
                Return CType(Me("production_url"),String)
            End Get
            Set
                Me("production_url") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://wwwcie.ups.com/webservices"),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property test_url() As String
            Get
                Return CType(Me("test_url"),String)
            End Get
            Set
                Me("test_url") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute(""),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StoreOwner_Username() As String
            Get
                Return CType(Me("StoreOwner_Username"),String)
            End Get
            Set
                Me("StoreOwner_Username") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute(""),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StoreOwner_Password() As String
            Get
                Return CType(Me("StoreOwner_Password"),String)
            End Get
            Set
                Me("StoreOwner_Password") = value
            End Set
        End Property
    End Class
End Namespace
