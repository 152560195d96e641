' Handles keyboard, mouse and display events for the form's two grids: the DevExpress GridView2
' entry grid and the ColGrid selection grid. In GridView2, F2 copies a cell from another row and
' F3 opens a search. Either way, the code then goes through TxtPc and is checked with the
' AcdataFn, BrdataFn or ProfitDataFn lookups against DbService1, and the matched record's fields
' are written into the focused row. The constructor hooks ShownEditor so that each in-place editor
' forwards function keys to GridView2_KeyDown, with F3 setting sSrchFlg on the way. Clicking a
' ColGrid row sets its Adjamt and recalculates totals. The display handlers cut over-long Remark
' and RefNo values down to size and number the rows.
Imports System.Data.SqlClient
Imports System.Math
Imports System
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Threading.Thread
Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports CrystalDecisions.Windows.Forms
Imports DevExpress.XtraEditors.Repository
Namespace allaNia
Partial Public Class BRRctvouXgrid
    Inherits System.Windows.Forms.Form

    Dim EditDt As DataTable = New DataTable
    Dim RtcOUtdt As DataTable = New DataTable
    ''' <summary>
    ''' Acdata, Brdata and Profitdata hold the result of the latest lookup; each GetAcmas, GetBrmas
    ''' or Get_Profit call overwrites them, so the key handlers read them only right after their own
    ''' call.
    ''' </summary>
    Dim Acdata As New ClassAcmas
    Dim Brdata As New ClassBrmas
    Dim BrdataFn As New ClassBrmasFn
    Dim AcdataFn As New ClassAcmasFn
    Dim RctData As New ClassRctVou
    Dim RctDataFn As New ClassRctVouFn
    Dim Profitdata As New ClassPrmas
    Dim ProfitDataFn As New ClassPrmasFn
    Dim Repdata As New ClassSalesMan
    Dim Repdatafn As New ClassSalesManFn

    Dim SpDt As DataTable = New DataTable
    Dim ColDt As DataTable = New DataTable
    Dim Pbilldt As DataTable = New DataTable
    Dim RtcColDt As DataTable = New DataTable
    Dim Acdt As DataTable = New DataTable
    Dim M_VehRDt As DataTable = New DataTable

    ''' <summary>
    ''' Only clicks in the column at index 11 on a data row count; a header click has RowIndex -1
    ''' and is ignored. Sel is read as it stands when the click is handled: True sets Adjamt to 0,
    ''' otherwise Adjamt takes BillAmt, e.g. BillAmt 500 gives Adjamt 500.
    ''' </summary>
    Private Sub ColGrid_CellMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles ColGrid.CellMouseClick
        If e.ColumnIndex = 11 AndAlso e.RowIndex >= 0 Then
            If ColGrid.Rows(e.RowIndex).Cells("Sel").Value = True Then
                ColGrid.Rows(e.RowIndex).Cells("Adjamt").Value = 0
            Else
                ColGrid.Rows(e.RowIndex).Cells("Adjamt").Value = ColGrid.Rows(e.RowIndex).Cells("BillAmt").Value
            End If
            ' Commits the displayed cell value before Calc_Coltotal sums the grid, so the total
            ' sees the new Adjamt.
            ColGrid.RefreshEdit()
            Calc_Coltotal()
        End If
    End Sub

    Private Sub txtcode_TextChanged(sender As Object, e As EventArgs) Handles TxtCode.TextChanged
    End Sub


    Private Sub cmdDelete_Click(sender As Object, e As EventArgs) Handles CmdDelete.Click
    End Sub

    ''' <summary>
    ''' F3 only acts when sSrchFlg is "A". The account search result, returned through LblError,
    ''' goes into AcCode of the focused row and into the sender's text. The flag is cleared after
    ''' every F3, so the next search has to set it again. F4 is passed on to GridView2_KeyDown.
    ''' </summary>
    Private Sub CellKeyDown(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.F3 Then
            If sSrchFlg = "A" Then
                ' LblError carries the search result, so it is cleared first to keep its old text
                ' out of the cell.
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

    Public Sub New()
        InitializeComponent()
        ' Hooked here rather than with Handles, after InitializeComponent has created GridView2.
        AddHandler GridView2.ShownEditor, AddressOf GridView2_ShownEditor
    End Sub

    Private Sub GridView2_ShownEditor(sender As Object, e As EventArgs)
        Dim view As DevExpress.XtraGrid.Views.Grid.GridView = TryCast(sender, DevExpress.XtraGrid.Views.Grid.GridView)
        If view IsNot Nothing Then
            Dim editor As DevExpress.XtraEditors.BaseEdit = view.ActiveEditor
            If editor IsNot Nothing Then
                ' Removing before adding means an editor instance that is shown again gets
                ' Editor_KeyDown once, not once per showing, so a key is not handled twice.
                RemoveHandler editor.KeyDown, New KeyEventHandler(AddressOf Editor_KeyDown)
                AddHandler editor.KeyDown, New KeyEventHandler(AddressOf Editor_KeyDown)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Keys pressed inside an active cell editor do not reach GridView2.KeyDown, so F2, F3 and F8
    ''' are forwarded with Me as sender. F3 sets sSrchFlg to "A" first.
    ''' </summary>
    Private Sub Editor_KeyDown(sender As Object, e As KeyEventArgs)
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

    Private Sub GridView2_FocusedRowChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridView2.FocusedRowChanged
        ' Totals are recalculated every time focus moves to another row.
        Calc_Total()
    End Sub

    Private Sub GridView2_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles GridView2.KeyDown
        Dim a As Integer
        Dim bAcChk As Boolean = False
        ' Any exception ends the handler silently, and cells already set before it stay set.
        Try
            ' GridView2.Tag works as a flag: Left sets "Y" and Return clears it.
            If e.KeyCode = Keys.Left Then GridView2.Tag = "Y"
            If e.KeyCode = Keys.Return Then
                GridView2.Tag = ""
                ' -2147483647 is the DevExpress new-item row handle. On any other row, Return
                ' sends a Right key to move to the next cell.
                If GridView2.FocusedRowHandle <> -2147483647 Then SendKeys.Send("{RIGHT}")
            End If
            ' F2 copies from row a, which is the row above. When the focused handle is 0 or
            ' negative, a is RowCount - 2 instead; for example, with 5 rows on the new-item row, a
            ' is 3.
            If e.KeyCode = Keys.F2 Then
                If GridView2.FocusedRowHandle > 0 Then
                    a = GridView2.FocusedRowHandle - 1
                Else
                    a = GridView2.RowCount - 2
                End If
                ' The copied code is routed through TxtPc so that the same lookup as the F3 path
                ' can fill in the rest of the row.
                If GridView2.FocusedColumn.Name = "colAcCode" Then
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), RnullS(GridView2.GetRowCellValue(a, GridView2.Columns("AcCode"))))
                    TxtPc.Text = RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, "AcCode"))
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), TxtPc.Text)
                    GridView2.RefreshRow(GridView2.FocusedRowHandle)
                    AcdataFn.GetAcmas(Trim(TxtPc.Text), Acdata, DbService1)
                    ' When an unknown code is not blank, bAcChk is set. This sends control into
                    ' the F3 block below, which skips the search and repeats the lookup with the
                    ' same TxtPc text.
                    If Not Acdata.AcExists Then
                        If Trim(TxtPc.Text) <> "" Then
                            GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), TxtPc.Text)
                            bAcChk = True
                        End If
                    Else
                        ' A found account fills the code, the name joined to Acpl with a space,
                        ' Untyp and Acid. RefNo is filled from TxtChn only when blank, while
                        ' ChequeNo and ChequeDt (as yyyy-MM-dd) are always overwritten from TxtChn
                        ' and DtpChdt.
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), Acdata.Accod)
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Description"), Acdata.Acnm & " " & Acdata.Acpl)
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Untyp"), Acdata.AcUntyp)
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Acid"), Acdata.Acid)
                        If Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("RefNo")))) = "" Then GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("RefNo"), Trim(TxtChn.Text))
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("ChequeNo"), Trim(TxtChn.Text))
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("ChequeDt"), Format(DtpChdt.Value, "yyyy-MM-dd"))
                    End If
                End If
                If GridView2.FocusedColumn.Name = "colBranch" Then
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Branch"), RnullS(GridView2.GetRowCellValue(a, GridView2.Columns("Branch"))))
                    TxtPc.Text = RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, "Branch"))
                    BrdataFn.GetBrmas(Trim(TxtPc.Text), Brdata, DbService1)
                    ' An unknown branch blanks the Branch cell but leaves Brid as it was. A known
                    ' branch sets Brid.
                    If Not Brdata.BrExists Then
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Branch"), "")
                    Else
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Brid"), Brdata.Brid)
                    End If
                End If
                ' RefNo and Remark are copied as they are, with no lookup.
                If GridView2.FocusedColumn.Name = "colRefNo" Then GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("RefNo"), RnullS(GridView2.GetRowCellValue(a, GridView2.Columns("RefNo"))))
                If GridView2.FocusedColumn.Name = "colRemark" Then GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Remark"), RnullS(GridView2.GetRowCellValue(a, GridView2.Columns("Remark"))))
            End If
            ' Runs on F3, or after F2 has copied an account code that does not exist.
            If e.KeyCode = Keys.F3 OrElse bAcChk Then
                If bAcChk OrElse GridView2.FocusedColumn.Name = "colAcCode" Then
                    If Not bAcChk Then
                        TxtPc.Text = RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, "AcCode"))
                        ' The search starts from the code already in the cell and returns its
                        ' choice in TxtPc.
                        m_SrchAcmas(TxtPc, "")
                    End If
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), TxtPc.Text)
                    GridView2.RefreshRow(GridView2.FocusedRowHandle)
                    AcdataFn.GetAcmas(Trim(TxtPc.Text), Acdata, DbService1)
                    ' An unknown non-blank code stays in the cell as typed. A found one fills the
                    ' same columns as the F2 path.
                    If Not Acdata.AcExists Then
                        If Trim(TxtPc.Text) <> "" Then GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), TxtPc.Text)
                    Else
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), Acdata.Accod)
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Description"), Acdata.Acnm & " " & Acdata.Acpl)
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Untyp"), Acdata.AcUntyp)
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Acid"), Acdata.Acid)
                        If Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("RefNo")))) = "" Then GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("RefNo"), Trim(TxtChn.Text))
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("ChequeNo"), Trim(TxtChn.Text))
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("ChequeDt"), Format(DtpChdt.Value, "yyyy-MM-dd"))
                    End If
                End If
                If GridView2.FocusedColumn.Name = "colRemark" Then
                    TxtPc.Text = RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, "Remark"))
                    m_SrchNARMdes(TxtPc)
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Remark"), TxtPc.Text)
                End If
                ' Profit centre search: an unknown code stays as typed, and a found one writes
                ' Prcod and the Name column.
                If GridView2.FocusedColumn.Name = "colPCentre" Then
                    TxtPc.Text = RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, "PCentre"))
                    m_SrchPROFIT(TxtPc)
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("PCentre"), TxtPc.Text)
                    GridView2.RefreshRow(GridView2.FocusedRowHandle)
                    ProfitDataFn.Get_Profit(Trim(TxtPc.Text), Profitdata, DbService1)
                    If Not Profitdata.PrExists Then
                        If Trim(TxtPc.Text) <> "" Then GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("PCentre"), TxtPc.Text)
                    Else
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("PCentre"), Profitdata.Prcod)
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Name"), Profitdata.Prnm)
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The length checks use the trimmed value, but the cut uses the raw value, and the result is
    ''' written back into the row data. For example, a 120-character Remark is stored as its first
    ''' 100 characters, and a RefNo over 25 trimmed characters keeps its first 25. GetRowHandle
    ''' converts the list index into the row handle that SetRowCellValue needs.
    ''' </summary>
    Private Sub GridView2_CustomColumnDisplayText(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles GridView2.CustomColumnDisplayText
        Try
            If e.Column.Name = "colRemark" Then
                If Len(Trim(RnullS(e.Value))) > 100 Then GridView2.SetRowCellValue(GridView2.GetRowHandle(e.ListSourceRowIndex), GridView2.Columns("Remark"), Mid(RnullS(e.Value), 1, 100))
            End If
            If e.Column.Name = "colRefNo" Then
                If Len(Trim(RnullS(e.Value))) > 25 Then GridView2.SetRowCellValue(GridView2.GetRowHandle(e.ListSourceRowIndex), GridView2.Columns("RefNo"), Mid(RnullS(e.Value), 1, 25))
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub GridView2_CustomDrawCell(sender As Object, e As DevExpress.XtraGrid.Views.Base.RowCellCustomDrawEventArgs) Handles GridView2.CustomDrawCell
        If e.Column.VisibleIndex = 0 Then
            ' The first visible column shows a 1-based row number, so handle 0 shows 1. Negative
            ' handles, such as the new-item row, keep their own text.
            If e.RowHandle >= 0 Then e.DisplayText = e.RowHandle + 1
        End If
    End Sub
End Class
End Namespace
