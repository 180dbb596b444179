Imports SelectionTools.SelectionTools
Imports Xunit

Public Class LoadTest

    <Fact>
    Public Sub LoadFillsEmptyValuesKeepsSetOnesAndIsRefused()
        ' Values written here stay in the shared settings after the test, because nothing in it
        ' resets them.
        Dim saved = SelectionTools.SelectionTools.My.Settings
        saved("ProductKey") = "key"
        saved("LastUpdateCheck") = #2026-01-02#
        ' The email is set before Load, so the test can check that a value already set is not
        ' overwritten.
        Dim plugIn As New SelectionToolsPlugIn With {.Settings_ActivationEmail = "own"}

        Assert.Equal("No valid licence for Selection Tools 1.x.", plugIn.Load())
        Assert.Equal("key", plugIn.Settings_ProductKey)
        Assert.Equal(#2026-01-02#, plugIn.Settings_LastUpdateCheck)
        Assert.Equal("own", plugIn.Settings_ActivationEmail)
        Assert.Equal(32, plugIn.Logo.Width)
        ' Building the plug-in or calling Load must set Instance to this object.
        Assert.Same(plugIn, SelectionToolsPlugIn.Instance)
    End Sub

End Class
