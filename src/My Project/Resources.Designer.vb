Option Strict On
Option Explicit On

Namespace My.Resources

    'The program's images (My.Resources). Each is a PNG under My Project/Resources, embedded in the
    'assembly as My.Resources.<name>.png; where the art is missing the file is a blank placeholder.
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Private Function GetBitmap(ByVal name As String) As System.Drawing.Bitmap
            Using stream As System.IO.Stream = GetType(Resources).Assembly.GetManifestResourceStream("My.Resources." & name & ".png")
                Return New System.Drawing.Bitmap(System.Drawing.Image.FromStream(stream))
            End Using
        End Function

        Friend ReadOnly Property APPTL() As System.Drawing.Bitmap
            Get
                Return GetBitmap("APPTL")
            End Get
        End Property

        Friend ReadOnly Property cancel2() As System.Drawing.Bitmap
            Get
                Return GetBitmap("cancel2")
            End Get
        End Property

        Friend ReadOnly Property check() As System.Drawing.Bitmap
            Get
                Return GetBitmap("check")
            End Get
        End Property

        Friend ReadOnly Property delete() As System.Drawing.Bitmap
            Get
                Return GetBitmap("delete")
            End Get
        End Property

        Friend ReadOnly Property kluster_01___Copy() As System.Drawing.Bitmap
            Get
                Return GetBitmap("kluster_01___Copy")
            End Get
        End Property

        Friend ReadOnly Property printer() As System.Drawing.Bitmap
            Get
                Return GetBitmap("printer")
            End Get
        End Property

        Friend ReadOnly Property save() As System.Drawing.Bitmap
            Get
                Return GetBitmap("save")
            End Get
        End Property

        Friend ReadOnly Property zoom() As System.Drawing.Bitmap
            Get
                Return GetBitmap("zoom")
            End Get
        End Property
    End Module
End Namespace
