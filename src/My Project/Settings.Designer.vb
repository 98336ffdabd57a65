Namespace My

    ''' <summary>
    ''' The user's saved choices: both ports, their DTR and RTS states and the custom status texts.
    ''' An empty text means the built-in one.
    ''' </summary>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property MyComPortA() As String
            Get
                Return CType(Me("MyComPortA"), String)
            End Get
            Set(ByVal value As String)
                Me("MyComPortA") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property MyComPortB() As String
            Get
                Return CType(Me("MyComPortB"), String)
            End Get
            Set(ByVal value As String)
                Me("MyComPortB") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property MyDtrStateA() As Boolean
            Get
                Return CType(Me("MyDtrStateA"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("MyDtrStateA") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property MyRtsStateA() As Boolean
            Get
                Return CType(Me("MyRtsStateA"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("MyRtsStateA") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property MyDtrStateB() As Boolean
            Get
                Return CType(Me("MyDtrStateB"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("MyDtrStateB") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property MyRtsStateB() As Boolean
            Get
                Return CType(Me("MyRtsStateB"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("MyRtsStateB") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property MyDtrHighA() As String
            Get
                Return CType(Me("MyDtrHighA"), String)
            End Get
            Set(ByVal value As String)
                Me("MyDtrHighA") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property MyDtrLowA() As String
            Get
                Return CType(Me("MyDtrLowA"), String)
            End Get
            Set(ByVal value As String)
                Me("MyDtrLowA") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property MyRtsHighA() As String
            Get
                Return CType(Me("MyRtsHighA"), String)
            End Get
            Set(ByVal value As String)
                Me("MyRtsHighA") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property MyRtsLowA() As String
            Get
                Return CType(Me("MyRtsLowA"), String)
            End Get
            Set(ByVal value As String)
                Me("MyRtsLowA") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property MyDtrHighB() As String
            Get
                Return CType(Me("MyDtrHighB"), String)
            End Get
            Set(ByVal value As String)
                Me("MyDtrHighB") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property MyDtrLowB() As String
            Get
                Return CType(Me("MyDtrLowB"), String)
            End Get
            Set(ByVal value As String)
                Me("MyDtrLowB") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property MyRtsHighB() As String
            Get
                Return CType(Me("MyRtsHighB"), String)
            End Get
            Set(ByVal value As String)
                Me("MyRtsHighB") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property MyRtsLowB() As String
            Get
                Return CType(Me("MyRtsLowB"), String)
            End Get
            Set(ByVal value As String)
                Me("MyRtsLowB") = value
            End Set
        End Property

    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.ComSwitcherII.My.MySettings
            Get
                Return Global.ComSwitcherII.My.MySettings.Default
            End Get
        End Property

    End Module

End Namespace
