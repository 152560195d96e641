Namespace allaNia
Partial Class BRJVMCRXgrid
    Inherits System.Windows.Forms.Form

End Class
End Namespace
