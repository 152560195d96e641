Namespace allaNia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class Rpt_Viewer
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
        Me.CrptV = New CrystalDecisions.Windows.Forms.CrystalReportViewer()
        Me.SuspendLayout()
        '
        'CrptV
        '
        Me.CrptV.ActiveViewIndex = -1
        Me.CrptV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CrptV.DisplayGroupTree = False
        Me.CrptV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CrptV.Location = New System.Drawing.Point(0, 0)
        Me.CrptV.Name = "CrptV"
        Me.CrptV.SelectionFormula = ""
        Me.CrptV.Size = New System.Drawing.Size(728, 262)
        Me.CrptV.TabIndex = 0
        Me.CrptV.ViewTimeSelectionFormula = ""
        '
        'Rpt_Viewer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(728, 262)
        Me.Controls.Add(Me.CrptV)
        Me.KeyPreview = True
        Me.Name = "Rpt_Viewer"
        Me.Text = "Rpt_Viewer"
        Me.WindowState = System.Windows.Forms.FormWindowState.Minimized
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CrptV As CrystalDecisions.Windows.Forms.CrystalReportViewer
End Class
End Namespace
