Namespace allaNia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Billcancel
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtBrcod = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CmbCtype = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtBillno = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.LblBdate = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.LblParty = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.LblAmt = New System.Windows.Forms.Label()
        Me.BtnCancelOk = New System.Windows.Forms.Button()
        Me.btnexit = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.TxtBrcod)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.CmbCtype)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.TxtBillno)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.LblBdate)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.LblParty)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.LblAmt)
        Me.GroupBox1.Location = New System.Drawing.Point(10, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(380, 190)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Branch"
        '
        'TxtBrcod
        '
        Me.TxtBrcod.Location = New System.Drawing.Point(110, 18)
        Me.TxtBrcod.Name = "TxtBrcod"
        Me.TxtBrcod.Size = New System.Drawing.Size(60, 20)
        Me.TxtBrcod.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Type"
        '
        'CmbCtype
        '
        Me.CmbCtype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCtype.Items.AddRange(New Object() {"Sales", "Estimate"})
        Me.CmbCtype.Location = New System.Drawing.Point(110, 46)
        Me.CmbCtype.Name = "CmbCtype"
        Me.CmbCtype.Size = New System.Drawing.Size(120, 21)
        Me.CmbCtype.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 80)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Bill No"
        '
        'TxtBillno
        '
        Me.TxtBillno.Location = New System.Drawing.Point(110, 76)
        Me.TxtBillno.Name = "TxtBillno"
        Me.TxtBillno.Size = New System.Drawing.Size(120, 20)
        Me.TxtBillno.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 108)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Bill Date"
        '
        'LblBdate
        '
        Me.LblBdate.Location = New System.Drawing.Point(110, 108)
        Me.LblBdate.Name = "LblBdate"
        Me.LblBdate.Size = New System.Drawing.Size(120, 18)
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 134)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "Party"
        '
        'LblParty
        '
        Me.LblParty.Location = New System.Drawing.Point(110, 134)
        Me.LblParty.Name = "LblParty"
        Me.LblParty.Size = New System.Drawing.Size(260, 18)
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 160)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "Bill Amount"
        '
        'LblAmt
        '
        Me.LblAmt.Location = New System.Drawing.Point(110, 160)
        Me.LblAmt.Name = "LblAmt"
        Me.LblAmt.Size = New System.Drawing.Size(120, 18)
        Me.LblAmt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BtnCancelOk
        '
        Me.BtnCancelOk.Location = New System.Drawing.Point(196, 204)
        Me.BtnCancelOk.Name = "BtnCancelOk"
        Me.BtnCancelOk.Size = New System.Drawing.Size(97, 30)
        Me.BtnCancelOk.TabIndex = 3
        Me.BtnCancelOk.Text = "&Cancel Bill"
        '
        'btnexit
        '
        Me.btnexit.CausesValidation = False
        Me.btnexit.Location = New System.Drawing.Point(298, 204)
        Me.btnexit.Name = "btnexit"
        Me.btnexit.Size = New System.Drawing.Size(92, 30)
        Me.btnexit.TabIndex = 4
        Me.btnexit.Text = "E&xit"
        '
        'Billcancel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(400, 244)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.BtnCancelOk)
        Me.Controls.Add(Me.btnexit)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "Billcancel"
        Me.Text = "Bill Cancel"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtBrcod As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CmbCtype As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtBillno As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents LblBdate As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents LblParty As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents LblAmt As System.Windows.Forms.Label
    Friend WithEvents BtnCancelOk As System.Windows.Forms.Button
    Friend WithEvents btnexit As System.Windows.Forms.Button
End Class
End Namespace
