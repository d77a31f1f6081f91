''' <summary>
''' Stores and reloads one form's screen rectangle, using the caller's application name and keys
''' ending in 15 under the "Settings" section.
''' </summary>
Public Class RegistryTools15
    Public Shared Sub LoadAllSettings(ByVal DeskTiles As String, ByVal frm As Form)
        ' All four reads finish before the single SetBounds call, so the form moves and resizes in
        ' one step, and any unset key falls back to the form's present value.
        frm.SetBounds(
        GetSetting(DeskTiles, "Settings", "FormLeft15", frm.Left),
        GetSetting(DeskTiles, "Settings", "FormTop15", frm.Top),
        GetSetting(DeskTiles, "Settings", "FormWidth15", frm.Width),
        GetSetting(DeskTiles, "Settings", "FormHeight15", frm.Height))
    End Sub

    Public Shared Sub SaveAllSettings(ByVal DeskTiles As String, ByVal frm As Form)
        SaveSetting(DeskTiles, "Settings", "FormLeft15", frm.Left)
        SaveSetting(DeskTiles, "Settings", "FormTop15", frm.Top)
        SaveSetting(DeskTiles, "Settings", "FormWidth15", frm.Width)
        SaveSetting(DeskTiles, "Settings", "FormHeight15", frm.Height)
    End Sub

End Class
