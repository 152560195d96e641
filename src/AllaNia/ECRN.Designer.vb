Namespace allaNia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ECRN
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtBrcod = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.DtpFrom = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.DtpTo = New System.Windows.Forms.DateTimePicker()
        Me.BtnShow = New System.Windows.Forms.Button()
        Me.DgvBills = New System.Windows.Forms.DataGridView()
        Me.BtnPrint = New System.Windows.Forms.Button()
        Me.btnexit = New System.Windows.Forms.Button()
        CType(Me.DgvBills, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Branch"
        '
        'TxtBrcod
        '
        Me.TxtBrcod.Location = New System.Drawing.Point(70, 10)
        Me.TxtBrcod.Name = "TxtBrcod"
        Me.TxtBrcod.Size = New System.Drawing.Size(60, 20)
        Me.TxtBrcod.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(150, 14)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "From"
        '
        'DtpFrom
        '
        Me.DtpFrom.Location = New System.Drawing.Point(190, 10)
        Me.DtpFrom.Name = "DtpFrom"
        Me.DtpFrom.Size = New System.Drawing.Size(100, 20)
        Me.DtpFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DtpFrom.CustomFormat = "dd/MM/yyyy"
        Me.DtpFrom.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(305, 14)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "To"
        '
        'DtpTo
        '
        Me.DtpTo.Location = New System.Drawing.Point(330, 10)
        Me.DtpTo.Name = "DtpTo"
        Me.DtpTo.Size = New System.Drawing.Size(100, 20)
        Me.DtpTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DtpTo.CustomFormat = "dd/MM/yyyy"
        Me.DtpTo.TabIndex = 2
        '
        'BtnShow
        '
        Me.BtnShow.Location = New System.Drawing.Point(450, 8)
        Me.BtnShow.Name = "BtnShow"
        Me.BtnShow.Size = New System.Drawing.Size(80, 26)
        Me.BtnShow.TabIndex = 3
        Me.BtnShow.Text = "&Show"
        '
        'DgvBills
        '
        Me.DgvBills.Location = New System.Drawing.Point(12, 44)
        Me.DgvBills.Name = "DgvBills"
        Me.DgvBills.Size = New System.Drawing.Size(620, 320)
        Me.DgvBills.AllowUserToAddRows = False
        Me.DgvBills.ReadOnly = True
        Me.DgvBills.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DgvBills.TabIndex = 4
        '
        'BtnPrint
        '
        Me.BtnPrint.Location = New System.Drawing.Point(438, 372)
        Me.BtnPrint.Name = "BtnPrint"
        Me.BtnPrint.Size = New System.Drawing.Size(97, 30)
        Me.BtnPrint.TabIndex = 5
        Me.BtnPrint.Text = "&Print"
        '
        'btnexit
        '
        Me.btnexit.CausesValidation = False
        Me.btnexit.Location = New System.Drawing.Point(540, 372)
        Me.btnexit.Name = "btnexit"
        Me.btnexit.Size = New System.Drawing.Size(92, 30)
        Me.btnexit.TabIndex = 6
        Me.btnexit.Text = "E&xit"
        '
        'ECRN
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(644, 412)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TxtBrcod)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.DtpFrom)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.DtpTo)
        Me.Controls.Add(Me.BtnShow)
        Me.Controls.Add(Me.DgvBills)
        Me.Controls.Add(Me.BtnPrint)
        Me.Controls.Add(Me.btnexit)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "ECRN"
        Me.Text = "E-Creditnote Copy"
        CType(Me.DgvBills, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtBrcod As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents DtpFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents DtpTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents BtnShow As System.Windows.Forms.Button
    Friend WithEvents DgvBills As System.Windows.Forms.DataGridView
    Friend WithEvents BtnPrint As System.Windows.Forms.Button
    Friend WithEvents btnexit As System.Windows.Forms.Button
End Class
End Namespace
