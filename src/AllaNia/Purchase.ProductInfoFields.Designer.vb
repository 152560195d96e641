Namespace allaNia
Partial Class Purchase
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblBarcode As System.Windows.Forms.Label
    Friend WithEvents lblPackQty As System.Windows.Forms.Label
    Friend WithEvents lblSold As System.Windows.Forms.Label
    Friend WithEvents lblStock As System.Windows.Forms.Label
    Friend WithEvents lblSRt As System.Windows.Forms.Label
    Friend WithEvents LblMrp As System.Windows.Forms.Label
    Friend WithEvents LblNetRate As System.Windows.Forms.Label
    Friend WithEvents LblPrRate As System.Windows.Forms.Label
    Friend WithEvents lblMargin As System.Windows.Forms.Label
    Friend WithEvents lblLastPurchase As System.Windows.Forms.Label
    Friend WithEvents LblProfit As System.Windows.Forms.Label
    Friend WithEvents LblUnit As System.Windows.Forms.Label
End Class
End Namespace
