Namespace allaNia
Partial Class JOBINWARD
    Inherits System.Windows.Forms.Form

End Class
End Namespace
