Option Strict On
Option Explicit On

Namespace My

    'User-scope settings of the program (My.Settings); their values live in Settings.settings.
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()> _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("1")> _
        Public Property LinguaPC() As Integer
            Get
                Return CType(Me("LinguaPC"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("LinguaPC") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("1")> _
        Public Property Tema() As Integer
            Get
                Return CType(Me("Tema"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Tema") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property Icone() As Integer
            Get
                Return CType(Me("Icone"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Icone") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property Type_Slave() As Integer
            Get
                Return CType(Me("Type_Slave"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Type_Slave") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property Num_Slave() As Integer
            Get
                Return CType(Me("Num_Slave"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Num_Slave") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("1")> _
        Public Property Addr_Slave() As Integer
            Get
                Return CType(Me("Addr_Slave"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Addr_Slave") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property Addr_TLG() As Integer
            Get
                Return CType(Me("Addr_TLG"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Addr_TLG") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property Protocollo() As Integer
            Get
                Return CType(Me("Protocollo"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Protocollo") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property DirSalva() As String
            Get
                Return CType(Me("DirSalva"), String)
            End Get
            Set(ByVal value As String)
                Me("DirSalva") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("25")> _
        Public Property Temperature() As Integer
            Get
                Return CType(Me("Temperature"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Temperature") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property Ser_Rem() As Boolean
            Get
                Return CType(Me("Ser_Rem"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("Ser_Rem") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property PortaComPC_1() As Integer
            Get
                Return CType(Me("PortaComPC_1"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("PortaComPC_1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("1")> _
        Public Property PortaComPC_2() As Integer
            Get
                Return CType(Me("PortaComPC_2"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("PortaComPC_2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property BaudRate_1() As Integer
            Get
                Return CType(Me("BaudRate_1"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("BaudRate_1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property BaudRate_2() As Integer
            Get
                Return CType(Me("BaudRate_2"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("BaudRate_2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property Parità_1() As Integer
            Get
                Return CType(Me("Parità_1"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Parità_1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property Parità_2() As Integer
            Get
                Return CType(Me("Parità_2"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Parità_2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("127")> _
        Public Property Ip_Addr_0() As Integer
            Get
                Return CType(Me("Ip_Addr_0"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Ip_Addr_0") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property Ip_Addr_1() As Integer
            Get
                Return CType(Me("Ip_Addr_1"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Ip_Addr_1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property Ip_Addr_2() As Integer
            Get
                Return CType(Me("Ip_Addr_2"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Ip_Addr_2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("1")> _
        Public Property Ip_Addr_3() As Integer
            Get
                Return CType(Me("Ip_Addr_3"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Ip_Addr_3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("502")> _
        Public Property Port() As Integer
            Get
                Return CType(Me("Port"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Port") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("200")> _
        Public Property TimeScan() As Integer
            Get
                Return CType(Me("TimeScan"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("TimeScan") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property SMTP_Server() As String
            Get
                Return CType(Me("SMTP_Server"), String)
            End Get
            Set(ByVal value As String)
                Me("SMTP_Server") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("25")> _
        Public Property SMTP_Port() As Integer
            Get
                Return CType(Me("SMTP_Port"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("SMTP_Port") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property SMTP_Authentication() As Boolean
            Get
                Return CType(Me("SMTP_Authentication"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("SMTP_Authentication") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property SMTP_Username() As String
            Get
                Return CType(Me("SMTP_Username"), String)
            End Get
            Set(ByVal value As String)
                Me("SMTP_Username") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property SMTP_Password() As String
            Get
                Return CType(Me("SMTP_Password"), String)
            End Get
            Set(ByVal value As String)
                Me("SMTP_Password") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property FROM_Email_Addr() As String
            Get
                Return CType(Me("FROM_Email_Addr"), String)
            End Get
            Set(ByVal value As String)
                Me("FROM_Email_Addr") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("VelteRa")> _
        Public Property Mail_Subject() As String
            Get
                Return CType(Me("Mail_Subject"), String)
            End Get
            Set(ByVal value As String)
                Me("Mail_Subject") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("1")> _
        Public Property Num_Ch_01() As Integer
            Get
                Return CType(Me("Num_Ch_01"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Num_Ch_01") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("1")> _
        Public Property Num_Ch_02() As Integer
            Get
                Return CType(Me("Num_Ch_02"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Num_Ch_02") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("1")> _
        Public Property Num_Ch_03() As Integer
            Get
                Return CType(Me("Num_Ch_03"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Num_Ch_03") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("1")> _
        Public Property Num_Ch_04() As Integer
            Get
                Return CType(Me("Num_Ch_04"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Num_Ch_04") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("1")> _
        Public Property Num_Ch_05() As Integer
            Get
                Return CType(Me("Num_Ch_05"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Num_Ch_05") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("1")> _
        Public Property Num_Ch_06() As Integer
            Get
                Return CType(Me("Num_Ch_06"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Num_Ch_06") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("1")> _
        Public Property Num_Ch_07() As Integer
            Get
                Return CType(Me("Num_Ch_07"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Num_Ch_07") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("1")> _
        Public Property Num_Ch_08() As Integer
            Get
                Return CType(Me("Num_Ch_08"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Num_Ch_08") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("1")> _
        Public Property Num_Ch_09() As Integer
            Get
                Return CType(Me("Num_Ch_09"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Num_Ch_09") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("1")> _
        Public Property Num_Ch_10() As Integer
            Get
                Return CType(Me("Num_Ch_10"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Num_Ch_10") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("1")> _
        Public Property Num_Ch_11() As Integer
            Get
                Return CType(Me("Num_Ch_11"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Num_Ch_11") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("1")> _
        Public Property Num_Ch_12() As Integer
            Get
                Return CType(Me("Num_Ch_12"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Num_Ch_12") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("1")> _
        Public Property Num_Ch_13() As Integer
            Get
                Return CType(Me("Num_Ch_13"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Num_Ch_13") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("1")> _
        Public Property Num_Ch_14() As Integer
            Get
                Return CType(Me("Num_Ch_14"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Num_Ch_14") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("1")> _
        Public Property Num_Ch_15() As Integer
            Get
                Return CType(Me("Num_Ch_15"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Num_Ch_15") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("1")> _
        Public Property Num_Ch_16() As Integer
            Get
                Return CType(Me("Num_Ch_16"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Num_Ch_16") = value
            End Set
        End Property
    End Class
End Namespace

Namespace My

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")> _
        Friend ReadOnly Property Settings() As Global.VelteRa.My.MySettings
            Get
                Return Global.VelteRa.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
