' Handles keyboard entry and display in the GridView2 line grid, and selection in ColGrid. An F2
' or F3 pressed inside an open cell editor reaches Editor_KeyDown, which forwards it to
' GridView2_KeyDown. F2 copies the value from the row above, and F3 runs a search; either way the
' account, branch or profit centre is then looked up and the related columns of the focused row
' are filled. TxtPc carries each code between the grid, the search routines and the lookups, so
' each of those key actions overwrites its text. Other handlers clip long Remark and RefNo values
' and show row numbers.
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports allaNia.DBService
Imports System.Drawing
Imports DevExpress.Utils
Imports DevExpress.XtraPrinting

Namespace allaNia
Partial Public Class BRPayvouXgrid
    Inherits System.Windows.Forms.Form

#Region "Variable Declaration"
    Private EditDt As New DataTable
    Private RtcOUtdt As New DataTable
    ''' <summary>
    ''' Reused for every account lookup: it is passed to GetAcmas and then read, so AcExists and the
    ''' other fields reflect only the latest code looked up.
    ''' </summary>
    Dim Acdata As New ClassAcmas
    Dim Brdata As New ClassBrmas
    Dim BrdataFn As New ClassBrmasFn
    Dim AcdataFn As New ClassAcmasFn
    Dim RctData As New ClassPayVou
    Dim RctDataFn As New ClassPayVouFn
    Dim Profitdata As New ClassPrmas
    Dim ProfitDataFn As New ClassPrmasFn
    Dim Repdata As New ClassSalesMan
    Dim Repdatafn As New ClassSalesManFn
    Dim SpDt As New DataTable
    Dim ColDt As New DataTable
    Dim Pbilldt As New DataTable
    Dim RtcColDt As New DataTable
    Dim Acdt As New DataTable
    Dim M_VehRDt As New DataTable
#End Region

    ''' <summary>
    ''' ColumnIndex 11 is treated as the selection column. A click on the header row (RowIndex -1)
    ''' is ignored.
    ''' </summary>
    Private Sub ColGrid_CellMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles ColGrid.CellMouseClick
        If e.ColumnIndex = 11 AndAlso e.RowIndex >= 0 Then
            ' Value still holds the committed state from before this click, so True means the box
            ' is being cleared and the adjusted amount drops to zero. An empty Sel cell compares
            ' as False, so its row takes the full BillAmt.
            If ColGrid.Rows(e.RowIndex).Cells("Sel").Value = True Then
                ColGrid.Rows(e.RowIndex).Cells("Adjamt").Value = 0
            Else
                ColGrid.Rows(e.RowIndex).Cells("Adjamt").Value = ColGrid.Rows(e.RowIndex).Cells("BillAmt").Value
            End If
            ' Pushes the new Adjamt into any open editing control before Calc_Coltotal sums the
            ' column.
            ColGrid.RefreshEdit()
            Calc_Coltotal()
        End If
    End Sub

    Private Sub txtcode_TextChanged(sender As Object, e As EventArgs) Handles TxtCode.TextChanged

    End Sub

    Private Sub cmdDelete_Click(sender As Object, e As EventArgs) Handles CmdDelete.Click

    End Sub

    ''' <summary>
    ''' F3 uses LblError as the holder for the account search result and writes that code to both
    ''' the AcCode cell and the sender's text. sSrchFlg is cleared on every F3, whether or not it
    ''' was "A".
    ''' </summary>
    Private Sub CellKeyDown(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.F3 Then
            If (sSrchFlg = "A") Then
                LblError.Text = ""
                m_SrchAcmas(LblError, "")
                GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), LblError.Text)
                sender.text = LblError.Text
            End If
            sSrchFlg = ""
        ElseIf e.KeyCode = Keys.F4 Then
            GridView2_KeyDown(Me, e)
        End If
    End Sub

    Private Sub CellKeyPress(sender As Object, e As KeyPressEventArgs)
    End Sub

    ''' <summary>
    ''' The ShownEditor handler is attached after InitializeComponent, because GridView2 only exists
    ''' once that call has run.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        AddHandler GridView2.ShownEditor, AddressOf GridView2_ShownEditor
    End Sub

    ''' <summary>
    ''' Key presses in an open cell editor go to the editor, not to the view, so the editor needs
    ''' its own KeyDown handler. Removing the handler before adding it keeps a single subscription
    ''' when the editor is shown again, so one key press is not forwarded twice.
    ''' </summary>
    Private Sub GridView2_ShownEditor(ByVal sender As Object, ByVal e As EventArgs)
        Dim view As DevExpress.XtraGrid.Views.Grid.GridView = TryCast(sender, DevExpress.XtraGrid.Views.Grid.GridView)
        If view IsNot Nothing Then
            Dim edit As DevExpress.XtraEditors.BaseEdit = view.ActiveEditor
            If edit IsNot Nothing Then
                RemoveHandler edit.KeyDown, AddressOf Editor_KeyDown
                AddHandler edit.KeyDown, AddressOf Editor_KeyDown
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets sSrchFlg to "A" before forwarding F3, then hands F3, F8 and F2 on with the form as
    ''' sender.
    ''' </summary>
    Private Sub Editor_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
        If e.KeyCode = Keys.F3 Then
            sSrchFlg = "A"
            GridView2_KeyDown(Me, e)
        End If
        If e.KeyCode = Keys.F8 Then
            GridView2_KeyDown(Me, e)
        End If
        If e.KeyCode = Keys.F2 Then
            GridView2_KeyDown(Me, e)
        End If
    End Sub

    ''' <summary>
    ''' Totals are recomputed each time the focused row changes.
    ''' </summary>
    Private Sub GridView2_FocusedRowChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridView2.FocusedRowChanged
        Calc_Total()
    End Sub

    Private Sub GridView2_KeyDown(sender As Object, e As KeyEventArgs) Handles GridView2.KeyDown
        ' Any exception below is caught and discarded, so a failing lookup leaves whichever cells
        ' were already set.
        Try
            Dim RowIndex As Integer
            If e.KeyCode = Keys.Left Then
                GridView2.Tag = "Y"
            End If
            If e.KeyCode = Keys.Enter Then
                GridView2.Tag = ""
                ' Enter moves focus one cell right through a simulated Right key, except on the
                ' auto-filter row.
                If Not GridView2.FocusedRowHandle = DevExpress.XtraGrid.GridControl.AutoFilterRowHandle Then
                    SendKeys.Send("{RIGHT}")
                End If
            End If
            ' F2 copies from the previous row. For example, handle 3 copies from row 2. Handle 0,
            ' or any negative handle, copies from RowCount - 2, so with RowCount 5 the source is
            ' row 3.
            If e.KeyCode = Keys.F2 Then
                If (GridView2.FocusedRowHandle > 0) Then
                    RowIndex = GridView2.FocusedRowHandle - 1
                Else
                    RowIndex = GridView2.RowCount - 2
                End If
                If (GridView2.FocusedColumn.Name = "colAcCode") Then
                    ' The copied code goes through TxtPc and back into the cell, so the account
                    ' lookup below works on the same text the cell now holds.
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), RnullS(GridView2.GetRowCellValue(RowIndex, GridView2.Columns("AcCode"))))
                    TxtPc.Text = RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, "AcCode"))
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), TxtPc.Text)
                    GridView2.RefreshRow(GridView2.FocusedRowHandle)
                    AcdataFn.GetAcmas(Trim(TxtPc.Text), Acdata, DbService1)
                    ' A code that is not found stays as typed when non-blank and the other columns
                    ' are left alone. A found account fills Description from the name and Acpl
                    ' joined by a space, along with Untyp and Acid.
                    If Not Acdata.AcExists Then
                        If Not Trim(TxtPc.Text) = "" Then
                            GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), TxtPc.Text)
                        End If
                    Else
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), Acdata.Accod)
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Description"), Acdata.Acnm & " " & Acdata.Acpl)
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Untyp"), Acdata.AcUntyp)
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Acid"), Acdata.Acid)
                        ' RefNo takes the cheque number only when it is blank. ChequeNo and
                        ' ChequeDt are always overwritten from the header, with the date stored as
                        ' yyyy-MM-dd text.
                        If Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("RefNo")))) = "" Then
                            GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("RefNo"), Trim(TxtChn.Text))
                        End If
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("ChequeNo"), Trim(TxtChn.Text))
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("ChequeDt"), Format(DtpChdt.Value, "yyyy-MM-dd"))
                    End If
                End If
                If (GridView2.FocusedColumn.Name = "colBranch") Then
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Branch"), RnullS(GridView2.GetRowCellValue(RowIndex, GridView2.Columns("Branch"))))
                    TxtPc.Text = RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, "Branch"))
                    BrdataFn.GetBrmas(Trim(TxtPc.Text), Brdata, DbService1)
                    ' An unknown branch code blanks the Branch cell but leaves any earlier Brid in
                    ' place.
                    If Not Brdata.BrExists Then
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Branch"), "")
                    Else
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Brid"), Brdata.Brid)
                    End If
                End If
                If (GridView2.FocusedColumn.Name = "colRefNo") Then
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("RefNo"), RnullS(GridView2.GetRowCellValue(RowIndex, GridView2.Columns("RefNo"))))
                End If
                If (GridView2.FocusedColumn.Name = "colRemark") Then
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Remark"), RnullS(GridView2.GetRowCellValue(RowIndex, GridView2.Columns("Remark"))))
                End If

            End If

            If (e.KeyCode = Keys.F3) Then
                If (GridView2.FocusedColumn.Name = "colAcCode") Then
                    ' The cell's current code seeds TxtPc before the search, and whatever text
                    ' TxtPc holds afterwards is written back to the cell before the lookup.
                    TxtPc.Text = RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, "AcCode"))
                    m_SrchAcmas(TxtPc, "")
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), TxtPc.Text)
                    GridView2.RefreshRow(GridView2.FocusedRowHandle)
                    AcdataFn.GetAcmas(Trim(TxtPc.Text), Acdata, DbService1)
                    ' Same outcome as the F2 path: a non-blank unknown code is kept, and a found
                    ' account fills Description, Untyp, Acid, RefNo when blank, and the cheque
                    ' fields.
                    If Not Acdata.AcExists Then
                        If Not Trim(TxtPc.Text) = "" Then
                            GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), TxtPc.Text)
                        End If
                    Else
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), Acdata.Accod)
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Description"), Acdata.Acnm & " " & Acdata.Acpl)
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Untyp"), Acdata.AcUntyp)
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Acid"), Acdata.Acid)
                        If Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("RefNo")))) = "" Then
                            GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("RefNo"), Trim(TxtChn.Text))
                        End If
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("ChequeNo"), Trim(TxtChn.Text))
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("ChequeDt"), Format(DtpChdt.Value, "yyyy-MM-dd"))
                    End If
                End If

                ' The Remark search also uses TxtPc; its resulting text replaces the cell value.
                If (GridView2.FocusedColumn.Name = "colRemark") Then
                    TxtPc.Text = RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, "Remark"))
                    m_SrchNARMdes(TxtPc)
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Remark"), TxtPc.Text)
                End If
                If (GridView2.FocusedColumn.Name = "colPCentre") Then
                    TxtPc.Text = RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, "PCentre"))
                    m_SrchPROFIT(TxtPc)
                    ' Every branch inside reaches Exit Do, so the loop body runs exactly once.
                    Do
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("PCentre"), TxtPc.Text)
                        GridView2.RefreshRow(GridView2.FocusedRowHandle)

                        ProfitDataFn.Get_Profit(Trim(TxtPc.Text), Profitdata, DbService1)
                        ' A profit centre that is not found keeps the typed text, and Name is not
                        ' touched. A found one sets PCentre to Prcod and Name to Prnm.
                        If Not Profitdata.PrExists Then
                            If Not Trim(TxtPc.Text) = "" Then
                                GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("PCentre"), TxtPc.Text)
                                Exit Do
                            Else
                                Exit Do
                            End If
                        Else
                            GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("PCentre"), Profitdata.Prcod)
                            GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Name"), Profitdata.Prnm)
                            Exit Do
                        End If
                    Loop

                End If
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The limits are applied while the display text is being produced, but SetRowCellValue writes
    ''' the clipped value back into the row data.
    ''' </summary>
    Private Sub GridView2_CustomColumnDisplayText(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles GridView2.CustomColumnDisplayText
        Try
            If (e.Column.Name = "colRemark") Then
                ' Length is measured after trimming, but Mid cuts the untrimmed value. A
                ' 27-character value with two trailing spaces measures 25 and is left at 27, while
                ' 30 real characters are cut to the first 25 for RefNo. Remark uses 100 the same
                ' way.
                If (Len(Trim(RnullS(e.Value))) > 100) Then
                    ' The event supplies a data-source index, so GetRowHandle converts it to the
                    ' row handle that SetRowCellValue needs.
                    GridView2.SetRowCellValue(GridView2.GetRowHandle(e.ListSourceRowIndex), GridView2.Columns("Remark"), Mid(RnullS(e.Value), 1, 100))
                End If
            End If

            If (e.Column.Name = "colRefNo") Then
                If (Len(Trim(RnullS(e.Value))) > 25) Then
                    GridView2.SetRowCellValue(GridView2.GetRowHandle(e.ListSourceRowIndex), GridView2.Columns("RefNo"), Mid(RnullS(e.Value), 1, 25))
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' The first visible column shows a 1-based row number, so handle 0 displays "1". Negative
    ''' handles such as group, filter or new-item rows keep their normal text.
    ''' </summary>
    Private Sub GridView2_CustomDrawCell(sender As Object, e As DevExpress.XtraGrid.Views.Base.RowCellCustomDrawEventArgs) Handles GridView2.CustomDrawCell
        If e.Column.VisibleIndex = 0 Then
            If e.RowHandle < 0 Then Return
            e.DisplayText = e.RowHandle + 1
        End If
    End Sub

End Class
End Namespace
