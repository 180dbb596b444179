Imports System.Configuration

Namespace My

    ''' <summary>
    ''' Each of the four properties is read-only here, so writes must go through the inherited
    ''' string indexer, as the test does.
    ''' </summary>
    Friend Class MySettings
        Inherits ApplicationSettingsBase

        <UserScopedSetting>
        ReadOnly Property ActivationEmail As String
            Get
                ' The indexer returns Object, and the value is converted to String implicitly,
                ' without a cast.
                Return Me("ActivationEmail")
            End Get
        End Property

        <UserScopedSetting>
        ReadOnly Property LastUpdateCheck As Date
            Get
                ' This conversion to Date happens at run time, so a stored value that is not a
                ' date fails here rather than at compile time.
                Return Me("LastUpdateCheck")
            End Get
        End Property

        <UserScopedSetting>
        ReadOnly Property ProductKey As String
            Get
                Return Me("ProductKey")
            End Get
        End Property

        <UserScopedSetting>
        ReadOnly Property EncryptedOfflineLicense As String
            Get
                Return Me("EncryptedOfflineLicense")
            End Get
        End Property

    End Class

    Friend Module MySettingsProperty
        ''' <summary>
        ''' As New creates one shared instance, so every reader and writer, the test included, uses
        ''' the same settings object.
        ''' </summary>
        Friend ReadOnly Property Settings As New MySettings
    End Module

End Namespace
