Option Strict On
Option Explicit On


Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "8.0.0.0"), _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)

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

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("-1")> _
        Public Property Launcher1() As Integer
            Get
                Return CType(Me("Launcher1"), Integer)
            End Get
            Set(ByVal Value As Integer)
                Me("Launcher1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("-1")> _
        Public Property Launcher2() As Integer
            Get
                Return CType(Me("Launcher2"), Integer)
            End Get
            Set(ByVal Value As Integer)
                Me("Launcher2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("C:")> _
        Public Property ErrPath() As String
            Get
                Return CType(Me("ErrPath"), String)
            End Get
            Set(ByVal Value As String)
                Me("ErrPath") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property ErrMode() As Integer
            Get
                Return CType(Me("ErrMode"), Integer)
            End Get
            Set(ByVal Value As Integer)
                Me("ErrMode") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property condrv() As Integer
            Get
                Return CType(Me("condrv"), Integer)
            End Get
            Set(ByVal Value As Integer)
                Me("condrv") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("C:\")> _
        Public Property compth() As String
            Get
                Return CType(Me("compth"), String)
            End Get
            Set(ByVal Value As String)
                Me("compth") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("C:\")> _
        Public Property imgpath() As String
            Get
                Return CType(Me("imgpath"), String)
            End Get
            Set(ByVal Value As String)
                Me("imgpath") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property backup() As Boolean
            Get
                Return CType(Me("backup"), Boolean)
            End Get
            Set(ByVal Value As Boolean)
                Me("backup") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("1")> _
        Public Property imgnew() As Integer
            Get
                Return CType(Me("imgnew"), Integer)
            End Get
            Set(ByVal Value As Integer)
                Me("imgnew") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property imgold() As Integer
            Get
                Return CType(Me("imgold"), Integer)
            End Get
            Set(ByVal Value As Integer)
                Me("imgold") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property FB2SP() As String
            Get
                Return CType(Me("FB2SP"), String)
            End Get
            Set(ByVal Value As String)
                Me("FB2SP") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property FB1RP() As Integer
            Get
                Return CType(Me("FB1RP"), Integer)
            End Get
            Set(ByVal Value As Integer)
                Me("FB1RP") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property FB3SP() As String
            Get
                Return CType(Me("FB3SP"), String)
            End Get
            Set(ByVal Value As String)
                Me("FB3SP") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property FB2RP() As Integer
            Get
                Return CType(Me("FB2RP"), Integer)
            End Get
            Set(ByVal Value As Integer)
                Me("FB2RP") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property FB1SP() As String
            Get
                Return CType(Me("FB1SP"), String)
            End Get
            Set(ByVal Value As String)
                Me("FB1SP") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property FB3RP() As Integer
            Get
                Return CType(Me("FB3RP"), Integer)
            End Get
            Set(ByVal Value As Integer)
                Me("FB3RP") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property defdrv() As Integer
            Get
                Return CType(Me("defdrv"), Integer)
            End Get
            Set(ByVal Value As Integer)
                Me("defdrv") = value
            End Set
        End Property
    End Class
End Namespace

Namespace My
    
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Module MySettingsProperty
        
        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.wpt.My.MySettings
            Get
                Return Global.wpt.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
