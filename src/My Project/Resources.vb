Namespace My.Resources
    ''' <summary>
    ''' The tile's background images, embedded in the assembly as PNG files from src/Resources.
    ''' Each read returns a new Bitmap, as generated resource properties do.
    ''' </summary>
    Friend Module Resources
        Private Function Load(name As String) As Bitmap
            Return New Bitmap(GetType(Resources).Assembly.GetManifestResourceStream("DeskTiles." & name & ".png"))
        End Function

        ''' <summary>The resting tile.</summary>
        Friend ReadOnly Property Royal_Blue() As Bitmap
            Get
                Return Load("Royal_Blue")
            End Get
        End Property

        ''' <summary>The tile lit while the mouse is over it.</summary>
        Friend ReadOnly Property _1Royal_Blue() As Bitmap
            Get
                Return Load("1Royal_Blue")
            End Get
        End Property
    End Module
End Namespace
