' The menu handlers below open screens that aren't written yet: no class of the name they create
' exists in the program. They were moved here from the other MainFormOLD pieces, lines unchanged; this
' piece stays out of the build (a Compile Remove line in App.vbproj) until those screens exist.
Namespace allaNia
Partial Public Class MainFormOLD
    Inherits System.Windows.Forms.Form

End Class
End Namespace
