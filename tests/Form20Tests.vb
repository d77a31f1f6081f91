''' <summary>
''' The Websites tile's jobs, with its real default-instance forms. The test command points
''' BROWSER at stubs/browser, BROWSER_LOG at its log and HOME at a new folder for the settings.
''' </summary>
Public Class Form20Tests
    ''' <summary>Raises a control's event through its protected On... method, as a user's action does.</summary>
    Private Shared Sub Raise(target As Control, eventName As String, e As EventArgs)
        ' The protected On method is called directly, so the control's handlers run as for a real
        ' action, with no shown window and no message loop.
        target.GetType().GetMethod("On" & eventName, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(target, {e})
    End Sub

    Private Shared Function Pixel(tile As Form) As Color
        ' The top-left pixel identifies the image; HoverLightsTheTile first checks that the two
        ' images differ there.
        Return DirectCast(tile.BackgroundImage, Bitmap).GetPixel(0, 0)
    End Function

    <Fact>
    Public Sub LinksOpenTheirSiteAndClearTheDesktop()
        Dim log As String = Environment.GetEnvironmentVariable("BROWSER_LOG")
        Dim tile As New Form20()
        For Each link As LinkLabel In {tile.LinkLabel1, tile.LinkLabel8}
            ' The default instances are read again on each pass, because My.Forms hands out a new
            ' instance once the previous one is disposed by the first click.
            Dim createTile As Form = MyProject.Forms.CreateTile
            Dim form2 As Form = MyProject.Forms.Form2
            createTile.Show()
            form2.Show()
            ' These four lines set the state the click is expected to undo.
            MyProject.Forms.Main.WindowState = FormWindowState.Normal
            tile.TopMost = True
            MyProject.Forms.Form15.TopMost = True
            MyProject.Forms.Form9.TopMost = True

            Raise(link, "LinkClicked", New LinkLabelLinkClickedEventArgs(link.Links(0)))
            Assert.True(createTile.IsDisposed)
            Assert.True(form2.IsDisposed)
            Assert.Equal(FormWindowState.Minimized, MyProject.Forms.Main.WindowState)
            Assert.False(tile.TopMost)
            Assert.False(MyProject.Forms.Form15.TopMost)
            Assert.False(MyProject.Forms.Form9.TopMost)
        Next

        Dim waited As Stopwatch = Stopwatch.StartNew()
        ' The browser stub runs in its own process and writes its log later, so this waits for two
        ' lines or at most 20 seconds; AndAlso binds tighter than OrElse.
        Do Until IO.File.Exists(log) AndAlso IO.File.ReadAllLines(log).Length >= 2 OrElse waited.Elapsed.TotalSeconds > 20
            Threading.Thread.Sleep(100)
        Loop
        ' The lines are sorted because the two browser processes may finish in either order.
        Assert.Equal({"http://www.deviantart.com", "http://www.facebook.com"}, IO.File.ReadAllLines(log).OrderBy(Function(url) url))
    End Sub

    <Fact>
    Public Sub DragMovesTheTileUntilRelease()
        Dim tile As New Form20()
        tile.Location = New Point(100, 100)
        Cursor.Position = New Point(130, 120)
        Raise(tile, "MouseDown", New MouseEventArgs(MouseButtons.Left, 1, 30, 20, 0))
        ' The cursor moves by (50, 80) from the press, so the tile at (100, 100) is expected at
        ' (150, 180).
        Cursor.Position = New Point(180, 200)
        Raise(tile, "MouseMove", New MouseEventArgs(MouseButtons.Left, 0, 30, 20, 0))
        Assert.Equal(New Point(150, 180), tile.Location)

        Raise(tile, "MouseUp", New MouseEventArgs(MouseButtons.Left, 1, 30, 20, 0))
        Cursor.Position = New Point(300, 300)
        ' Once released, a move with no button must leave the tile where the drag ended.
        Raise(tile, "MouseMove", New MouseEventArgs(MouseButtons.None, 0, 150, 120, 0))
        Assert.Equal(New Point(150, 180), tile.Location)
    End Sub

    <Fact>
    Public Sub HoverLightsTheTile()
        Dim tile As New Form20()
        ' Each resource read returns a new Bitmap, so the two reference colours are taken once
        ' here.
        Dim resting As Color = Resources.Royal_Blue.GetPixel(0, 0)
        Dim lit As Color = Resources._1Royal_Blue.GetPixel(0, 0)
        Assert.NotEqual(resting, lit)
        Assert.Equal(resting, Pixel(tile))

        Raise(tile, "MouseEnter", EventArgs.Empty)
        Assert.Equal(lit, Pixel(tile))
        Raise(tile, "MouseLeave", EventArgs.Empty)
        Assert.Equal(resting, Pixel(tile))
        ' Hovering a link on the tile must light the tile as well.
        Raise(tile.LinkLabel5, "MouseEnter", EventArgs.Empty)
        Assert.Equal(lit, Pixel(tile))
        Raise(tile.LinkLabel5, "MouseLeave", EventArgs.Empty)
        Assert.Equal(resting, Pixel(tile))
    End Sub

    <Fact>
    Public Sub TileRemembersItsPlace()
        Dim first As New Form20()
        first.Show()
        ' HOME is a new folder, so nothing is stored yet and the first show must keep the designer
        ' size.
        Assert.Equal(New Form20().Size, first.Size)
        first.SetBounds(50, 60, 400, 200)
        ' Closing is expected to store the bounds that the next tile restores on Show.
        first.Close()

        Dim second As New Form20()
        second.Show()
        Assert.Equal(New Rectangle(50, 60, 400, 200), second.Bounds)
        second.Dispose()
    End Sub
End Class
