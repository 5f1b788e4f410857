Namespace My

    ' === Settings ===

    ''' <summary>
    ''' User settings read by frmMain.GetSavedSettings and written by frmMain.Form1_FormClosing.
    ''' Defaults match the designer's window.
    ''' </summary>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)

        Public Shared ReadOnly Property [Default] As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0, 0")> _
        Public Property MainFormLocation As Global.System.Drawing.Point
            Get
                Return CType(Me("MainFormLocation"), Global.System.Drawing.Point)
            End Get
            Set(ByVal value As Global.System.Drawing.Point)
                Me("MainFormLocation") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("935, 507")> _
        Public Property MainFormSize As Global.System.Drawing.Size
            Get
                Return CType(Me("MainFormSize"), Global.System.Drawing.Size)
            End Get
            Set(ByVal value As Global.System.Drawing.Size)
                Me("MainFormSize") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Lucida Sans Unicode, 10.2pt")> _
        Public Property OutputFont As Global.System.Drawing.Font
            Get
                Return CType(Me("OutputFont"), Global.System.Drawing.Font)
            End Get
            Set(ByVal value As Global.System.Drawing.Font)
                Me("OutputFont") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Black")> _
        Public Property OutputFontColor As Global.System.Drawing.Color
            Get
                Return CType(Me("OutputFontColor"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("OutputFontColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("White")> _
        Public Property OutputWindowColor As Global.System.Drawing.Color
            Get
                Return CType(Me("OutputWindowColor"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("OutputWindowColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("1")> _
        Public Property PortSettingUdpPort As Integer
            Get
                Return CType(Me("PortSettingUdpPort"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("PortSettingUdpPort") = value
            End Set
        End Property

        ' A frmMain.eDataType value, Serial by default.
        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("2")> _
        Public Property PortSettingDataType As Integer
            Get
                Return CType(Me("PortSettingDataType"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("PortSettingDataType") = value
            End Set
        End Property

        ' One of clsTimeStampFormat.Items.
        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("yyyy-MM-dd HH:mm:ss")> _
        Public Property TimestampFormat As String
            Get
                Return CType(Me("TimestampFormat"), String)
            End Get
            Set(ByVal value As String)
                Me("TimestampFormat") = value
            End Set
        End Property

        ' Stored between two "++BugFixStr++" markers, as frmMain.Form1_FormClosing writes it.
        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("++BugFixStr++ ++BugFixStr++")> _
        Public Property TimestampTermination As String
            Get
                Return CType(Me("TimestampTermination"), String)
            End Get
            Set(ByVal value As String)
                Me("TimestampTermination") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property DoTimestamp As Boolean
            Get
                Return CType(Me("DoTimestamp"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("DoTimestamp") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property TimestampFractionalSeconds As Boolean
            Get
                Return CType(Me("TimestampFractionalSeconds"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("TimestampFractionalSeconds") = value
            End Set
        End Property

    End Class

    <Global.Microsoft.VisualBasic.HideModuleName()> _
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.LineMon.My.MySettings
            Get
                Return Global.LineMon.My.MySettings.Default
            End Get
        End Property

    End Module

End Namespace
