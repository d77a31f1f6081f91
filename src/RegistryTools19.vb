''' <summary>
''' Writes one form's left, top, width and height to the settings store under keys ending in 19 and
''' later applies them back to a form.
''' </summary>
Public Class RegistryTools19
    Public Shared Sub LoadAllSettings(ByVal DeskTiles As String, ByVal frm As Form)
        ' The form's current values are read as defaults before SetBounds runs, so they still
        ' serve as fallbacks even though SetBounds then replaces them.
        frm.SetBounds(
        GetSetting(DeskTiles, "Settings", "FormLeft19", frm.Left),
        GetSetting(DeskTiles, "Settings", "FormTop19", frm.Top),
        GetSetting(DeskTiles, "Settings", "FormWidth19", frm.Width),
        GetSetting(DeskTiles, "Settings", "FormHeight19", frm.Height))
    End Sub

    Public Shared Sub SaveAllSettings(ByVal DeskTiles As String, ByVal frm As Form)
        ' The coordinates are written without any check, so whatever position the form has is what
        ' a later load restores.
        SaveSetting(DeskTiles, "Settings", "FormLeft19", frm.Left)
        SaveSetting(DeskTiles, "Settings", "FormTop19", frm.Top)
        SaveSetting(DeskTiles, "Settings", "FormWidth19", frm.Width)
        SaveSetting(DeskTiles, "Settings", "FormHeight19", frm.Height)
    End Sub

End Class
