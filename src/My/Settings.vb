Imports System.Configuration

Namespace My
    ''' <summary>
    ''' The program's settings. The user-scoped ones are saved per user by Save(); the account
    ''' store's connection string is an application setting and cannot be changed at run time.
    ''' </summary>
    Partial Friend NotInheritable Class Settings
        Inherits ApplicationSettingsBase

        Public Shared ReadOnly Property [Default] As Settings = CType(Synchronized(New Settings()), Settings)

        Public Shared ReadOnly Property AccountStoreConnectionString As String = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=|DataDirectory|\AccountStore.accdb"

        ''' <summary>
        ''' Writes only what this instance changed over what is stored, as the program's several
        ''' instances need; Mono's provider would write every setting of this instance.
        ''' </summary>
        Public Overrides Sub Save()
            Dim changed As New Dictionary(Of String, Object)
            For Each value As SettingsPropertyValue In PropertyValues
                If value.IsDirty Then changed(value.Name) = value.PropertyValue
            Next
            Reload()
            For Each setting As SettingsProperty In Properties
                Me(setting.Name) = If(changed.ContainsKey(setting.Name), changed(setting.Name), Me(setting.Name))
            Next
            MyBase.Save()
        End Sub

        <UserScopedSetting(), DefaultSettingValue("")>
        Public Property ApplicationSkinName As String
            Get
                Return CStr(Me("ApplicationSkinName"))
            End Get
            Set(value As String)
                Me("ApplicationSkinName") = value
            End Set
        End Property

        ''' <summary>True until the first start is past; that start skips the licence check.</summary>
        <UserScopedSetting(), DefaultSettingValue("True")>
        Public Property FirstS As Boolean
            Get
                Return CBool(Me("FirstS"))
            End Get
            Set(value As Boolean)
                Me("FirstS") = value
            End Set
        End Property

        <UserScopedSetting(), DefaultSettingValue("")>
        Public Property lickey As String
            Get
                Return CStr(Me("lickey"))
            End Get
            Set(value As String)
                Me("lickey") = value
            End Set
        End Property

        <UserScopedSetting(), DefaultSettingValue("")>
        Public Property mainllkey As String
            Get
                Return CStr(Me("mainllkey"))
            End Get
            Set(value As String)
                Me("mainllkey") = value
            End Set
        End Property

        <UserScopedSetting(), DefaultSettingValue("")>
        Public Property FullVersion As String
            Get
                Return CStr(Me("FullVersion"))
            End Get
            Set(value As String)
                Me("FullVersion") = value
            End Set
        End Property

        ''' <summary>The licence server's address.</summary>
        <UserScopedSetting(), DefaultSettingValue("http://127.0.0.1:8765/licence/")>
        Public Property LicenceServer As String
            Get
                Return CStr(Me("LicenceServer"))
            End Get
            Set(value As String)
                Me("LicenceServer") = value
            End Set
        End Property

        ''' <summary>The DNS server for the MX look-ups, "address[:port]"; empty means the system's resolver.</summary>
        <UserScopedSetting(), DefaultSettingValue("")>
        Public Property DnsServer As String
            Get
                Return CStr(Me("DnsServer"))
            End Get
            Set(value As String)
                Me("DnsServer") = value
            End Set
        End Property

        ''' <summary>The last choice of EnableMXForm: verify the domains' MX records.</summary>
        <UserScopedSetting(), DefaultSettingValue("False")>
        Public Property VerifyMX As Boolean
            Get
                Return CBool(Me("VerifyMX"))
            End Get
            Set(value As Boolean)
                Me("VerifyMX") = value
            End Set
        End Property
    End Class
End Namespace
