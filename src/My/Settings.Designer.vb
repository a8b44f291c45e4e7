Option Strict On
Option Explicit On

Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "11.0.0.0"), _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

#Region "My.Settings Auto-Save Functionality"
        Private Shared addedHandler As Boolean

        Private Shared addedHandlerLockObject As New Object

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Private Shared Sub AutoSaveSettings(sender As Global.System.Object, e As Global.System.EventArgs)
            If My.Application.SaveMySettingsOnExit Then
                My.Settings.Save()
            End If
        End Sub
#End Region

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                If Not addedHandler Then
                    SyncLock addedHandlerLockObject
                        If Not addedHandler Then
                            AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                            addedHandler = True
                        End If
                    End SyncLock
                End If
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("1,2,4,7,14,30,60,90,180,365")> _
        Public Property RevisionPolicy() As String
            Get
                Return CType(Me("RevisionPolicy"), String)
            End Get
            Set(ByVal value As String)
                Me("RevisionPolicy") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property AppInitialConfig() As Integer
            Get
                Return CType(Me("AppInitialConfig"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("AppInitialConfig") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property AppUserBaseDir() As String
            Get
                Return CType(Me("AppUserBaseDir"), String)
            End Get
            Set(ByVal value As String)
                Me("AppUserBaseDir") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property AppUserBaseType() As Integer
            Get
                Return CType(Me("AppUserBaseType"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("AppUserBaseType") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property RecentFilesEditor() As String
            Get
                Return CType(Me("RecentFilesEditor"), String)
            End Get
            Set(ByVal value As String)
                Me("RecentFilesEditor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property RecentFilesStudy() As String
            Get
                Return CType(Me("RecentFilesStudy"), String)
            End Get
            Set(ByVal value As String)
                Me("RecentFilesStudy") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property RecentFilesAll() As String
            Get
                Return CType(Me("RecentFilesAll"), String)
            End Get
            Set(ByVal value As String)
                Me("RecentFilesAll") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property WelcomeShowNews() As Boolean
            Get
                Return CType(Me("WelcomeShowNews"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("WelcomeShowNews") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("www.cardsupport.example")> _
        Public Property URLHome() As String
            Get
                Return CType(Me("URLHome"), String)
            End Get
            Set(ByVal value As String)
                Me("URLHome") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("shop.example")> _
        Public Property URLPurchase() As String
            Get
                Return CType(Me("URLPurchase"), String)
            End Get
            Set(ByVal value As String)
                Me("URLPurchase") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("10")> _
        Public Property intAutoSaveTime() As Integer
            Get
                Return CType(Me("intAutoSaveTime"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("intAutoSaveTime") = value
            End Set
        End Property
    End Class
End Namespace

Namespace My

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()> _
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")> _
        Friend ReadOnly Property Settings() As Global.GarroNia.My.MySettings
            Get
                Return Global.GarroNia.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
