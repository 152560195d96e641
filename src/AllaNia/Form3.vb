' Shows a maximized DevExpress print preview of PrintableComponentLink1. On load it sets A4 paper
' and 5-unit margins on PrintingSystem1, adds a page-count footer, opens the preview and refreshes
' DocumentViewer1. Escape closes the form, and disposing the viewer clears the printing system's
' content. CreateMarginalHeader draws onto its own new PrintingSystem rather than PrintingSystem1.
Imports System.Drawing.Printing
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraPrinting.Drawing
Imports DevExpress.XtraPrinting.Preview


Namespace allaNia
Public Class Form3

    ''' <summary>
    ''' Runs on every activation, so the form is maximized again whenever it regains focus.
    ''' </summary>
    Private Sub Form3_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Form3_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If (e.KeyCode = Keys.Escape) Then Me.Close()
    End Sub

    Protected Sub CreateMarginalHeader()


        Dim gr As BrickGraphics = Nothing



        Dim ps As New PrintingSystem()
        gr = ps.Graph


        ' Creating header
        Dim txt As String = "Page {0} of {1}"
        gr.Font = gr.DefaultFont
        gr.BackColor = Color.Transparent
        ' The brick fills {0} with the current page and {1} with the total. Zero width plus
        ' AutoWidth sizes it to the text, and Far alignment pushes it right.
        Dim pib As PageInfoBrick = gr.DrawPageInfo(PageInfo.NumberOfTotal, txt, Color.Black, New RectangleF(0, 0, 0, 150), BorderSide.None)
        pib.Alignment = BrickAlignment.Far
        pib.AutoWidth = True

        ' The date/time brick shares the same 150-high row, aligned to the near side.
        pib = gr.DrawPageInfo(PageInfo.DateTime, "", Color.Black, New RectangleF(0, 0, 0, 150), BorderSide.None)
        pib.Alignment = BrickAlignment.Near
        pib.AutoWidth = True

    End Sub

    Private Sub Form3_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        PrintingSystem1.PageSettings.TopMargin = 5
        PrintingSystem1.PageSettings.BottomMargin = 5
        PrintingSystem1.PageSettings.LeftMargin = 5
        PrintingSystem1.PageSettings.RightMargin = 5
        PrintingSystem1.PageSettings.PaperKind = PaperKind.A4

        ' Footer sections run left, center, right, so the two empty strings leave the page count
        ' alone on the right.
        CType(PrintableComponentLink1.PageHeaderFooter, PageHeaderFooter).Footer.Content.AddRange(New String() {"", "", "Pages: [Page # of Pages #]"})
        PrintableComponentLink1.ShowPreview()
        DocumentViewer1.Refresh()
    End Sub

    Private Sub DocumentViewer1_Disposed(sender As Object, e As System.EventArgs) Handles DocumentViewer1.Disposed
        PrintingSystem1.ClearContent()
    End Sub

    Private Sub DocumentViewer1_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles DocumentViewer1.KeyDown
        ' Escape is handled here too, because key presses go to the viewer when it has focus.
        If (e.KeyCode = Keys.Escape) Then Me.Close()
    End Sub
End Class
End Namespace
