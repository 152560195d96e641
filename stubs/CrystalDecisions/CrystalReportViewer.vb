' Part of the stand-in for Crystal Reports (CrystalDecisions.Windows.Forms): the viewer control that
' the program's Rpt_Viewer form holds. It shows the plain rendering of the ReportDocument given as
' ReportSource, page under page, with Print and Export (PDF) buttons.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Namespace CrystalDecisions.Windows.Forms

    Public Class CrystalReportViewer
        Inherits UserControl

        Private m_Source As Object
        Private m_Pages As New List(Of List(Of ReportLine))
        Private ReadOnly m_Bar As New ToolStrip()
        Private ReadOnly m_Print As New ToolStripButton("Print")
        Private ReadOnly m_Export As New ToolStripButton("Export")
        Private ReadOnly m_Status As New ToolStripLabel()
        Private WithEvents m_Canvas As New ReportCanvas()

        Private Const PageWidth As Integer = 794
        Private Const PageHeight As Integer = 1123
        Private Const Gap As Integer = 16

        Public Sub New()
            m_Bar.Items.AddRange(New ToolStripItem() {m_Print, m_Export, m_Status})
            AddHandler m_Print.Click, AddressOf PrintClicked
            AddHandler m_Export.Click, AddressOf ExportClicked
            m_Canvas.Dock = DockStyle.Fill
            m_Canvas.AutoScroll = True
            m_Canvas.BackColor = SystemColors.AppWorkspace
            m_Bar.Dock = DockStyle.Top
            Controls.Add(m_Canvas)
            Controls.Add(m_Bar)
        End Sub

        ''' <summary>The report shown: a ReportDocument.</summary>
        Public Property ReportSource As Object
            Get
                Return m_Source
            End Get
            Set(ByVal value As Object)
                m_Source = value
                Dim doc As ReportDocument = TryCast(value, ReportDocument)
                m_Pages = New List(Of List(Of ReportLine))
                m_Status.Text = ""
                If doc IsNot Nothing Then
                    Try
                        m_Pages = ReportText.Paginate(doc.Render(), ReportText.LinesPerPage)
                        m_Status.Text = doc.Title & " - " & m_Pages.Count & " page(s)"
                    Catch ex As Exception
                        ' A report that cannot be rendered shows why, as the viewer would.
                        m_Pages.Add(New List(Of ReportLine) From {New ReportLine("The report cannot be shown.", ReportLineKind.Title),
                                                                  New ReportLine(ex.Message, ReportLineKind.Text)})
                        m_Status.Text = "Error"
                    End Try
                End If
                m_Canvas.AutoScrollMinSize = New Size(PageWidth + 2 * Gap, m_Pages.Count * (PageHeight + Gap) + Gap)
                m_Canvas.Invalidate()
            End Set
        End Property

        ''' <summary>
        ''' These four properties are only stored and read back here. Unlike the Crystal viewer,
        ''' setting SelectionFormula or DisplayGroupTree changes nothing that is shown.
        ''' </summary>
        Public Property ActiveViewIndex As Integer
        Public Property DisplayGroupTree As Boolean
        Public Property SelectionFormula As String = ""
        Public Property ViewTimeSelectionFormula As String = ""

        Public Property ShowPrintButton As Boolean
            Get
                Return m_Print.Visible
            End Get
            Set(ByVal value As Boolean)
                m_Print.Visible = value
            End Set
        End Property

        Public Property ShowExportButton As Boolean
            Get
                Return m_Export.Visible
            End Get
            Set(ByVal value As Boolean)
                m_Export.Visible = value
            End Set
        End Property

        Private Sub PrintClicked(ByVal sender As Object, ByVal e As EventArgs)
            Dim doc As ReportDocument = TryCast(m_Source, ReportDocument)
            If doc Is Nothing Then Return
            Try
                ' One copy goes straight to the default printer with no print dialog, whereas the
                ' Crystal viewer's Print button first opens one.
                doc.PrintToPrinter(1, False, 0, 0)
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Print")
            End Try
        End Sub

        Private Sub ExportClicked(ByVal sender As Object, ByVal e As EventArgs)
            Dim doc As ReportDocument = TryCast(m_Source, ReportDocument)
            If doc Is Nothing Then Return
            ' Only PDF is offered here, while the Crystal viewer's Export button lets the user
            ' choose among several formats.
            Using dlg As New SaveFileDialog With {.Filter = "PDF (*.pdf)|*.pdf", .FileName = doc.Title & ".pdf"}
                If dlg.ShowDialog(Me) <> DialogResult.OK Then Return
                Try
                    doc.ExportOptions.ExportDestinationType = ExportDestinationType.DiskFile
                    doc.ExportOptions.ExportFormatType = ExportFormatType.PortableDocFormat
                    doc.ExportOptions.DestinationOptions = New DiskFileDestinationOptions With {.DiskFileName = dlg.FileName}
                    doc.Export()
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Export")
                End Try
            End Using
        End Sub

        Private Sub m_Canvas_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles m_Canvas.Paint
            Dim g As Graphics = e.Graphics
            g.TranslateTransform(m_Canvas.AutoScrollPosition.X, m_Canvas.AutoScrollPosition.Y)
            For i As Integer = 0 To m_Pages.Count - 1
                Dim page As New Rectangle(Gap, Gap + i * (PageHeight + Gap), PageWidth, PageHeight)
                g.FillRectangle(Brushes.White, page)
                g.DrawRectangle(Pens.Gray, page)
                page.Inflate(-48, -48)
                ReportText.DrawPage(g, page, m_Pages(i))
            Next
        End Sub

        ''' <summary>The scrolling surface the pages are drawn on.</summary>
        Private Class ReportCanvas
            Inherits Panel
            Public Sub New()
                DoubleBuffered = True
                ResizeRedraw = True
            End Sub
        End Class
    End Class

End Namespace
