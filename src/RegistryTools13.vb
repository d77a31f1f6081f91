''' <summary>
''' Saves and restores one form's left, top, width and height in the settings store, using keys
''' ending in 13 so these values stay apart from the other numbered classes' keys in the same
''' section.
''' </summary>
Public Class RegistryTools13
    Public Shared Sub LoadAllSettings(ByVal DeskTiles As String, ByVal frm As Form)
        frm.SetBounds(
        GetSetting(DeskTiles, "Settings", "FormLeft13", frm.Left),
        GetSetting(DeskTiles, "Settings", "FormTop13", frm.Top),
        GetSetting(DeskTiles, "Settings", "FormWidth13", frm.Width),
        GetSetting(DeskTiles, "Settings", "FormHeight13", frm.Height))
    End Sub

    Public Shared Sub SaveAllSettings(ByVal DeskTiles As String, ByVal frm As Form)
        ' The four values are written as strings under the keys LoadAllSettings reads, so both
        ' calls must pass the same application name.
        SaveSetting(DeskTiles, "Settings", "FormLeft13", frm.Left)
        SaveSetting(DeskTiles, "Settings", "FormTop13", frm.Top)
        SaveSetting(DeskTiles, "Settings", "FormWidth13", frm.Width)
        SaveSetting(DeskTiles, "Settings", "FormHeight13", frm.Height)
    End Sub

End Class
