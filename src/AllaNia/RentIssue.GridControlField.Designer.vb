Namespace allaNia
Partial Class RentIssue
    Inherits System.Windows.Forms.Form

    Friend WithEvents KtFlex1 As AxProject1.AxKtFlex
End Class
End Namespace
