Namespace allaNia
Partial Class POSNEW
    Inherits System.Windows.Forms.Form

    Friend WithEvents TxtPc As System.Windows.Forms.TextBox
    Friend WithEvents LblPc As System.Windows.Forms.TextBox
    Friend WithEvents DgvItem As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PnlSub As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Lblnet As System.Windows.Forms.TextBox
    Friend WithEvents LblOfferAmt As System.Windows.Forms.TextBox
    Friend WithEvents Lbldis As System.Windows.Forms.TextBox
    Friend WithEvents LblTot As System.Windows.Forms.TextBox
    Friend WithEvents TxtQty As System.Windows.Forms.TextBox
    Friend WithEvents LblDnet As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents PnlMain As System.Windows.Forms.Panel
    Friend WithEvents DgvOffer As System.Windows.Forms.DataGridView
    Friend WithEvents FraStock As System.Windows.Forms.GroupBox
    Friend WithEvents DgStock As System.Windows.Forms.DataGridView
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents LblStock As System.Windows.Forms.Label
    Friend WithEvents ErrMsg As System.Windows.Forms.ErrorProvider
    Friend WithEvents LblError As System.Windows.Forms.Label
    Friend WithEvents Mscomm1 As System.IO.Ports.SerialPort
    Friend WithEvents FraAlpha As System.Windows.Forms.GroupBox
    Friend WithEvents CmdB As System.Windows.Forms.Button
    Friend WithEvents CmdMinus As System.Windows.Forms.Button
    Friend WithEvents CmdPlus As System.Windows.Forms.Button
    Friend WithEvents CmdExcl As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents CmdHash As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents CmdStar As System.Windows.Forms.Button
    Friend WithEvents CmdZ As System.Windows.Forms.Button
    Friend WithEvents CmdY As System.Windows.Forms.Button
    Friend WithEvents CmdX As System.Windows.Forms.Button
    Friend WithEvents CmdW As System.Windows.Forms.Button
    Friend WithEvents CmdV As System.Windows.Forms.Button
    Friend WithEvents CmdU As System.Windows.Forms.Button
    Friend WithEvents CmdT As System.Windows.Forms.Button
    Friend WithEvents CmdS As System.Windows.Forms.Button
    Friend WithEvents CmdR As System.Windows.Forms.Button
    Friend WithEvents CmdQ As System.Windows.Forms.Button
    Friend WithEvents CmdP As System.Windows.Forms.Button
    Friend WithEvents CmdO As System.Windows.Forms.Button
    Friend WithEvents CmdN As System.Windows.Forms.Button
    Friend WithEvents cmdM As System.Windows.Forms.Button
    Friend WithEvents CmdG As System.Windows.Forms.Button
    Friend WithEvents CmdF As System.Windows.Forms.Button
    Friend WithEvents CmdL As System.Windows.Forms.Button
    Friend WithEvents CmdK As System.Windows.Forms.Button
    Friend WithEvents CmdJ As System.Windows.Forms.Button

End Class
End Namespace
