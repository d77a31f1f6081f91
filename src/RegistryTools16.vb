''' <summary>
''' Persists one form's bounds with keys ending in 16: SaveAllSettings writes the four values, and
''' LoadAllSettings reads them back, defaulting to the form's current bounds.
''' </summary>
Public Class RegistryTools16
    Public Shared Sub LoadAllSettings(ByVal DeskTiles As String, ByVal frm As Form)
        frm.SetBounds(
        GetSetting(DeskTiles, "Settings", "FormLeft16", frm.Left),
        GetSetting(DeskTiles, "Settings", "FormTop16", frm.Top),
        GetSetting(DeskTiles, "Settings", "FormWidth16", frm.Width),
        GetSetting(DeskTiles, "Settings", "FormHeight16", frm.Height))
    End Sub

    Public Shared Sub SaveAllSettings(ByVal DeskTiles As String, ByVal frm As Form)
        ' Each key is written by its own call, so a failure partway leaves the earlier keys
        ' updated and the later ones at their old values.
        SaveSetting(DeskTiles, "Settings", "FormLeft16", frm.Left)
        SaveSetting(DeskTiles, "Settings", "FormTop16", frm.Top)
        SaveSetting(DeskTiles, "Settings", "FormWidth16", frm.Width)
        SaveSetting(DeskTiles, "Settings", "FormHeight16", frm.Height)
    End Sub

End Class
