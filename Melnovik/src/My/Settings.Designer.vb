Option Strict On
Option Explicit On

Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "17.0.0.0"),
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property UdgangstestIndspilUdg1() As String
            Get
                Return CType(Me("UdgangstestIndspilUdg1"), String)
            End Get
            Set
                Me("UdgangstestIndspilUdg1") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property UdgangstestIndspilUdg7() As String
            Get
                Return CType(Me("UdgangstestIndspilUdg7"), String)
            End Get
            Set
                Me("UdgangstestIndspilUdg7") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property UdgangstestIndspilLydenhed() As String
            Get
                Return CType(Me("UdgangstestIndspilLydenhed"), String)
            End Get
            Set
                Me("UdgangstestIndspilLydenhed") = Value
            End Set
        End Property
    End Class
End Namespace
