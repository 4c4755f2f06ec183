Option Strict On
Option Explicit On


Namespace My

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "10.0.0.0"), _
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

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property UserAccepts() As Boolean
            Get
                Return CType(Me("UserAccepts"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("UserAccepts") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("English (United States)")> _
        Public Property pStrLanguage0() As String
            Get
                Return CType(Me("pStrLanguage0"), String)
            End Get
            Set(ByVal value As String)
                Me("pStrLanguage0") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Greek (Greece)")> _
        Public Property pStrLanguage1() As String
            Get
                Return CType(Me("pStrLanguage1"), String)
            End Get
            Set(ByVal value As String)
                Me("pStrLanguage1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Russian (Russia)")> _
        Public Property pStrLanguage2() As String
            Get
                Return CType(Me("pStrLanguage2"), String)
            End Get
            Set(ByVal value As String)
                Me("pStrLanguage2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("90")> _
        Public Property pIntFrmMainXLocation() As Integer
            Get
                Return CType(Me("pIntFrmMainXLocation"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("pIntFrmMainXLocation") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("100")> _
        Public Property pIntFrmMainYLocation() As Integer
            Get
                Return CType(Me("pIntFrmMainYLocation"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("pIntFrmMainYLocation") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("1080")> _
        Public Property pIntFrmMainWidth() As Integer
            Get
                Return CType(Me("pIntFrmMainWidth"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("pIntFrmMainWidth") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("900")> _
        Public Property pIntFrmMainHeight() As Integer
            Get
                Return CType(Me("pIntFrmMainHeight"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("pIntFrmMainHeight") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property pIntFrmMainRTBSelectionStart() As Integer
            Get
                Return CType(Me("pIntFrmMainRTBSelectionStart"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("pIntFrmMainRTBSelectionStart") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Silver")> _
        Public Property pColor_BackColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("pColor_BackColor"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("pColor_BackColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Red")> _
        Public Property pColor_ColorPanel0() As Global.System.Drawing.Color
            Get
                Return CType(Me("pColor_ColorPanel0"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("pColor_ColorPanel0") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("DarkGreen")> _
        Public Property pColor_ColorPanel1() As Global.System.Drawing.Color
            Get
                Return CType(Me("pColor_ColorPanel1"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("pColor_ColorPanel1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("DarkBlue")> _
        Public Property pColor_ColorPanel2() As Global.System.Drawing.Color
            Get
                Return CType(Me("pColor_ColorPanel2"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("pColor_ColorPanel2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Chocolate")> _
        Public Property pColor_ColorPanel3() As Global.System.Drawing.Color
            Get
                Return CType(Me("pColor_ColorPanel3"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("pColor_ColorPanel3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("DarkMagenta")> _
        Public Property pColor_ColorPanel4() As Global.System.Drawing.Color
            Get
                Return CType(Me("pColor_ColorPanel4"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("pColor_ColorPanel4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("LightSeaGreen")> _
        Public Property pColor_ColorPanel5() As Global.System.Drawing.Color
            Get
                Return CType(Me("pColor_ColorPanel5"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("pColor_ColorPanel5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("SlateBlue")> _
        Public Property pColor_ColorPanel6() As Global.System.Drawing.Color
            Get
                Return CType(Me("pColor_ColorPanel6"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("pColor_ColorPanel6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("SaddleBrown")> _
        Public Property pColor_ColorPanel7() As Global.System.Drawing.Color
            Get
                Return CType(Me("pColor_ColorPanel7"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("pColor_ColorPanel7") = value
            End Set
        End Property
    End Class
End Namespace

Namespace My

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")> _
        Friend ReadOnly Property Settings() As Global.SynoLix.My.MySettings
            Get
                Return Global.SynoLix.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
