''' <summary>
''' Round-trips one form's bounds through the per-user Visual Basic settings store, keyed by the
''' caller's application name, the "Settings" section and names ending in 14.
''' </summary>
Public Class RegistryTools14
    Public Shared Sub LoadAllSettings(ByVal DeskTiles As String, ByVal frm As Form)
        ' SetBounds takes integers, so each stored string is converted on the way in; an entry
        ' that is not numeric makes the load throw rather than be skipped.
        frm.SetBounds(
        GetSetting(DeskTiles, "Settings", "FormLeft14", frm.Left),
        GetSetting(DeskTiles, "Settings", "FormTop14", frm.Top),
        GetSetting(DeskTiles, "Settings", "FormWidth14", frm.Width),
        GetSetting(DeskTiles, "Settings", "FormHeight14", frm.Height))
    End Sub

    Public Shared Sub SaveAllSettings(ByVal DeskTiles As String, ByVal frm As Form)
        SaveSetting(DeskTiles, "Settings", "FormLeft14", frm.Left)
        SaveSetting(DeskTiles, "Settings", "FormTop14", frm.Top)
        SaveSetting(DeskTiles, "Settings", "FormWidth14", frm.Width)
        SaveSetting(DeskTiles, "Settings", "FormHeight14", frm.Height)
    End Sub

End Class
