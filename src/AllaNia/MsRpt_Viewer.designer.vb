Namespace allaNia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MSRpt_Viewer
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
        Me.Rptview = New Microsoft.Reporting.WinForms.ReportViewer()
        Me.SuspendLayout()
        '
        'Rptview
        '
        Me.Rptview.Location = New System.Drawing.Point(12, 12)
        Me.Rptview.Name = "Rptview"
        Me.Rptview.Size = New System.Drawing.Size(258, 98)
        Me.Rptview.TabIndex = 0
        '
        'MSRpt_Viewer
        '
        Me.ClientSize = New System.Drawing.Size(758, 261)
        Me.Controls.Add(Me.Rptview)
        Me.Name = "MSRpt_Viewer"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CrptV As CrystalDecisions.Windows.Forms.CrystalReportViewer
    Friend WithEvents Rptview As Microsoft.Reporting.WinForms.ReportViewer
End Class
End Namespace
