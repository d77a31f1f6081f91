''' <summary>
''' The settings classes, each test under an application name of its own.
''' </summary>
Public Class RegistryToolsTests
    <Fact>
    Public Sub MainFormGetsItsValuesAndBoundsBack()
        ' The form is never shown, and the controls sit inside a panel, so the load must reach
        ' controls nested in containers.
        Dim frm As New Form()
        Dim panel As New Panel()
        Dim text As New TextBox() With {.Name = "Text1", .Text = "saved"}
        Dim check As New CheckBox() With {.Name = "Check1", .Checked = True}
        Dim radio As New RadioButton() With {.Name = "Radio1", .Checked = True}
        Dim combo As New ComboBox() With {.Name = "Combo1", .Text = "chosen"}
        panel.Controls.AddRange({text, check, radio, combo})
        frm.Controls.Add(panel)
        frm.SetBounds(10, 20, 300, 200)
        RegistryTools.SaveAllSettings("MainFormTest", frm)

        ' Every value is changed so that the load visibly restores each one.
        frm.SetBounds(40, 50, 500, 400)
        text.Text = "changed"
        check.Checked = False
        radio.Checked = False
        combo.Text = "other"
        RegistryTools.LoadAllSettings("MainFormTest", frm)
        Assert.Equal(New Rectangle(10, 20, 300, 200), frm.Bounds)
        Assert.Equal("saved", text.Text)
        Assert.True(check.Checked)
        Assert.True(radio.Checked)
        Assert.Equal("chosen", combo.Text)
    End Sub

    <Fact>
    Public Sub MaximizedFormStoresRestoreBoundsAndComesBackMaximized()
        Dim frm As New Form()
        frm.SetBounds(10, 20, 300, 200)
        ' Maximizing an unshown form still sets RestoreBounds to the earlier bounds, which the
        ' save is expected to store instead of the maximized size.
        frm.WindowState = FormWindowState.Maximized
        RegistryTools.SaveAllSettings("MaximizedTest", frm)
        ' GetSetting reads the same application, section and key that the class writes, and
        ' returns the text form of the number.
        Assert.Equal(frm.RestoreBounds.Left.ToString(), GetSetting("MaximizedTest", "Settings", "FormLeft"))
        Assert.Equal(frm.RestoreBounds.Height.ToString(), GetSetting("MaximizedTest", "Settings", "FormHeight"))

        Dim other As New Form()
        ' A fresh form given the stored settings must come back maximized.
        RegistryTools.LoadAllSettings("MaximizedTest", other)
        Assert.Equal(FormWindowState.Maximized, other.WindowState)
    End Sub

    <Fact>
    Public Sub StoredBoundThatIsNoNumberThrows()
        ' The stored text is not a number, and the load is expected to fail converting it with
        ' InvalidCastException.
        SaveSetting("NotNumberTest", "Settings", "FormLeft", "left")
        Assert.Throws(Of InvalidCastException)(Sub() RegistryTools.LoadAllSettings("NotNumberTest", New Form()))
    End Sub

    <Fact>
    Public Sub TilesKeepSeparateBoundsAndMissingKeysKeepTheCurrentOnes()
        Dim tile2 As New Form(), tile15 As New Form()
        tile2.SetBounds(10, 20, 300, 200)
        tile15.SetBounds(60, 70, 350, 250)
        ' Both classes write under the same application name and must not overwrite each other's
        ' bounds.
        RegistryTools2.SaveAllSettings("TilesTest", tile2)
        RegistryTools15.SaveAllSettings("TilesTest", tile15)

        tile2.SetBounds(0, 0, 100, 100)
        tile15.SetBounds(0, 0, 100, 100)
        RegistryTools2.LoadAllSettings("TilesTest", tile2)
        RegistryTools15.LoadAllSettings("TilesTest", tile15)
        Assert.Equal(New Rectangle(10, 20, 300, 200), tile2.Bounds)
        Assert.Equal(New Rectangle(60, 70, 350, 250), tile15.Bounds)

        ' RegistryTools1 has nothing stored under this name, so its missing keys must leave the
        ' current bounds untouched.
        RegistryTools1.LoadAllSettings("TilesTest", tile15)
        Assert.Equal(New Rectangle(60, 70, 350, 250), tile15.Bounds)
    End Sub
End Class
