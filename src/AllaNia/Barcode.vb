Imports System
Imports System.Data
Imports System.Windows.Forms
Imports System.drawing
Namespace allaNia
''' <summary>
''' Barcode Print: products and label counts are chosen in the grid, and their labels are laid
''' out through the layout saved in Barcode Setting (BarcodeForm) and shown in the report viewer.
''' </summary>
Public Class Barcode
    Dim BarcodedataFn As New ClassBarcodeFn
    Dim Prodata As New ClassProduct
    Dim ProdataFn As New ClassProductFn
    Dim Dt As DataTable
    Dim M_Dt As New DataTable

    Private Sub Barcode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' Escape closes the form only after a Yes answer; No is the default button, so
            ' pressing Enter on the prompt keeps the form open.
            If MsgBox("Do You Want to Exit", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then Me.Close() Else Exit Sub
        ElseIf e.KeyCode = Keys.Enter Then
            ' Enter acts like Tab to move between fields, but buttons and the grid keep their
            ' normal Enter behaviour.
            If TypeOf ActiveControl Is Button Or TypeOf ActiveControl Is DataGridView Then Exit Sub
            SendKeys.Send("{tab}")
        End If
    End Sub

    Private Sub Barcode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Builds the in-memory table the grid shows. BtnAdd_Click adds rows by position, so the
        ' column order here must match the values it passes.
        M_Dt = New DataTable
        M_Dt.Columns.Add(New DataColumn("Code", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("Name", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("Barcode", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("Rate", GetType(Double)))
        M_Dt.Columns.Add(New DataColumn("MRP", GetType(Double)))
        M_Dt.Columns.Add(New DataColumn("LLName", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("Qty", GetType(Integer)))
        DgBarcode.DataSource = M_Dt
        With DgBarcode
            .EnableHeadersVisualStyles = False
            .ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
            .ColumnHeadersDefaultCellStyle.ForeColor = Color.White
            ' LLName stays in the table because printing reads it, but it is not shown in the
            ' grid.
            .Columns("LLName").Visible = False
        End With
    End Sub

    Private Sub BtnSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSearch.Click
        Call m_srchpromas(TxtPcode, "")
        TxtPcode.Focus()
    End Sub

    Private Sub TxtPcode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtPcode.KeyDown
        If e.KeyCode = Keys.F3 Then Call m_srchpromas(TxtPcode, "") : TxtPcode.Focus()
    End Sub

    ''' <summary>Adds the product with its label count to the grid.</summary>
    Private Sub BtnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdd.Click
        ' The typed text is turned into a product code first, and that code is used to load the
        ' product record.
        Dim Code As String = Trim(ProdataFn.GetBarcode(Trim(TxtPcode.Text), 0, m_BranchCode, ""))
        ProdataFn.GetProMas(Code, Prodata)
        ' The add is refused if the code is empty or if the loaded record is not flagged as
        ' existing.
        If Len(Code) = 0 Or Not Prodata.CPM_EXIST Then
            MessageBox.Show("Product not found") : TxtPcode.Focus() : Exit Sub
        End If
        ' Val gives 0 for text that is not numeric, so such input is refused. A fraction such as
        ' 2.7 passes, and CInt below rounds it to 3 labels.
        If Val(TxtQty.Text) <= 0 Then
            MessageBox.Show("Enter the number of labels") : TxtQty.Focus() : Exit Sub
        End If
        ' Values are given in column order. If the product has a blank barcode, its product code
        ' is printed in that place.
        M_Dt.Rows.Add(Prodata.CPM_COD, Prodata.CPM_NM, IIf(Len(Trim(RnullS(Prodata.CPM_BARCODE))) = 0, Prodata.CPM_COD, Prodata.CPM_BARCODE),
                      Prodata.CPM_SRT, Prodata.CPM_MRP, Prodata.LLNM, CInt(Val(TxtQty.Text)))
        ' Rebinding refreshes the grid. It also recreates the columns, so LLName has to be hidden
        ' again.
        DgBarcode.DataSource = Nothing : DgBarcode.DataSource = M_Dt : DgBarcode.Columns("LLName").Visible = False
        TxtPcode.Text = "" : TxtQty.Text = ""
        TxtPcode.Focus()
    End Sub

    ''' <summary>
    ''' One report row per label line: each row of the saved layout, with its field placeholders
    ''' filled from the product, repeated for every label of every product in the grid.
    ''' </summary>
    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        If M_Dt.Rows.Count = 0 Then
            MessageBox.Show("No products selected") : TxtPcode.Focus() : Exit Sub
        End If
        ' Dt is cleared so that a layout from an earlier print is not reused when the lookup finds
        ' nothing.
        Dt = Nothing
        Call BarcodedataFn.GetBarcodeFORM(Trim(txtcode.Text), Dt)
        If Dt Is Nothing OrElse Dt.Rows.Count = 0 Then
            MessageBox.Show("Barcode layout not found") : txtcode.Focus() : Exit Sub
        End If
        ' Only this table is given to the report through SetDataSource.
        Dim Labels As New DataTable("Labels")
        Labels.Columns.Add(New DataColumn("Label", GetType(Integer)))
        Labels.Columns.Add(New DataColumn("Status", GetType(String)))
        Labels.Columns.Add(New DataColumn("Line", GetType(String)))
        ' Nos numbers the labels one after another across all products. For example, product A
        ' with Qty 2 and product B with Qty 3 give labels 1 to 5.
        Dim Nos As Integer = 0
        For Each pr As DataRow In M_Dt.Rows
            For n As Integer = 1 To CInt(rnull(pr("Qty")))
                Nos += 1
                ' Each layout row adds one report row per label. For example, a three-row layout
                ' with 5 labels gives 15 rows.
                For Each lr As DataRow In Dt.Rows
                    Dim Line As String = ""
                    ' Fields b_f1 to b_f8 of the layout row are read in that order.
                    For f As Integer = 1 To 8
                        Dim Fld As String = Trim(RnullS(lr("b_f" & f)))
                        Select Case UCase(Fld)
                            Case "[BAR CODE]" : Fld = RnullS(pr("Barcode"))
                            Case "[PRODUCT NAME]" : Fld = RnullS(pr("Name"))
                            Case "[RATE]" : Fld = Trim(TransformN(rnull(pr("Rate")), 10, m_IDecpos, True, ""))
                            Case "[MRP]" : Fld = Trim(TransformN(rnull(pr("MRP")), 10, m_IDecpos, True, ""))
                            Case "[LL NAME]" : Fld = RnullS(pr("LLName"))
                            ' Unknown bracketed placeholders are dropped. Any text that does not
                            ' start with a bracket is printed as it is.
                            Case Else : If Fld.StartsWith("[") Then Fld = ""
                        End Select
                        ' Non-empty fields are joined with single spaces. Empty ones are skipped,
                        ' so a name "Soap" followed by an empty field and then literal text "New"
                        ' gives "Soap New".
                        If Len(Fld) > 0 Then Line = Trim(Line & " " & Fld)
                    Next
                    ' The layout row's b_status is copied onto every line made from it.
                    Labels.Rows.Add(Nos, RnullS(lr("b_status")), Line)
                Next
            Next
        Next
        ' Report loading or binding errors are shown in a message box instead of ending the form.
        Try
            Dim rptViewer As New Rpt_Viewer
            Dim rptdoc As New CrystalDecisions.CrystalReports.Engine.ReportDocument
            ' The report file is loaded from the Reports folder under the application's startup
            ' folder.
            rptdoc.Load(Application.StartupPath & "\Reports\barcode.rpt")
            rptdoc.SetDataSource(Labels)
            rptdoc.SetParameterValue("firmnm", Trim(m_sFirm))
            rptViewer.CrptV.ReportSource = rptdoc
            rptViewer.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
        End Try
    End Sub

    ''' <summary>
    ''' Unlike Escape, this button closes the form without asking first.
    ''' </summary>
    Private Sub BtnBarclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBarclose.Click
        Me.Close()
    End Sub
End Class
End Namespace
