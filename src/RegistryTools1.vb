''' <summary>
''' Keeps one form's position and size in the per-user Visual Basic settings store, under the given
''' application name, the "Settings" section and keys ending in 1; LoadAllSettings reads back what
''' SaveAllSettings last wrote.
''' </summary>
Public Class RegistryTools1
    Public Shared Sub LoadAllSettings(ByVal DeskTiles As String, ByVal frm As Form)
        ' Each lookup defaults to the form's current value, so if FormLeft1 is absent and Left is
        ' 100, GetSetting returns "100" and that edge stays where it is.
        frm.SetBounds(
        GetSetting(DeskTiles, "Settings", "FormLeft1", frm.Left),
        GetSetting(DeskTiles, "Settings", "FormTop1", frm.Top),
        GetSetting(DeskTiles, "Settings", "FormWidth1", frm.Width),
        GetSetting(DeskTiles, "Settings", "FormHeight1", frm.Height))
    End Sub

    Public Shared Sub SaveAllSettings(ByVal DeskTiles As String, ByVal frm As Form)
        SaveSetting(DeskTiles, "Settings", "FormLeft1", frm.Left)
        SaveSetting(DeskTiles, "Settings", "FormTop1", frm.Top)
        SaveSetting(DeskTiles, "Settings", "FormWidth1", frm.Width)
        SaveSetting(DeskTiles, "Settings", "FormHeight1", frm.Height)
    End Sub

End Class
