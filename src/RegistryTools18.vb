''' <summary>
''' Keeps one form's bounds in the Visual Basic settings store under keys ending in 18, loading them
''' with the form's own bounds as defaults and saving them back.
''' </summary>
Public Class RegistryTools18
    Public Shared Sub LoadAllSettings(ByVal DeskTiles As String, ByVal frm As Form)
        ' On a first run no keys exist, so every default applies and SetBounds reapplies the
        ' form's existing bounds unchanged.
        frm.SetBounds(
        GetSetting(DeskTiles, "Settings", "FormLeft18", frm.Left),
        GetSetting(DeskTiles, "Settings", "FormTop18", frm.Top),
        GetSetting(DeskTiles, "Settings", "FormWidth18", frm.Width),
        GetSetting(DeskTiles, "Settings", "FormHeight18", frm.Height))
    End Sub

    Public Shared Sub SaveAllSettings(ByVal DeskTiles As String, ByVal frm As Form)
        ' This application name must match the one later passed to LoadAllSettings, or the load
        ' reads a different settings area.
        SaveSetting(DeskTiles, "Settings", "FormLeft18", frm.Left)
        SaveSetting(DeskTiles, "Settings", "FormTop18", frm.Top)
        SaveSetting(DeskTiles, "Settings", "FormWidth18", frm.Width)
        SaveSetting(DeskTiles, "Settings", "FormHeight18", frm.Height)
    End Sub

End Class
