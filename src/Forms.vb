' The program's other windows, which this part of the program does not hold. The Websites tile
' (Form20) only closes, minimizes and un-tops their default instances, so each is a plain form.

Public Class Main
    Inherits Form
End Class

Public Class CreateTile
    Inherits Form
End Class

Public Class Form2
    Inherits Form
End Class

Public Class Form3
    Inherits Form
End Class

Public Class Form4
    Inherits Form
End Class

Public Class Form5
    Inherits Form
End Class

Public Class Form6
    Inherits Form
End Class

Public Class Form7
    Inherits Form
End Class

Public Class Form8
    Inherits Form
End Class

Public Class Form9
    Inherits Form
End Class

Public Class Form10
    Inherits Form
End Class

Public Class Form11
    Inherits Form
End Class

Public Class Form12
    Inherits Form
End Class

Public Class Form13
    Inherits Form
End Class

Public Class Form15
    Inherits Form
End Class

Public Class Form16
    Inherits Form
End Class

Public Class Form17
    Inherits Form
End Class

Public Class Form18
    Inherits Form
End Class

Public Class Form19
    Inherits Form
End Class

Public Class Form21
    Inherits Form
End Class

Public Class Form22
    Inherits Form
End Class

Public Class Form23
    Inherits Form
End Class
