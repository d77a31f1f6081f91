''' <summary>
''' Persists and restores one form's bounds for the caller's application name, under the "Settings"
''' section with keys ending in 20.
''' </summary>
Public Class RegistryTools20
    Public Shared Sub LoadAllSettings(ByVal DeskTiles As String, ByVal frm As Form)
        ' The arguments are taken in left, top, width, height order to match SetBounds, and each
        ' one defaults to the form's matching property.
        frm.SetBounds(
        GetSetting(DeskTiles, "Settings", "FormLeft20", frm.Left),
        GetSetting(DeskTiles, "Settings", "FormTop20", frm.Top),
        GetSetting(DeskTiles, "Settings", "FormWidth20", frm.Width),
        GetSetting(DeskTiles, "Settings", "FormHeight20", frm.Height))
    End Sub

    Public Shared Sub SaveAllSettings(ByVal DeskTiles As String, ByVal frm As Form)
        ' The keys here must match the names LoadAllSettings reads exactly, since a mismatched
        ' name is simply treated as missing.
        SaveSetting(DeskTiles, "Settings", "FormLeft20", frm.Left)
        SaveSetting(DeskTiles, "Settings", "FormTop20", frm.Top)
        SaveSetting(DeskTiles, "Settings", "FormWidth20", frm.Width)
        SaveSetting(DeskTiles, "Settings", "FormHeight20", frm.Height)
    End Sub

End Class
