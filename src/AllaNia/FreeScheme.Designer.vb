Namespace allaNia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FreeScheme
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FreeScheme))
        Me.ERRPRO = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.AlteaPanel2 = New allaNia.AlteaPanel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.PanelDis = New System.Windows.Forms.Panel()
        Me.TxtDisper = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.PanelAmt = New System.Windows.Forms.Panel()
        Me.TxtAmt = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.CmbLInk = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.PanelPro = New System.Windows.Forms.Panel()
        Me.TxtQty = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtpmcod = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.LblPmcod = New System.Windows.Forms.Label()
        Me.cmbOtyp = New System.Windows.Forms.ComboBox()
        Me.BtnEdit = New System.Windows.Forms.Button()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.BtnAdd = New System.Windows.Forms.Button()
        Me.DtpDtt = New System.Windows.Forms.DateTimePicker()
        Me.DtpDtf = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtname = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        CType(Me.ERRPRO, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.AlteaPanel2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.PanelDis.SuspendLayout()
        Me.PanelAmt.SuspendLayout()
        Me.PanelPro.SuspendLayout()
        Me.SuspendLayout()
        '
        'ERRPRO
        '
        Me.ERRPRO.ContainerControl = Me
        '
        'AlteaPanel2
        '
        Me.AlteaPanel2.BackColor = System.Drawing.Color.White
        Me.AlteaPanel2.BackColor2 = System.Drawing.Color.White
        Me.AlteaPanel2.BorderBottom = System.Drawing.Color.Black
        Me.AlteaPanel2.BorderLeft = System.Drawing.Color.Black
        Me.AlteaPanel2.BorderRight = System.Drawing.Color.Gold
        Me.AlteaPanel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.AlteaPanel2.BorderTop = System.Drawing.Color.Black
        Me.AlteaPanel2.Controls.Add(Me.GroupBox2)
        Me.AlteaPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AlteaPanel2.LinearGradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.AlteaPanel2.Location = New System.Drawing.Point(0, 0)
        Me.AlteaPanel2.Name = "AlteaPanel2"
        Me.AlteaPanel2.Size = New System.Drawing.Size(984, 441)
        Me.AlteaPanel2.TabIndex = 3
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.BtnClose)
        Me.GroupBox2.Controls.Add(Me.BtnSave)
        Me.GroupBox2.Controls.Add(Me.PanelDis)
        Me.GroupBox2.Controls.Add(Me.PanelAmt)
        Me.GroupBox2.Controls.Add(Me.CmbLInk)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.PanelPro)
        Me.GroupBox2.Controls.Add(Me.cmbOtyp)
        Me.GroupBox2.Controls.Add(Me.BtnEdit)
        Me.GroupBox2.Controls.Add(Me.Label26)
        Me.GroupBox2.Controls.Add(Me.BtnAdd)
        Me.GroupBox2.Controls.Add(Me.DtpDtt)
        Me.GroupBox2.Controls.Add(Me.DtpDtf)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.txtname)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Location = New System.Drawing.Point(13, 10)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(957, 398)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        '
        'BtnClose
        '
        Me.BtnClose.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnClose.FlatAppearance.BorderColor = System.Drawing.Color.Red
        Me.BtnClose.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Red
        Me.BtnClose.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold)
        Me.BtnClose.ForeColor = System.Drawing.Color.White
        Me.BtnClose.Image = CType(resources.GetObject("BtnClose.Image"), System.Drawing.Image)
        Me.BtnClose.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnClose.Location = New System.Drawing.Point(261, 350)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(103, 42)
        Me.BtnClose.TabIndex = 65
        Me.BtnClose.TabStop = False
        Me.BtnClose.Text = "E&xit"
        Me.BtnClose.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnClose.UseVisualStyleBackColor = False
        '
        'BtnSave
        '
        Me.BtnSave.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnSave.FlatAppearance.BorderColor = System.Drawing.Color.Red
        Me.BtnSave.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Red
        Me.BtnSave.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold)
        Me.BtnSave.ForeColor = System.Drawing.Color.White
        Me.BtnSave.Image = CType(resources.GetObject("BtnSave.Image"), System.Drawing.Image)
        Me.BtnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSave.Location = New System.Drawing.Point(131, 350)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(103, 42)
        Me.BtnSave.TabIndex = 12
        Me.BtnSave.Text = "&Save"
        Me.BtnSave.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSave.UseVisualStyleBackColor = False
        '
        'PanelDis
        '
        Me.PanelDis.Controls.Add(Me.TxtDisper)
        Me.PanelDis.Controls.Add(Me.Label6)
        Me.PanelDis.Location = New System.Drawing.Point(370, 173)
        Me.PanelDis.Name = "PanelDis"
        Me.PanelDis.Size = New System.Drawing.Size(211, 48)
        Me.PanelDis.TabIndex = 4
        Me.PanelDis.Visible = False
        '
        'TxtDisper
        '
        Me.TxtDisper.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtDisper.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtDisper.Location = New System.Drawing.Point(92, 11)
        Me.TxtDisper.MaxLength = 30
        Me.TxtDisper.Name = "TxtDisper"
        Me.TxtDisper.Size = New System.Drawing.Size(100, 23)
        Me.TxtDisper.TabIndex = 4
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.DimGray
        Me.Label6.Location = New System.Drawing.Point(10, 12)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(76, 16)
        Me.Label6.TabIndex = 57
        Me.Label6.Text = "Discount %"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PanelAmt
        '
        Me.PanelAmt.Controls.Add(Me.TxtAmt)
        Me.PanelAmt.Controls.Add(Me.Label5)
        Me.PanelAmt.Location = New System.Drawing.Point(370, 170)
        Me.PanelAmt.Name = "PanelAmt"
        Me.PanelAmt.Size = New System.Drawing.Size(211, 48)
        Me.PanelAmt.TabIndex = 4
        Me.PanelAmt.Visible = False
        '
        'TxtAmt
        '
        Me.TxtAmt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAmt.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtAmt.Location = New System.Drawing.Point(78, 11)
        Me.TxtAmt.MaxLength = 30
        Me.TxtAmt.Name = "TxtAmt"
        Me.TxtAmt.Size = New System.Drawing.Size(100, 23)
        Me.TxtAmt.TabIndex = 4
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.DimGray
        Me.Label5.Location = New System.Drawing.Point(10, 12)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(57, 16)
        Me.Label5.TabIndex = 57
        Me.Label5.Text = "Amount"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbLInk
        '
        Me.CmbLInk.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbLInk.ForeColor = System.Drawing.Color.MidnightBlue
        Me.CmbLInk.FormattingEnabled = True
        Me.CmbLInk.Items.AddRange(New Object() {"Product", "Brand", "Group", "Sub Group", "Division", "Same Product", "Multiple Products"})
        Me.CmbLInk.Location = New System.Drawing.Point(155, 212)
        Me.CmbLInk.Name = "CmbLInk"
        Me.CmbLInk.Size = New System.Drawing.Size(209, 23)
        Me.CmbLInk.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.DimGray
        Me.Label4.Location = New System.Drawing.Point(72, 212)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(70, 16)
        Me.Label4.TabIndex = 64
        Me.Label4.Text = "Linked To"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PanelPro
        '
        Me.PanelPro.Controls.Add(Me.TxtQty)
        Me.PanelPro.Controls.Add(Me.Label2)
        Me.PanelPro.Controls.Add(Me.txtpmcod)
        Me.PanelPro.Controls.Add(Me.Label20)
        Me.PanelPro.Controls.Add(Me.LblPmcod)
        Me.PanelPro.Location = New System.Drawing.Point(370, 176)
        Me.PanelPro.Name = "PanelPro"
        Me.PanelPro.Size = New System.Drawing.Size(562, 112)
        Me.PanelPro.TabIndex = 4
        Me.PanelPro.Visible = False
        '
        'TxtQty
        '
        Me.TxtQty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtQty.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtQty.Location = New System.Drawing.Point(64, 32)
        Me.TxtQty.MaxLength = 30
        Me.TxtQty.Name = "TxtQty"
        Me.TxtQty.Size = New System.Drawing.Size(100, 23)
        Me.TxtQty.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DimGray
        Me.Label2.Location = New System.Drawing.Point(10, 33)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 16)
        Me.Label2.TabIndex = 57
        Me.Label2.Text = "Qty"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtpmcod
        '
        Me.txtpmcod.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtpmcod.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtpmcod.Location = New System.Drawing.Point(64, 3)
        Me.txtpmcod.MaxLength = 15
        Me.txtpmcod.Name = "txtpmcod"
        Me.txtpmcod.Size = New System.Drawing.Size(100, 23)
        Me.txtpmcod.TabIndex = 4
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.DimGray
        Me.Label20.Location = New System.Drawing.Point(1, 6)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(57, 16)
        Me.Label20.TabIndex = 49
        Me.Label20.Text = "Product"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblPmcod
        '
        Me.LblPmcod.BackColor = System.Drawing.Color.White
        Me.LblPmcod.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblPmcod.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblPmcod.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LblPmcod.Location = New System.Drawing.Point(170, 4)
        Me.LblPmcod.Name = "LblPmcod"
        Me.LblPmcod.Size = New System.Drawing.Size(389, 24)
        Me.LblPmcod.TabIndex = 47
        '
        'cmbOtyp
        '
        Me.cmbOtyp.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbOtyp.ForeColor = System.Drawing.Color.MidnightBlue
        Me.cmbOtyp.FormattingEnabled = True
        Me.cmbOtyp.Items.AddRange(New Object() {"Amount", "Discount %", "Product"})
        Me.cmbOtyp.Location = New System.Drawing.Point(155, 179)
        Me.cmbOtyp.Name = "cmbOtyp"
        Me.cmbOtyp.Size = New System.Drawing.Size(209, 23)
        Me.cmbOtyp.TabIndex = 3
        '
        'BtnEdit
        '
        Me.BtnEdit.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnEdit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnEdit.FlatAppearance.BorderColor = System.Drawing.Color.Red
        Me.BtnEdit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Red
        Me.BtnEdit.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold)
        Me.BtnEdit.ForeColor = System.Drawing.Color.White
        Me.BtnEdit.Image = CType(resources.GetObject("BtnEdit.Image"), System.Drawing.Image)
        Me.BtnEdit.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnEdit.Location = New System.Drawing.Point(405, 16)
        Me.BtnEdit.Name = "BtnEdit"
        Me.BtnEdit.Size = New System.Drawing.Size(103, 42)
        Me.BtnEdit.TabIndex = 61
        Me.BtnEdit.TabStop = False
        Me.BtnEdit.Text = "Edit"
        Me.BtnEdit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnEdit.UseVisualStyleBackColor = False
        Me.BtnEdit.Visible = False
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Font = New System.Drawing.Font("Arial Black", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.DimGray
        Me.Label26.Location = New System.Drawing.Point(66, 16)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(181, 33)
        Me.Label26.TabIndex = 59
        Me.Label26.Text = "Offer Master"
        '
        'BtnAdd
        '
        Me.BtnAdd.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnAdd.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnAdd.FlatAppearance.BorderColor = System.Drawing.Color.Red
        Me.BtnAdd.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Red
        Me.BtnAdd.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold)
        Me.BtnAdd.ForeColor = System.Drawing.Color.White
        Me.BtnAdd.Image = CType(resources.GetObject("BtnAdd.Image"), System.Drawing.Image)
        Me.BtnAdd.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnAdd.Location = New System.Drawing.Point(296, 16)
        Me.BtnAdd.Name = "BtnAdd"
        Me.BtnAdd.Size = New System.Drawing.Size(103, 42)
        Me.BtnAdd.TabIndex = 11
        Me.BtnAdd.TabStop = False
        Me.BtnAdd.Text = "Add"
        Me.BtnAdd.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnAdd.UseVisualStyleBackColor = False
        Me.BtnAdd.Visible = False
        '
        'DtpDtt
        '
        Me.DtpDtt.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpDtt.Location = New System.Drawing.Point(480, 134)
        Me.DtpDtt.Name = "DtpDtt"
        Me.DtpDtt.Size = New System.Drawing.Size(98, 20)
        Me.DtpDtt.TabIndex = 2
        '
        'DtpDtf
        '
        Me.DtpDtf.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpDtf.Location = New System.Drawing.Point(155, 134)
        Me.DtpDtf.Name = "DtpDtf"
        Me.DtpDtf.Size = New System.Drawing.Size(98, 20)
        Me.DtpDtf.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DimGray
        Me.Label3.Location = New System.Drawing.Point(69, 179)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(73, 16)
        Me.Label3.TabIndex = 48
        Me.Label3.Text = "Offer Type"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtname
        '
        Me.txtname.Location = New System.Drawing.Point(155, 101)
        Me.txtname.MaxLength = 50
        Me.txtname.Name = "txtname"
        Me.txtname.Size = New System.Drawing.Size(423, 20)
        Me.txtname.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DimGray
        Me.Label1.Location = New System.Drawing.Point(69, 102)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Offer Name"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.DimGray
        Me.Label10.Location = New System.Drawing.Point(421, 138)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(56, 16)
        Me.Label10.TabIndex = 9
        Me.Label10.Text = "Date To"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.DimGray
        Me.Label19.Location = New System.Drawing.Point(69, 138)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(74, 16)
        Me.Label19.TabIndex = 18
        Me.Label19.Text = "Date From"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'FreeScheme
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CausesValidation = False
        Me.ClientSize = New System.Drawing.Size(984, 441)
        Me.Controls.Add(Me.AlteaPanel2)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "FreeScheme"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Offer Setting"
        CType(Me.ERRPRO, System.ComponentModel.ISupportInitialize).EndInit()
        Me.AlteaPanel2.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.PanelDis.ResumeLayout(False)
        Me.PanelDis.PerformLayout()
        Me.PanelAmt.ResumeLayout(False)
        Me.PanelAmt.PerformLayout()
        Me.PanelPro.ResumeLayout(False)
        Me.PanelPro.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ERRPRO As ErrorProvider
    Friend WithEvents AlteaPanel2 As AlteaPanel
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents BtnEdit As Button
    Friend WithEvents Label26 As Label
    Friend WithEvents BtnAdd As Button
    Friend WithEvents DtpDtt As DateTimePicker
    Friend WithEvents DtpDtf As DateTimePicker
    Friend WithEvents Label3 As Label
    Friend WithEvents txtname As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents cmbOtyp As ComboBox
    Friend WithEvents PanelPro As Panel
    Friend WithEvents LblPmcod As Label
    Friend WithEvents txtpmcod As TextBox
    Friend WithEvents CmbLInk As ComboBox
    Friend WithEvents Label4 As Label
    Friend WithEvents PanelAmt As Panel
    Friend WithEvents TxtAmt As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents TxtQty As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents PanelDis As Panel
    Friend WithEvents TxtDisper As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents BtnClose As Button
    Friend WithEvents BtnSave As Button
End Class
End Namespace
