' Supplies the Rhino plug-in's identity (commercial name, logo, changelog file name) on top of an
' inherited plug-in base class. Before license validation, it seeds the inherited activation,
' product-key, offline-license and update-check settings from the application's saved My.Settings
' values.
Imports Rhino
Imports Rhino.Commands
Imports Rhino.Input
Imports Rhino.Geometry
Imports Rhino.Input.Custom
Imports Rhino.DocObjects

Public Class SelectionToolsPlugIn
    Inherits SelteRenCommons_RH6.SelteRen.Selteren_PluginAbstractClass

#Region "Plugin Instance"

    Private Shared _instance As SelectionToolsPlugIn

    ''' <summary>
    ''' Stores Me in the shared field, so Instance returns the most recently constructed object and
    ''' is Nothing until a constructor runs.
    ''' </summary>
    Public Sub New()
        _instance = Me
    End Sub

    ''' <summary>
    ''' Each setting is copied only while the inherited value is still empty (or Date.MinValue for
    ''' the date), so values already present are kept.
    ''' </summary>
    Protected Overrides Sub OnLoadBeforeLicenseValidation()

        If String.IsNullOrEmpty(Settings_ActivationEmail) Then
            Settings_ActivationEmail = My.Settings.ActivationEmail
        End If

        If Settings_LastUpdateCheck = Date.MinValue Then
            Settings_LastUpdateCheck = My.Settings.LastUpdateCheck
        End If

        If String.IsNullOrEmpty(Settings_ProductKey) Then
            Settings_ProductKey = My.Settings.ProductKey
        End If

        If String.IsNullOrEmpty(Settings_EncryptedOfflineLicense) Then
            Settings_EncryptedOfflineLicense = My.Settings.EncryptedOfflineLicense
        End If

    End Sub

    Public Shared ReadOnly Property Instance() As SelectionToolsPlugIn
        Get
            Return _instance
        End Get
    End Property

    Public Overrides ReadOnly Property ProductCommercialName As String
        Get
            Return "Selection Tools 1.x"
        End Get
    End Property

    Public Overrides ReadOnly Property Logo As Drawing.Icon
        Get
            Return My.Resources.Logo_SelectionTools
        End Get
    End Property

    Public Overrides ReadOnly Property ChangelogFileName As String
        Get
            Return "SelectionTools-ChangeLog.txt"
        End Get
    End Property

#End Region

End Class
