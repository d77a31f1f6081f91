''' <summary>
''' Persists window placement and control values through the VB GetSetting and SaveSetting
''' functions, all under the "Settings" section of the application name passed as DeskTiles.
''' RegistryTools saves and restores one form's bounds and WindowState. It then walks every nested
''' control recursively and stores text boxes, list boxes, combo boxes, check boxes and radio
''' buttons under their control names. RegistryTools2 through RegistryTools12 each store only a
''' form's bounds, under key names ending in the class's own number, so several forms share one
''' section without overwriting each other's entries. Each Load reads exactly the keys its matching
''' Save writes, and a missing key falls back to the form's current value.
''' </summary>
Public Class RegistryTools

#Region "Save and Load"
    ''' <summary>
    ''' Every GetSetting default is the form's current value, so on a first run with no stored keys
    ''' SetBounds leaves the form where it is. A stored value that is not a whole number makes CInt
    ''' throw, and nothing here catches it.
    ''' </summary>
    Public Shared Sub LoadAllSettings(DeskTiles As String, ByVal frm As Form)
        ' Get the form's size and position.

        frm.SetBounds(
            CInt(GetSetting(DeskTiles, "Settings", "FormLeft", frm.Left)),
            CInt(GetSetting(DeskTiles, "Settings", "FormTop", frm.Top)),
            CInt(GetSetting(DeskTiles, "Settings", "FormWidth", frm.Width)),
            CInt(GetSetting(DeskTiles, "Settings", "FormHeight", frm.Height))
        )

        ' Get the form's WindowState.
        Dim wstate As Integer =
            CInt(GetSetting(DeskTiles, "Settings", "FormWindowState", frm.WindowState))
        ' Bounds are applied before the state, so a form stored as maximized gets its saved normal
        ' rectangle as the size it returns to when restored. The Integer converts implicitly to
        ' FormWindowState: 0 is Normal, 1 is Minimized and 2 is Maximized.
        frm.WindowState = wstate

        ' Load the saved values of the child controls.
        LoadChildSettings(DeskTiles, frm)
    End Sub

    ''' <summary>
    ''' Each control is matched by its exact runtime type name, so a class derived from TextBox or
    ''' CheckBox is not restored, though the recursive call still visits its children. Keys are
    ''' control names alone, so two controls with the same Name in different containers read and
    ''' write the same entry.
    ''' </summary>
    Public Shared Sub LoadChildSettings(DeskTiles As String, ByVal parent As Control)
        For Each ctl As Control In parent.Controls
            Select Case ctl.GetType.Name
                Case "TextBox", "ListBox", "ComboBox"
                    ' For a ListBox or ComboBox the stored value is the item text, not an index,
                    ' so assigning Text selects whichever item now has that text.
                    ctl.Text = GetSetting(DeskTiles, "Settings", ctl.Name, ctl.Text)

                Case "CheckBox"
                    Dim chk As CheckBox = DirectCast(ctl, CheckBox)
                    ' Boolean.Parse accepts the "True" and "False" strings written by
                    ' SaveChildSettings; any other stored text raises a FormatException.
                    chk.Checked = Boolean.Parse(GetSetting(DeskTiles, "Settings", ctl.Name, chk.Checked.ToString))

                Case "RadioButton"
                    Dim rad As RadioButton = DirectCast(ctl, RadioButton)
                    ' Checking a RadioButton can clear its siblings in the same container, so the
                    ' restored group relies on the stored values being consistent, with one True
                    ' per group.
                    rad.Checked = Boolean.Parse(GetSetting(DeskTiles, "Settings", ctl.Name, rad.Checked.ToString))
            End Select

            ' The call recurses on every control, not only on containers, which is what reaches
            ' controls inside panels, group boxes and tab pages. A leaf control simply has an
            ' empty Controls collection.
            LoadChildSettings(DeskTiles, ctl)
        Next ctl
    End Sub

    ''' <summary>
    ''' WindowState is written as its integer value. Both branches then store the normal-state
    ''' rectangle, which lets LoadAllSettings restore the size the form returns to.
    ''' </summary>
    Public Shared Sub SaveAllSettings(DeskTiles As String, ByVal frm As Form)
        ' Record the WindowState
        SaveSetting(DeskTiles, "Settings", "FormWindowState", CInt(frm.WindowState))

        ' Save size and location if the form is normal.
        If frm.WindowState = FormWindowState.Normal Then
            SaveSetting(DeskTiles, "Settings", "FormLeft", frm.Left)
            SaveSetting(DeskTiles, "Settings", "FormTop", frm.Top)
            SaveSetting(DeskTiles, "Settings", "FormWidth", frm.Width)
            SaveSetting(DeskTiles, "Settings", "FormHeight", frm.Height)

            ' Save the RestoreBounds if the form is minimized or maximized.
        Else
            ' While the form is minimized or maximized, Left, Top, Width and Height describe that
            ' state rather than the normal window, so RestoreBounds supplies the rectangle the
            ' form had while Normal.
            SaveSetting(DeskTiles, "Settings", "FormLeft", frm.RestoreBounds.Left)
            SaveSetting(DeskTiles, "Settings", "FormTop", frm.RestoreBounds.Top)
            SaveSetting(DeskTiles, "Settings", "FormWidth", frm.RestoreBounds.Width)
            SaveSetting(DeskTiles, "Settings", "FormHeight", frm.RestoreBounds.Height)
        End If

        SaveChildSettings(DeskTiles, frm)
    End Sub

    ''' <summary>
    ''' This walk uses the same type names, section and key names as LoadChildSettings, so every
    ''' value saved here is the one read back there. Check states are written with Boolean.ToString,
    ''' giving "True" or "False".
    ''' </summary>
    Public Shared Sub SaveChildSettings(DeskTiles As String, ByVal parent As Control)
        For Each ctl As Control In parent.Controls
            Select Case ctl.GetType.Name
                Case "TextBox", "ListBox", "ComboBox"
                    SaveSetting(DeskTiles, "Settings", ctl.Name, ctl.Text)
                Case "CheckBox"
                    Dim chk As CheckBox = DirectCast(ctl, CheckBox)
                    SaveSetting(DeskTiles, "Settings", ctl.Name, chk.Checked.ToString)
                Case "RadioButton"
                    Dim rad As RadioButton = DirectCast(ctl, RadioButton)
                    SaveSetting(DeskTiles, "Settings", ctl.Name, rad.Checked.ToString)
            End Select
            ' Recursing here matches the load walk, so nested controls get saved under the same
            ' keys they are later loaded from.
            SaveChildSettings(DeskTiles, ctl)
        Next ctl
    End Sub
#End Region
End Class
''' <summary>
''' Keeps only the bounds of one form, under keys ending in 2; it stores no WindowState and no child
''' control values.
''' </summary>
Public Class RegistryTools2

#Region "Save and Load"
    ''' <summary>
    ''' Reads the four keys that SaveAllSettings below writes, with each defaulting to the form's
    ''' current value, so a form never saved keeps its designer position.
    ''' </summary>
    Public Shared Sub LoadAllSettings(DeskTiles As String, ByVal frm As Form)
        ' Get the form's size and position.

        frm.SetBounds(
            CInt(GetSetting(DeskTiles, "Settings", "FormLeft2", frm.Left)),
            CInt(GetSetting(DeskTiles, "Settings", "FormTop2", frm.Top)),
            CInt(GetSetting(DeskTiles, "Settings", "FormWidth2", frm.Width)),
            CInt(GetSetting(DeskTiles, "Settings", "FormHeight2", frm.Height))
        )

    End Sub


    ''' <summary>
    ''' Writes Left, Top, Width and Height exactly as they are at the time of the call; unlike
    ''' RegistryTools.SaveAllSettings, it does not look at WindowState or RestoreBounds.
    ''' </summary>
    Public Shared Sub SaveAllSettings(DeskTiles As String, ByVal frm As Form)

        SaveSetting(DeskTiles, "Settings", "FormLeft2", frm.Left)
        SaveSetting(DeskTiles, "Settings", "FormTop2", frm.Top)
        SaveSetting(DeskTiles, "Settings", "FormWidth2", frm.Width)
        SaveSetting(DeskTiles, "Settings", "FormHeight2", frm.Height)

    End Sub


#End Region
End Class

''' <summary>
''' Follows the same pattern with the suffix 4; a form must be saved and loaded through the same
''' numbered class, because each class reads only its own keys.
''' </summary>
Public Class RegistryTools4

#Region "Save and Load"
    Public Shared Sub LoadAllSettings(DeskTiles As String, ByVal frm As Form)
        ' Get the form's size and position.

        frm.SetBounds(
            CInt(GetSetting(DeskTiles, "Settings", "FormLeft4", frm.Left)),
            CInt(GetSetting(DeskTiles, "Settings", "FormTop4", frm.Top)),
            CInt(GetSetting(DeskTiles, "Settings", "FormWidth4", frm.Width)),
            CInt(GetSetting(DeskTiles, "Settings", "FormHeight4", frm.Height))
        )

    End Sub


    Public Shared Sub SaveAllSettings(DeskTiles As String, ByVal frm As Form)

        SaveSetting(DeskTiles, "Settings", "FormLeft4", frm.Left)
        SaveSetting(DeskTiles, "Settings", "FormTop4", frm.Top)
        SaveSetting(DeskTiles, "Settings", "FormWidth4", frm.Width)
        SaveSetting(DeskTiles, "Settings", "FormHeight4", frm.Height)

    End Sub


#End Region
End Class


Public Class RegistryTools3

#Region "Save and Load"
    ''' <summary>
    ''' Reads FormLeft3 through FormHeight3, which only RegistryTools3.SaveAllSettings writes.
    ''' </summary>
    Public Shared Sub LoadAllSettings(DeskTiles As String, ByVal frm As Form)
        ' Get the form's size and position.

        frm.SetBounds(
            CInt(GetSetting(DeskTiles, "Settings", "FormLeft3", frm.Left)),
            CInt(GetSetting(DeskTiles, "Settings", "FormTop3", frm.Top)),
            CInt(GetSetting(DeskTiles, "Settings", "FormWidth3", frm.Width)),
            CInt(GetSetting(DeskTiles, "Settings", "FormHeight3", frm.Height))
        )

    End Sub


    ''' <summary>
    ''' Calling this for two different forms makes the later call overwrite the earlier form's
    ''' stored bounds.
    ''' </summary>
    Public Shared Sub SaveAllSettings(DeskTiles As String, ByVal frm As Form)

        SaveSetting(DeskTiles, "Settings", "FormLeft3", frm.Left)
        SaveSetting(DeskTiles, "Settings", "FormTop3", frm.Top)
        SaveSetting(DeskTiles, "Settings", "FormWidth3", frm.Width)
        SaveSetting(DeskTiles, "Settings", "FormHeight3", frm.Height)

    End Sub

#End Region
End Class

Public Class RegistryTools5

#Region "Save and Load"
    Public Shared Sub LoadAllSettings(DeskTiles As String, ByVal frm As Form)
        ' Get the form's size and position.

        frm.SetBounds(
            CInt(GetSetting(DeskTiles, "Settings", "FormLeft5", frm.Left)),
            CInt(GetSetting(DeskTiles, "Settings", "FormTop5", frm.Top)),
            CInt(GetSetting(DeskTiles, "Settings", "FormWidth5", frm.Width)),
            CInt(GetSetting(DeskTiles, "Settings", "FormHeight5", frm.Height))
        )

    End Sub


    ''' <summary>
    ''' For example, a form at Left 100 and Top 50 with a size of 800 by 600 stores FormLeft5 as
    ''' "100" and FormWidth5 as "800". LoadAllSettings later converts these back to integers with
    ''' CInt.
    ''' </summary>
    Public Shared Sub SaveAllSettings(DeskTiles As String, ByVal frm As Form)

        SaveSetting(DeskTiles, "Settings", "FormLeft5", frm.Left)
        SaveSetting(DeskTiles, "Settings", "FormTop5", frm.Top)
        SaveSetting(DeskTiles, "Settings", "FormWidth5", frm.Width)
        SaveSetting(DeskTiles, "Settings", "FormHeight5", frm.Height)

    End Sub

#End Region

End Class

Public Class RegistryTools6

#Region "Save and Load"
    ''' <summary>
    ''' Uses the same pattern with the suffix 6; a non-numeric stored value makes CInt throw here.
    ''' </summary>
    Public Shared Sub LoadAllSettings(DeskTiles As String, ByVal frm As Form)
        ' Get the form's size and position.

        frm.SetBounds(
            CInt(GetSetting(DeskTiles, "Settings", "FormLeft6", frm.Left)),
            CInt(GetSetting(DeskTiles, "Settings", "FormTop6", frm.Top)),
            CInt(GetSetting(DeskTiles, "Settings", "FormWidth6", frm.Width)),
            CInt(GetSetting(DeskTiles, "Settings", "FormHeight6", frm.Height))
        )

    End Sub


    Public Shared Sub SaveAllSettings(DeskTiles As String, ByVal frm As Form)

        SaveSetting(DeskTiles, "Settings", "FormLeft6", frm.Left)
        SaveSetting(DeskTiles, "Settings", "FormTop6", frm.Top)
        SaveSetting(DeskTiles, "Settings", "FormWidth6", frm.Width)
        SaveSetting(DeskTiles, "Settings", "FormHeight6", frm.Height)

    End Sub

#End Region
End Class

Public Class RegistryTools7
#Region "Save and Load"
    ''' <summary>
    ''' Restores the form from the suffix-7 keys, falling back to its current bounds when a key is
    ''' absent.
    ''' </summary>
    Public Shared Sub LoadAllSettings(DeskTiles As String, ByVal frm As Form)
        ' Get the form's size and position.

        frm.SetBounds(
            CInt(GetSetting(DeskTiles, "Settings", "FormLeft7", frm.Left)),
            CInt(GetSetting(DeskTiles, "Settings", "FormTop7", frm.Top)),
            CInt(GetSetting(DeskTiles, "Settings", "FormWidth7", frm.Width)),
            CInt(GetSetting(DeskTiles, "Settings", "FormHeight7", frm.Height))
        )

    End Sub


    Public Shared Sub SaveAllSettings(DeskTiles As String, ByVal frm As Form)

        SaveSetting(DeskTiles, "Settings", "FormLeft7", frm.Left)
        SaveSetting(DeskTiles, "Settings", "FormTop7", frm.Top)
        SaveSetting(DeskTiles, "Settings", "FormWidth7", frm.Width)
        SaveSetting(DeskTiles, "Settings", "FormHeight7", frm.Height)

    End Sub

#End Region
End Class


Public Class RegistryTools8
#Region "Save and Load"
    ''' <summary>
    ''' Reads the suffix-8 keys written by the SaveAllSettings that follows.
    ''' </summary>
    Public Shared Sub LoadAllSettings(DeskTiles As String, ByVal frm As Form)
        ' Get the form's size and position.

        frm.SetBounds(
            CInt(GetSetting(DeskTiles, "Settings", "FormLeft8", frm.Left)),
            CInt(GetSetting(DeskTiles, "Settings", "FormTop8", frm.Top)),
            CInt(GetSetting(DeskTiles, "Settings", "FormWidth8", frm.Width)),
            CInt(GetSetting(DeskTiles, "Settings", "FormHeight8", frm.Height))
        )

    End Sub


    Public Shared Sub SaveAllSettings(DeskTiles As String, ByVal frm As Form)

        SaveSetting(DeskTiles, "Settings", "FormLeft8", frm.Left)
        SaveSetting(DeskTiles, "Settings", "FormTop8", frm.Top)
        SaveSetting(DeskTiles, "Settings", "FormWidth8", frm.Width)
        SaveSetting(DeskTiles, "Settings", "FormHeight8", frm.Height)

    End Sub

#End Region
End Class


Public Class RegistryTools9
#Region "Save and Load"
    ''' <summary>
    ''' Reads only the suffix-9 keys, so values stored by any other numbered class have no effect
    ''' here.
    ''' </summary>
    Public Shared Sub LoadAllSettings(DeskTiles As String, ByVal frm As Form)
        ' Get the form's size and position.

        frm.SetBounds(
            CInt(GetSetting(DeskTiles, "Settings", "FormLeft9", frm.Left)),
            CInt(GetSetting(DeskTiles, "Settings", "FormTop9", frm.Top)),
            CInt(GetSetting(DeskTiles, "Settings", "FormWidth9", frm.Width)),
            CInt(GetSetting(DeskTiles, "Settings", "FormHeight9", frm.Height))
        )

    End Sub


    Public Shared Sub SaveAllSettings(DeskTiles As String, ByVal frm As Form)

        SaveSetting(DeskTiles, "Settings", "FormLeft9", frm.Left)
        SaveSetting(DeskTiles, "Settings", "FormTop9", frm.Top)
        SaveSetting(DeskTiles, "Settings", "FormWidth9", frm.Width)
        SaveSetting(DeskTiles, "Settings", "FormHeight9", frm.Height)

    End Sub

#End Region
End Class

Public Class RegistryTools10
#Region "Save and Load"
    ''' <summary>
    ''' Reads the four FormLeft10 through FormHeight10 values, each defaulting to the form's current
    ''' bound.
    ''' </summary>
    Public Shared Sub LoadAllSettings(DeskTiles As String, ByVal frm As Form)
        ' Get the form's size and position.

        frm.SetBounds(
            CInt(GetSetting(DeskTiles, "Settings", "FormLeft10", frm.Left)),
            CInt(GetSetting(DeskTiles, "Settings", "FormTop10", frm.Top)),
            CInt(GetSetting(DeskTiles, "Settings", "FormWidth10", frm.Width)),
            CInt(GetSetting(DeskTiles, "Settings", "FormHeight10", frm.Height))
        )

    End Sub


    Public Shared Sub SaveAllSettings(DeskTiles As String, ByVal frm As Form)

        SaveSetting(DeskTiles, "Settings", "FormLeft10", frm.Left)
        SaveSetting(DeskTiles, "Settings", "FormTop10", frm.Top)
        SaveSetting(DeskTiles, "Settings", "FormWidth10", frm.Width)
        SaveSetting(DeskTiles, "Settings", "FormHeight10", frm.Height)

    End Sub

#End Region
End Class


Public Class RegistryTools11
#Region "Save and Load"
    ''' <summary>
    ''' Restores the form's bounds from the suffix-11 keys.
    ''' </summary>
    Public Shared Sub LoadAllSettings(DeskTiles As String, ByVal frm As Form)
        ' Get the form's size and position.

        frm.SetBounds(
            CInt(GetSetting(DeskTiles, "Settings", "FormLeft11", frm.Left)),
            CInt(GetSetting(DeskTiles, "Settings", "FormTop11", frm.Top)),
            CInt(GetSetting(DeskTiles, "Settings", "FormWidth11", frm.Width)),
            CInt(GetSetting(DeskTiles, "Settings", "FormHeight11", frm.Height))
        )

    End Sub


    Public Shared Sub SaveAllSettings(DeskTiles As String, ByVal frm As Form)

        SaveSetting(DeskTiles, "Settings", "FormLeft11", frm.Left)
        SaveSetting(DeskTiles, "Settings", "FormTop11", frm.Top)
        SaveSetting(DeskTiles, "Settings", "FormWidth11", frm.Width)
        SaveSetting(DeskTiles, "Settings", "FormHeight11", frm.Height)

    End Sub

#End Region
End Class


Public Class RegistryTools12
#Region "Save and Load"
    ''' <summary>
    ''' Reads the suffix-12 keys, with each falling back to the form's current value when it is
    ''' absent.
    ''' </summary>
    Public Shared Sub LoadAllSettings(DeskTiles As String, ByVal frm As Form)
        ' Get the form's size and position.

        frm.SetBounds(
            CInt(GetSetting(DeskTiles, "Settings", "FormLeft12", frm.Left)),
            CInt(GetSetting(DeskTiles, "Settings", "FormTop12", frm.Top)),
            CInt(GetSetting(DeskTiles, "Settings", "FormWidth12", frm.Width)),
            CInt(GetSetting(DeskTiles, "Settings", "FormHeight12", frm.Height))
        )

    End Sub


    ''' <summary>
    ''' Stores the current bounds under the suffix-12 keys, whatever the form's WindowState is.
    ''' </summary>
    Public Shared Sub SaveAllSettings(DeskTiles As String, ByVal frm As Form)

        SaveSetting(DeskTiles, "Settings", "FormLeft12", frm.Left)
        SaveSetting(DeskTiles, "Settings", "FormTop12", frm.Top)
        SaveSetting(DeskTiles, "Settings", "FormWidth12", frm.Width)
        SaveSetting(DeskTiles, "Settings", "FormHeight12", frm.Height)

    End Sub

#End Region
End Class
