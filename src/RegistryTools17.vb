''' <summary>
''' Saves and restores a form's position and size for the given application name, keeping its four
''' keys, which end in 17, apart from those of the other numbered classes.
''' </summary>
Public Class RegistryTools17
    Public Shared Sub LoadAllSettings(ByVal DeskTiles As String, ByVal frm As Form)
        ' For example, a stored FormWidth17 of "640" with Width 300 gives a width of 640, while an
        ' absent FormHeight17 keeps the current height.
        frm.SetBounds(
        GetSetting(DeskTiles, "Settings", "FormLeft17", frm.Left),
        GetSetting(DeskTiles, "Settings", "FormTop17", frm.Top),
        GetSetting(DeskTiles, "Settings", "FormWidth17", frm.Width),
        GetSetting(DeskTiles, "Settings", "FormHeight17", frm.Height))
    End Sub

    Public Shared Sub SaveAllSettings(ByVal DeskTiles As String, ByVal frm As Form)
        SaveSetting(DeskTiles, "Settings", "FormLeft17", frm.Left)
        SaveSetting(DeskTiles, "Settings", "FormTop17", frm.Top)
        SaveSetting(DeskTiles, "Settings", "FormWidth17", frm.Width)
        SaveSetting(DeskTiles, "Settings", "FormHeight17", frm.Height)
    End Sub

End Class
