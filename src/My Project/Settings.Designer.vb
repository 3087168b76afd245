' Settings of the program (My.Settings), written as the settings designer writes them for
' My Project\Settings.settings. User-scoped values are kept by Save() in user.config.
Namespace My
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()>
        Public Property SettingList() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("SettingList"), Global.System.Collections.Specialized.StringCollection)
            End Get
            Set(ByVal value As Global.System.Collections.Specialized.StringCollection)
                Me("SettingList") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()>
        <Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property BackupPath1() As String
            Get
                Return CType(Me("BackupPath1"), String)
            End Get
            Set(ByVal value As String)
                Me("BackupPath1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()>
        <Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property BackupPath2() As String
            Get
                Return CType(Me("BackupPath2"), String)
            End Get
            Set(ByVal value As String)
                Me("BackupPath2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()>
        <Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property BackupTime1() As String
            Get
                Return CType(Me("BackupTime1"), String)
            End Get
            Set(ByVal value As String)
                Me("BackupTime1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()>
        <Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property BackupTime2() As String
            Get
                Return CType(Me("BackupTime2"), String)
            End Get
            Set(ByVal value As String)
                Me("BackupTime2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()>
        <Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property BackupTerm() As String
            Get
                Return CType(Me("BackupTerm"), String)
            End Get
            Set(ByVal value As String)
                Me("BackupTerm") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()>
        <Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property BackupMethod() As Boolean
            Get
                Return CType(Me("BackupMethod"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("BackupMethod") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()>
        <Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property BackupCapture() As String
            Get
                Return CType(Me("BackupCapture"), String)
            End Get
            Set(ByVal value As String)
                Me("BackupCapture") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()>
        <Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property BackupCapturePath() As String
            Get
                Return CType(Me("BackupCapturePath"), String)
            End Get
            Set(ByVal value As String)
                Me("BackupCapturePath") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()>
        <Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property BackupChart() As String
            Get
                Return CType(Me("BackupChart"), String)
            End Get
            Set(ByVal value As String)
                Me("BackupChart") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()>
        <Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property BackupChartPath() As String
            Get
                Return CType(Me("BackupChartPath"), String)
            End Get
            Set(ByVal value As String)
                Me("BackupChartPath") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()>
        <Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property BackupDataPath() As String
            Get
                Return CType(Me("BackupDataPath"), String)
            End Get
            Set(ByVal value As String)
                Me("BackupDataPath") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()>
        <Global.System.Configuration.DefaultSettingValueAttribute("0001-01-01")>
        Public Property FirstBackupDate() As Date
            Get
                Return CType(Me("FirstBackupDate"), Date)
            End Get
            Set(ByVal value As Date)
                Me("FirstBackupDate") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()>
        <Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property MaxAllowedPacket() As String
            Get
                Return CType(Me("MaxAllowedPacket"), String)
            End Get
            Set(ByVal value As String)
                Me("MaxAllowedPacket") = value
            End Set
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("203.0.113.10")>
        Public ReadOnly Property UpdateServer() As String
            Get
                Return CType(Me("UpdateServer"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("3108")>
        Public ReadOnly Property UpdateServerPort() As String
            Get
                Return CType(Me("UpdateServerPort"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("root")>
        Public ReadOnly Property UpdateServerUser() As String
            Get
                Return CType(Me("UpdateServerUser"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public ReadOnly Property UpdateServerPassword() As String
            Get
                Return CType(Me("UpdateServerPassword"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("root")>
        Public ReadOnly Property HospUser() As String
            Get
                Return CType(Me("HospUser"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public ReadOnly Property HospPassword() As String
            Get
                Return CType(Me("HospPassword"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public ReadOnly Property HospDumpPassword() As String
            Get
                Return CType(Me("HospDumpPassword"), String)
            End Get
        End Property
    End Class
End Namespace
