''' <summary>
''' Lets the user move a control by pressing on it and dragging, and resize it by dragging an edge
''' or corner whose ResizeDirection flag is allowed.
''' </summary>
Public Class MoveControl
    ''' <summary>
    ''' Each direction has its own bit, so AllowResizeFlags can hold any mix of edges and corners,
    ''' while EdgeAt yields at most one bit.
    ''' </summary>
    <Flags()>
    Public Enum ResizeDirection
        Left = 1
        TopLeft = 2
        Top = 4
        TopRight = 8
        Right = 16
        BottomRight = 32
        Bottom = 64
        BottomLeft = 128
    End Enum

    ''' <summary>How close to an edge, in pixels, a press resizes instead of moving.</summary>
    Private Const Grip As Integer = 5

    ''' <summary>
    ''' Both properties start False and 0, so a new MoveControl does nothing on a press until one of
    ''' them is set.
    ''' </summary>
    Public Property AllowMoving As Boolean
    Public Property AllowResizeFlags As ResizeDirection

    ''' <summary>
    ''' WithEvents lets the Handles clauses below attach to whatever control is passed to New.
    ''' </summary>
    Private WithEvents ctrl As Control
    ''' <summary>
    ''' Set on a left press that hits an allowed edge or may move, cleared on any button release;
    ''' while False, moves only change the cursor.
    ''' </summary>
    Private pressed As Boolean
    Private direction As ResizeDirection
    ''' <summary>
    ''' Screen coordinates of the press, so later moves can be measured independently of where the
    ''' control now sits.
    ''' </summary>
    Private start As Point
    Private startBounds As Rectangle

    Public Sub New(control As Control)
        ctrl = control
    End Sub

    ''' <summary>
    ''' The allowed edge or corner under a point in the control's coordinates, or 0 for none.
    ''' </summary>
    Private Function EdgeAt(p As Point) As ResizeDirection
        ' The grip strips are Grip pixels deep inside each border; with a width of 100, X 0 to 4
        ' is left and X 95 to 99 is right.
        Dim l As Boolean = p.X < Grip, r As Boolean = p.X >= ctrl.Width - Grip
        Dim t As Boolean = p.Y < Grip, b As Boolean = p.Y >= ctrl.Height - Grip
        Dim edge As ResizeDirection
        ' Corners are tested before plain edges so the Grip-by-Grip squares at the corners resize
        ' diagonally; on a control narrower than twice Grip, left wins over right.
        If t AndAlso l Then
            edge = ResizeDirection.TopLeft
        ElseIf t AndAlso r Then
            edge = ResizeDirection.TopRight
        ElseIf b AndAlso r Then
            edge = ResizeDirection.BottomRight
        ElseIf b AndAlso l Then
            edge = ResizeDirection.BottomLeft
        ElseIf l Then
            edge = ResizeDirection.Left
        ElseIf t Then
            edge = ResizeDirection.Top
        ElseIf r Then
            edge = ResizeDirection.Right
        ElseIf b Then
            edge = ResizeDirection.Bottom
        End If
        ' A corner that is not allowed gives 0 rather than its edge: with only Left allowed, a
        ' press at (2, 2) finds TopLeft, masks it to 0, and so moves if AllowMoving.
        Return edge And AllowResizeFlags
    End Function

    Private Sub ctrl_MouseDown(sender As Object, e As MouseEventArgs) Handles ctrl.MouseDown
        If e.Button <> MouseButtons.Left Then Return
        direction = EdgeAt(e.Location)
        ' Any button other than left returns before this line, leaving pressed unchanged.
        pressed = direction <> 0 OrElse AllowMoving
        start = Control.MousePosition
        startBounds = ctrl.Bounds
    End Sub

    Private Sub ctrl_MouseMove(sender As Object, e As MouseEventArgs) Handles ctrl.MouseMove
        If Not pressed Then
            ' Cursor feedback is given only while no drag is under way.
            Select Case EdgeAt(e.Location)
                Case ResizeDirection.Left, ResizeDirection.Right
                    ctrl.Cursor = Cursors.SizeWE
                Case ResizeDirection.Top, ResizeDirection.Bottom
                    ctrl.Cursor = Cursors.SizeNS
                Case ResizeDirection.TopLeft, ResizeDirection.BottomRight
                    ctrl.Cursor = Cursors.SizeNWSE
                Case ResizeDirection.TopRight, ResizeDirection.BottomLeft
                    ctrl.Cursor = Cursors.SizeNESW
                Case Else
                    ctrl.Cursor = Cursors.Default
            End Select
            Return
        End If
        ' Measured on the screen, so the offsets stay right while the control itself moves.
        Dim dx As Integer = Control.MousePosition.X - start.X
        Dim dy As Integer = Control.MousePosition.Y - start.Y
        ' Each move starts from the bounds at the press, so dx and dy are totals since the press
        ' and errors never accumulate.
        Dim bounds As Rectangle = startBounds
        ' Direction 0 while pressed can only mean moving, because MouseDown sets pressed for 0
        ' only when AllowMoving is True.
        If direction = 0 Then
            bounds.Offset(dx, dy)
        End If
        ' A left-side drag keeps the right edge fixed: from bounds (10, 10, 100, 50) and dx = -20,
        ' X becomes -10 and Width 120, so the right edge stays at 110.
        If (direction And (ResizeDirection.Left Or ResizeDirection.TopLeft Or ResizeDirection.BottomLeft)) <> 0 Then
            bounds.X += dx
            bounds.Width -= dx
        End If
        If (direction And (ResizeDirection.Right Or ResizeDirection.TopRight Or ResizeDirection.BottomRight)) <> 0 Then
            bounds.Width += dx
        End If
        If (direction And (ResizeDirection.Top Or ResizeDirection.TopLeft Or ResizeDirection.TopRight)) <> 0 Then
            bounds.Y += dy
            bounds.Height -= dy
        End If
        If (direction And (ResizeDirection.Bottom Or ResizeDirection.BottomLeft Or ResizeDirection.BottomRight)) <> 0 Then
            bounds.Height += dy
        End If
        ' Location and size are applied in one assignment.
        ctrl.Bounds = bounds
    End Sub

    Private Sub ctrl_MouseUp(sender As Object, e As MouseEventArgs) Handles ctrl.MouseUp
        ' Released whatever the button, so later moves return to cursor feedback.
        pressed = False
    End Sub
End Class
