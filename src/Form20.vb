''' <summary>
''' A small borderless-style info window that the user drags by its body, whose eight link labels
''' each open a web page and then push the app's other windows out of the way. Mouse down, move and
''' up on the form share the drag flag and grab offset, so the window follows the cursor until the
''' button is released. Load restores saved settings and closing saves them, both through
''' RegistryTools10 keyed by the product name. Entering the form or any label swaps the background
''' to a hover image and leaving swaps it back.
''' </summary>
Public Class Form20
    ''' <summary>
    ''' True only between a MouseDown and the next MouseUp; MouseMove repositions the window only
    ''' while it is set.
    ''' </summary>
    Private drag As Boolean
    ''' <summary>
    ''' Horizontal distance in pixels from the form's left edge to the cursor at the moment the drag
    ''' began, kept fixed for the whole drag.
    ''' </summary>
    Private mousex As Integer
    ''' <summary>
    ''' Vertical counterpart of mousex, measured from the form's top edge.
    ''' </summary>
    Private mousey As Integer

    ''' <summary>
    ''' Wraps the given control in a MoveControl that allows resizing from every edge and corner but
    ''' not moving. The new object is held only in a local, so this form keeps no reference to it
    ''' afterwards.
    ''' </summary>
    Private Sub SetupMoveControl(ByRef control As Control)
        'Create a new move control
        Dim moveCtrl As New MoveControl(control)
        'Start off not allowing the form to move
        moveCtrl.AllowMoving = False
        ' The eight directions are combined with Or as bit flags, so every side and every corner
        ' can be resized.
        moveCtrl.AllowResizeFlags = MoveControl.ResizeDirection.Left Or MoveControl.ResizeDirection.TopLeft Or MoveControl.ResizeDirection.Top Or MoveControl.ResizeDirection.TopRight Or MoveControl.ResizeDirection.Right Or MoveControl.ResizeDirection.BottomRight Or MoveControl.ResizeDirection.Bottom Or MoveControl.ResizeDirection.BottomLeft
    End Sub

    ''' <summary>
    ''' Saving here and loading in Form20_Load pass the same product name and this same form, so
    ''' what is written on close is what comes back on the next load.
    ''' </summary>
    Private Sub Form20_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        RegistryTools10.SaveAllSettings(Application.ProductName, Me)
    End Sub
    ''' <summary>
    ''' Starts a drag. It is wired only to the form itself, so pressing on Label1 or a link label
    ''' does not start one.
    ''' </summary>
    Private Sub Form20_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown
        drag = True
        ' Cursor.Position is in screen coordinates, the same space as Left and Top. For example,
        ' with Left = 100 and the cursor at X = 130, mousex becomes 30.
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    ''' <summary>
    ''' Keeps the grab point under the cursor. Continuing the example, when the cursor reaches X =
    ''' 180, Left becomes 180 - 30 = 150, so the form moves by the same 50 pixels the cursor did.
    ''' </summary>
    Private Sub Form20_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove
        If drag Then
            ' Top is set before Left, so each move assigns the position in two steps.
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
        End If
    End Sub

    ''' <summary>
    ''' Ends the drag. Until this runs, any mouse movement over the form keeps moving it.
    ''' </summary>
    Private Sub Form20_MouseUp(sender As Object, e As MouseEventArgs) Handles Me.MouseUp
        drag = False
    End Sub
    ''' <summary>
    ''' Same offset capture as Form20_MouseDown, but with no Handles clause it runs only if attached
    ''' with AddHandler.
    ''' </summary>
    Private Sub Form1_MouseDown(sender As Object, e As MouseEventArgs)
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    ''' <summary>
    ''' Mirrors Form20_MouseMove and uses the same drag flag and offsets, so a drag started in one
    ''' handler pair can be continued by the other.
    ''' </summary>
    Private Sub Form1_MouseMove(sender As Object, e As MouseEventArgs)
        If drag Then
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
        End If
    End Sub

    ''' <summary>
    ''' Clears the shared drag flag, just as Form20_MouseUp does.
    ''' </summary>
    Private Sub Form1_MouseUp(sender As Object, e As MouseEventArgs)
        drag = False
    End Sub

    Private Sub Form20_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' Runs before the form is first shown, so any restored values are in place before the user
        ' sees the window.
        RegistryTools10.LoadAllSettings(Application.ProductName, Me)
    End Sub

    ''' <summary>
    ''' Opens the linked page through BrowserExec and then clears the desktop for it. CreateTile and
    ''' Form2 are closed, Main is minimized, and the other windows lose TopMost so that they no
    ''' longer stay above the new browser window. The other seven link handlers repeat this sequence
    ''' with only the address changed.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Dim url As String
        url = "http://www.deviantart.com"
        ' The browser is launched first; the window changes below follow whether or not it has
        ' appeared yet.
        BrowserExec.LaunchNewBrowser(url)

        'forms
        CreateTile.Close()
        ' CreateTile and Form2 are closed rather than lowered, unlike the forms further down,
        ' which stay open.
        Form2.Close()
        ' Main is only minimized, not closed, so it can be restored later.
        Main.WindowState = FormWindowState.Minimized
        ' Setting TopMost to False does not hide, move or close these forms; it only stops them
        ' from staying in front of other applications' windows.
        Form15.TopMost = False
        Form21.TopMost = False
        Form22.TopMost = False
        Form23.TopMost = False
        Form10.TopMost = False
        Form11.TopMost = False
        Form12.TopMost = False
        Form13.TopMost = False
        Form16.TopMost = False
        Form17.TopMost = False
        Form19.TopMost = False
        ' This form is lowered too, so it stops staying above the browser even though it remains
        ' open.
        Me.TopMost = False
        Form3.TopMost = False
        Form4.TopMost = False
        Form5.TopMost = False
        Form6.TopMost = False
        Form7.TopMost = False
        Form8.TopMost = False
        Form18.TopMost = False
        Form9.TopMost = False
    End Sub

    ''' <summary>
    ''' Same browser-and-lower sequence as LinkLabel1, for a different address.
    ''' </summary>
    Private Sub LinkLabel2_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        Dim url As String
        url = "http://www.winmatrix.com"
        BrowserExec.LaunchNewBrowser(url)

        'forms
        CreateTile.Close()
        Form2.Close()
        Main.WindowState = FormWindowState.Minimized
        Form15.TopMost = False
        Form21.TopMost = False
        Form22.TopMost = False
        Form23.TopMost = False
        Form10.TopMost = False
        Form11.TopMost = False
        Form12.TopMost = False
        Form13.TopMost = False
        Form16.TopMost = False
        Form17.TopMost = False
        Form19.TopMost = False
        Me.TopMost = False
        Form3.TopMost = False
        Form4.TopMost = False
        Form5.TopMost = False
        Form6.TopMost = False
        Form7.TopMost = False
        Form8.TopMost = False
        Form18.TopMost = False
        Form9.TopMost = False
    End Sub

    ''' <summary>
    ''' Same sequence as LinkLabel1; any change to the list of forms must be made in all eight link
    ''' handlers.
    ''' </summary>
    Private Sub LinkLabel3_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        Dim url As String
        url = "http://www.tweaks.com"
        BrowserExec.LaunchNewBrowser(url)

        'forms
        CreateTile.Close()
        Form2.Close()
        Main.WindowState = FormWindowState.Minimized
        Form15.TopMost = False
        Form21.TopMost = False
        Form22.TopMost = False
        Form23.TopMost = False
        Form10.TopMost = False
        Form11.TopMost = False
        Form12.TopMost = False
        Form13.TopMost = False
        Form16.TopMost = False
        Form17.TopMost = False
        Form19.TopMost = False
        Me.TopMost = False
        Form3.TopMost = False
        Form4.TopMost = False
        Form5.TopMost = False
        Form6.TopMost = False
        Form7.TopMost = False
        Form8.TopMost = False
        Form18.TopMost = False
        Form9.TopMost = False
    End Sub

    ''' <summary>
    ''' Same sequence as LinkLabel1, for a different address.
    ''' </summary>
    Private Sub LinkLabel4_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel4.LinkClicked
        Dim url As String
        url = "http://www.twitter.com"
        BrowserExec.LaunchNewBrowser(url)

        'forms
        CreateTile.Close()
        Form2.Close()
        Main.WindowState = FormWindowState.Minimized
        Form15.TopMost = False
        Form21.TopMost = False
        Form22.TopMost = False
        Form23.TopMost = False
        Form10.TopMost = False
        Form11.TopMost = False
        Form12.TopMost = False
        Form13.TopMost = False
        Form16.TopMost = False
        Form17.TopMost = False
        Form19.TopMost = False
        Me.TopMost = False
        Form3.TopMost = False
        Form4.TopMost = False
        Form5.TopMost = False
        Form6.TopMost = False
        Form7.TopMost = False
        Form8.TopMost = False
        Form18.TopMost = False
        Form9.TopMost = False
    End Sub

    ''' <summary>
    ''' Same sequence as LinkLabel1, for a different address.
    ''' </summary>
    Private Sub LinkLabel5_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel5.LinkClicked
        Dim url As String
        url = "http://www.plus.google.com"
        BrowserExec.LaunchNewBrowser(url)

        'forms
        CreateTile.Close()
        Form2.Close()
        Main.WindowState = FormWindowState.Minimized
        Form15.TopMost = False
        Form21.TopMost = False
        Form22.TopMost = False
        Form23.TopMost = False
        Form10.TopMost = False
        Form11.TopMost = False
        Form12.TopMost = False
        Form13.TopMost = False
        Form16.TopMost = False
        Form17.TopMost = False
        Form19.TopMost = False
        Me.TopMost = False
        Form3.TopMost = False
        Form4.TopMost = False
        Form5.TopMost = False
        Form6.TopMost = False
        Form7.TopMost = False
        Form8.TopMost = False
        Form18.TopMost = False
        Form9.TopMost = False
    End Sub

    ''' <summary>
    ''' Same sequence as LinkLabel1, for a different address.
    ''' </summary>
    Private Sub LinkLabel6_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel6.LinkClicked
        Dim url As String
        url = "http://www.askvg.com"
        BrowserExec.LaunchNewBrowser(url)

        'forms
        CreateTile.Close()
        Form2.Close()
        Main.WindowState = FormWindowState.Minimized
        Form15.TopMost = False
        Form21.TopMost = False
        Form22.TopMost = False
        Form23.TopMost = False
        Form10.TopMost = False
        Form11.TopMost = False
        Form12.TopMost = False
        Form13.TopMost = False
        Form16.TopMost = False
        Form17.TopMost = False
        Form19.TopMost = False
        Me.TopMost = False
        Form3.TopMost = False
        Form4.TopMost = False
        Form5.TopMost = False
        Form6.TopMost = False
        Form7.TopMost = False
        Form8.TopMost = False
        Form18.TopMost = False
        Form9.TopMost = False
    End Sub

    ''' <summary>
    ''' Same sequence as LinkLabel1, for a different address.
    ''' </summary>
    Private Sub LinkLabel7_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel7.LinkClicked
        Dim url As String
        url = "http://www.softpedia.com"
        BrowserExec.LaunchNewBrowser(url)

        'forms
        CreateTile.Close()
        Form2.Close()
        Main.WindowState = FormWindowState.Minimized
        Form15.TopMost = False
        Form21.TopMost = False
        Form22.TopMost = False
        Form23.TopMost = False
        Form10.TopMost = False
        Form11.TopMost = False
        Form12.TopMost = False
        Form13.TopMost = False
        Form16.TopMost = False
        Form17.TopMost = False
        Form19.TopMost = False
        Me.TopMost = False
        Form3.TopMost = False
        Form4.TopMost = False
        Form5.TopMost = False
        Form6.TopMost = False
        Form7.TopMost = False
        Form8.TopMost = False
        Form18.TopMost = False
        Form9.TopMost = False
    End Sub

    ''' <summary>
    ''' Same sequence as LinkLabel1, for a different address.
    ''' </summary>
    Private Sub LinkLabel8_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel8.LinkClicked
        Dim url As String
        url = "http://www.facebook.com"
        BrowserExec.LaunchNewBrowser(url)

        'forms
        CreateTile.Close()
        Form2.Close()
        Main.WindowState = FormWindowState.Minimized
        Form15.TopMost = False
        Form21.TopMost = False
        Form22.TopMost = False
        Form23.TopMost = False
        Form10.TopMost = False
        Form11.TopMost = False
        Form12.TopMost = False
        Form13.TopMost = False
        Form16.TopMost = False
        Form17.TopMost = False
        Form19.TopMost = False
        Me.TopMost = False
        Form3.TopMost = False
        Form4.TopMost = False
        Form5.TopMost = False
        Form6.TopMost = False
        Form7.TopMost = False
        Form8.TopMost = False
        Form18.TopMost = False
        Form9.TopMost = False
    End Sub


    Private Sub Label1_Click(sender As System.Object, e As System.EventArgs) Handles Label1.Click

    End Sub
    ''' <summary>
    ''' Shows the hover image while the pointer is over the form.
    ''' </summary>
    Private Sub Form20_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter
        Me.BackgroundImage = My.Resources._1Royal_Blue
    End Sub
    ''' <summary>
    ''' Label1 and every link label set the same hover image on entry. Moving from the form onto a
    ''' label raises the form's MouseLeave and then the label's MouseEnter, so the hover image is
    ''' put back right away.
    ''' </summary>
    Private Sub Label1_MouseEnter(sender As Object, e As EventArgs) Handles Label1.MouseEnter
        Me.BackgroundImage = My.Resources._1Royal_Blue
    End Sub
    Private Sub LinkLabel1_MouseEnter(sender As Object, e As EventArgs) Handles LinkLabel1.MouseEnter
        Me.BackgroundImage = My.Resources._1Royal_Blue
    End Sub
    Private Sub LinkLabel2_MouseEnter(sender As Object, e As EventArgs) Handles LinkLabel2.MouseEnter
        Me.BackgroundImage = My.Resources._1Royal_Blue
    End Sub
    Private Sub LinkLabel6_MouseEnter(sender As Object, e As EventArgs) Handles LinkLabel6.MouseEnter
        Me.BackgroundImage = My.Resources._1Royal_Blue
    End Sub
    Private Sub LinkLabel7_MouseEnter(sender As Object, e As EventArgs) Handles LinkLabel7.MouseEnter
        Me.BackgroundImage = My.Resources._1Royal_Blue
    End Sub
    Private Sub LinkLabel5_MouseEnter(sender As Object, e As EventArgs) Handles LinkLabel5.MouseEnter
        Me.BackgroundImage = My.Resources._1Royal_Blue
    End Sub
    Private Sub LinkLabel4_MouseEnter(sender As Object, e As EventArgs) Handles LinkLabel4.MouseEnter
        Me.BackgroundImage = My.Resources._1Royal_Blue
    End Sub
    Private Sub LinkLabel8_MouseEnter(sender As Object, e As EventArgs) Handles LinkLabel8.MouseEnter
        Me.BackgroundImage = My.Resources._1Royal_Blue
    End Sub
    Private Sub LinkLabel3_MouseEnter(sender As Object, e As EventArgs) Handles LinkLabel3.MouseEnter
        Me.BackgroundImage = My.Resources._1Royal_Blue
    End Sub


    ''' <summary>
    ''' Restores the normal image when the pointer leaves a label. If the pointer passes back onto
    ''' the form, Form20_MouseEnter sets the hover image again.
    ''' </summary>
    Private Sub LinkLabel3_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles LinkLabel3.MouseLeave
        Me.BackgroundImage = My.Resources.Royal_Blue
    End Sub
    Private Sub LinkLabel8_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles LinkLabel8.MouseLeave
        Me.BackgroundImage = My.Resources.Royal_Blue
    End Sub
    Private Sub LinkLabel4_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles LinkLabel4.MouseLeave
        Me.BackgroundImage = My.Resources.Royal_Blue
    End Sub
    Private Sub LinkLabel5_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles LinkLabel5.MouseLeave
        Me.BackgroundImage = My.Resources.Royal_Blue
    End Sub
    Private Sub LinkLabel7_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles LinkLabel7.MouseLeave
        Me.BackgroundImage = My.Resources.Royal_Blue
    End Sub
    Private Sub LinkLabel6_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles LinkLabel6.MouseLeave
        Me.BackgroundImage = My.Resources.Royal_Blue
    End Sub
    Private Sub LinkLabel2_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles LinkLabel2.MouseLeave
        Me.BackgroundImage = My.Resources.Royal_Blue
    End Sub
    Private Sub LinkLabel1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles LinkLabel1.MouseLeave
        Me.BackgroundImage = My.Resources.Royal_Blue
    End Sub
    Private Sub Label1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label1.MouseLeave
        Me.BackgroundImage = My.Resources.Royal_Blue
    End Sub
    ''' <summary>
    ''' Leaving the form entirely restores the normal background, because no enter handler follows.
    ''' </summary>
    Private Sub Form20_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseLeave
        Me.BackgroundImage = My.Resources.Royal_Blue
    End Sub
End Class
