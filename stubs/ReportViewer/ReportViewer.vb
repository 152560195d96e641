' Stands in for the Microsoft ReportViewer control (Microsoft.Reporting.WinForms.ReportViewer), which
' isn't served. The one form that holds it gives it no report (no LocalReport, no data source) and
' only calls RefreshReport, so this plain control shows an empty report surface and repaints on
' RefreshReport.
Namespace Microsoft.Reporting.WinForms

    Public Class ReportViewer
        Inherits Control

        Public Sub New()
            BackColor = SystemColors.Window
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint, True)
        End Sub

        ''' <summary>Renders the report again: with no report set, that is the empty surface.</summary>
        Public Sub RefreshReport()
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            ControlPaint.DrawBorder(e.Graphics, ClientRectangle, SystemColors.ControlDark, ButtonBorderStyle.Solid)
        End Sub
    End Class

End Namespace
