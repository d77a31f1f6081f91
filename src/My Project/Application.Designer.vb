Namespace My
    Partial Friend Class MyApplication
        ''' <summary>
        ''' The Websites tile is the one window this part of the program holds, so it starts it.
        ''' </summary>
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.DeskTiles.Form20
        End Sub
    End Class
End Namespace
