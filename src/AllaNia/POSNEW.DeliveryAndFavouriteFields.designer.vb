Namespace allaNia
Partial Class POSNEW
    Inherits System.Windows.Forms.Form

    Friend WithEvents BtnHdCredit As System.Windows.Forms.Button
    Friend WithEvents CmdCloseHd As System.Windows.Forms.Button
    Friend WithEvents CmdPrintHd As System.Windows.Forms.Button
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents LblBalancetopayHd As System.Windows.Forms.Label
    Friend WithEvents LblColtotHd As System.Windows.Forms.Label
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents TxtCardPaidHd As System.Windows.Forms.TextBox
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents TxtCashPaidHd As System.Windows.Forms.TextBox
    Friend WithEvents TxtSodHd As System.Windows.Forms.TextBox
    Friend WithEvents DgvHd As System.Windows.Forms.DataGridView
    Friend WithEvents TxtSodQtyHd As System.Windows.Forms.TextBox
    Friend WithEvents TxtSodRateHd As System.Windows.Forms.TextBox
    Friend WithEvents LblSodAmtHd As System.Windows.Forms.TextBox
    Friend WithEvents LblSodHd As System.Windows.Forms.TextBox
    Friend WithEvents Panelpaybuttons As System.Windows.Forms.Panel
    Friend WithEvents BtnPayCash As System.Windows.Forms.Button
    Friend WithEvents BtnPayOther As System.Windows.Forms.Button
    Friend WithEvents BtnPayCard As System.Windows.Forms.Button
    Friend WithEvents Panelstatusbar As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents LblHeading As System.Windows.Forms.Label
    Friend WithEvents Lblfirm As System.Windows.Forms.Label
    Friend WithEvents PicLogo As System.Windows.Forms.PictureBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents LblStat As System.Windows.Forms.Label
    Friend WithEvents PanelEDIT As System.Windows.Forms.Panel
    Friend WithEvents BtnEditOk As System.Windows.Forms.Button
    Friend WithEvents TxtEdRate As System.Windows.Forms.TextBox
    Friend WithEvents TxtEdQty As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents LblEpmnm As System.Windows.Forms.Label
    Friend WithEvents BtnFav5 As System.Windows.Forms.Button
    Friend WithEvents Btnfav4 As System.Windows.Forms.Button
    Friend WithEvents Btnfav3 As System.Windows.Forms.Button
    Friend WithEvents BtnFav2 As System.Windows.Forms.Button
    Friend WithEvents BtnFav1 As System.Windows.Forms.Button
    Friend WithEvents CmdOk As System.Windows.Forms.Button
    Friend WithEvents PanelFav As System.Windows.Forms.Panel
    Friend WithEvents DgvFav As System.Windows.Forms.DataGridView
    Friend WithEvents BtnFavOk As System.Windows.Forms.Button
    Friend WithEvents BtnMinus As System.Windows.Forms.Button
    Friend WithEvents BtnPlus As System.Windows.Forms.Button
    Friend WithEvents ListHold As System.Windows.Forms.ListBox
    Friend WithEvents BtnCashdraw As System.Windows.Forms.Button
    Friend WithEvents Txtidisper As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents LblTax As System.Windows.Forms.TextBox

End Class
End Namespace
