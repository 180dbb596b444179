' Stand-in for the maker's commons library and Rhino 6; its licence check always refuses.
Public MustInherit Class Selteren_PluginAbstractClass

    Public Settings_ActivationEmail, Settings_ProductKey, Settings_EncryptedOfflineLicense As String
    Public Settings_LastUpdateCheck As Date

    Public MustOverride ReadOnly Property ProductCommercialName As String
    Public MustOverride ReadOnly Property Logo As Drawing.Icon
    Public MustOverride ReadOnly Property ChangelogFileName As String

    Protected MustOverride Sub OnLoadBeforeLicenseValidation()

    Public Function Load() As String
        OnLoadBeforeLicenseValidation()
        Return "No valid licence for " & ProductCommercialName & "."
    End Function

    Public Shared Sub Main(args As String())
        Dim types = Reflection.Assembly.LoadFrom(args(0)).GetExportedTypes()
        Console.WriteLine(Activator.CreateInstance(types.First(Function(t) t.IsSubclassOf(GetType(Selteren_PluginAbstractClass)))).Load())
    End Sub

End Class
