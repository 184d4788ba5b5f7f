Namespace My
    ''' <summary>
    ''' The program's settings. The user-scoped ones are remembered between starts.
    ''' </summary>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Synchronized(New MySettings()), MySettings)
        Private Shared addedHandler As Boolean

        Private Shared Sub AutoSaveSettings(sender As Object, e As EventArgs)
            If My.Application.SaveMySettingsOnExit Then
                My.Settings.Save()
            End If
        End Sub

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                If Not addedHandler Then
                    AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                    addedHandler = True
                End If
                Return defaultInstance
            End Get
        End Property

        ''' <summary>
        ''' Mono writes a setting that still holds its default value as an empty value, which reads
        ''' back as Color.Empty on the next start: each value is set to itself first so it is written.
        ''' </summary>
        Public Overrides Sub Save()
            For Each Valore As Global.System.Configuration.SettingsPropertyValue In PropertyValues
                Valore.PropertyValue = Valore.PropertyValue
            Next
            MyBase.Save()
        End Sub

        <Global.System.Configuration.UserScopedSetting(), Global.System.Configuration.DefaultSettingValue("24")>
        Public Property DimensioneFont() As Integer
            Get
                Return CType(Me("DimensioneFont"), Integer)
            End Get
            Set
                Me("DimensioneFont") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), Global.System.Configuration.DefaultSettingValue("True")>
        Public Property EvidenziaSpazioScrittura() As Boolean
            Get
                Return CType(Me("EvidenziaSpazioScrittura"), Boolean)
            End Get
            Set
                Me("EvidenziaSpazioScrittura") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), Global.System.Configuration.DefaultSettingValue("LightYellow")>
        Public Property ColoreSpazioScrittura() As Color
            Get
                Return CType(Me("ColoreSpazioScrittura"), Color)
            End Get
            Set
                Me("ColoreSpazioScrittura") = Value
            End Set
        End Property

        <Global.System.Configuration.ApplicationScopedSetting(), Global.System.Configuration.DefaultSettingValue("White")>
        Public ReadOnly Property ColoreFoglio() As Color
            Get
                Return CType(Me("ColoreFoglio"), Color)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSetting(), Global.System.Configuration.DefaultSettingValue("LightSteelBlue")>
        Public ReadOnly Property ColorePenna() As Color
            Get
                Return CType(Me("ColorePenna"), Color)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSetting(), Global.System.Configuration.DefaultSettingValue("1")>
        Public ReadOnly Property SpessorePenna() As Integer
            Get
                Return CType(Me("SpessorePenna"), Integer)
            End Get
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleName()>
    Friend Module MySettingsProperty
        Friend ReadOnly Property Settings() As Global.QuadernoQuadretti.My.MySettings
            Get
                Return Global.QuadernoQuadretti.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
