' Handles two parts of a payment-voucher form: a panel where advance amounts are picked to offset
' a bill, and the keyboard shortcuts of the voucher entry grid (GridView2). Ticking rows in DgvAdv
' calls Calc_Advtotal, which spreads the bill amount over the ticked advances and keeps the
' adjusted and balance labels in step. Saving or exiting the panel hides FraAdv and hands focus
' back to the collection grid. Keys pressed in a grid cell editor are forwarded to
' GridView2_KeyDown, where F2 copies a value from the row above, F3 opens a search and fills
' related columns, and F8 opens outstanding bills.
Imports System.Data
Imports System.Data.SqlClient
Imports Newtonsoft.Json.Linq
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.DXErrorProvider
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views
Imports System.Math
Imports System.IO
Imports System.Xml

Namespace allaNia
Partial Public Class BRPayvouAdvXgrid
    Inherits System.Windows.Forms.Form

    Dim EditDt As New DataTable
    Dim RtcOUtdt As New DataTable

    ''' <summary>
    ''' Filled by AcdataFn.GetAcmas and then read for AcExists and the code, name, unit type and id
    ''' written into the grid row.
    ''' </summary>
    Dim Acdata As New ClassAcmas
    ''' <summary>
    ''' Filled by BrdataFn.GetBrmas; BrExists decides whether the copied branch code is kept and its
    ''' Brid stored.
    ''' </summary>
    Dim Brdata As New ClassBrmas
    Dim BrdataFn As New ClassBrmasFn
    Dim AcdataFn As New ClassAcmasFn
    Dim RctData As New ClassPayVou
    Dim RctDataFn As New ClassPayVouFn
    ''' <summary>
    ''' Filled by ProfitDataFn.Get_Profit after an F3 search on the PCentre column.
    ''' </summary>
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

    ''' <summary>
    ''' Works from the top of the grid down, so earlier ticked rows are adjusted first. Example:
    ''' bill 1000, ticked advances 600 then 700. The first takes 600 and leaves a balance of 400.
    ''' The second is capped at 400, which brings the total to 1000 and the balance to 0.
    ''' </summary>
    Private Sub Calc_Advtotal()
        Dim nrow As Integer
        Dim nTotal As Double
        Dim nval As Double
        Try
            nrow = 0
            nTotal = 0

            ' Starts the balance at the full bill amount so that each pass recomputes from scratch
            ' rather than building on a previous result.
            LblBillbal.Text = LblBillamt.Text
            For Each row As DataGridViewRow In DgvAdv.Rows
                nrow = nrow + 1
                ' An unticked row is forced to 0, so unticking an advance releases its share for
                ' the rows below it.
                If row.Cells("sel").Value = True Then
                    row.Cells("adjamt").Value = rnull((row.Cells("amount").Value))
                Else
                    row.Cells("adjamt").Value = 0
                End If
                nval = rnull(row.Cells("adjamt").Value)
                If nval > 0 Then
                    ' Caps the row at what is still unpaid on the bill. Once the balance reaches
                    ' 0, every later ticked row is written back as 0.
                    If nval > Val(LblBillbal.Text) Then
                        nval = Val(LblBillbal.Text)
                        row.Cells("adjamt").Value = nval
                    End If
                End If
                nTotal = nTotal + nval
                ' Both labels are refreshed inside the loop, so the next row's cap reads the
                ' balance left after this row.
                LblBilladjust.Text = TransformN(nTotal, 13, m_IDecpos, True, "")
                LblBillbal.Text = TransformN(Val(LblBillamt.Text) - Val(LblBilladjust.Text), 12, m_IDecpos, True, "")

            Next
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Closes the advance panel without recalculating anything and re-enables the collection frame
    ''' that was disabled while the panel was open.
    ''' </summary>
    Private Sub BtnAdvExit_Click(sender As System.Object, e As System.EventArgs) Handles BtnAdvExit.Click
        FraAdv.Visible = False
        FraCol.Enabled = True
        ColGrid.Focus()
    End Sub

    ''' <summary>
    ''' DgvAdv must be bound to a DataTable, otherwise DirectCast throws.
    ''' </summary>
    Private Sub BtnAdvsave_Click(sender As System.Object, e As System.EventArgs) Handles BtnAdvsave.Click

        Dim swr As New IO.StringWriter()
        Dim swr1 As New IO.StringWriter()
        Dim dt As New DataTable()
        dt = DirectCast(DgvAdv.DataSource, DataTable)
        ' DataTable.WriteXml refuses a table with no name, so a name is set first.
        dt.TableName = "Table"
        'write the xml
        dt.WriteXml(swr)

        FraAdv.Visible = False

        FraCol.Enabled = True
        ' Reloads the bills for the focused voucher row after the advance panel closes. The row is
        ' passed as the focused handle plus one, together with the values held in Lblslno.Tag,
        ' TxtBc and the bank tags.
        Get_Bills(GridView2.FocusedRowHandle + 1, Trim(Lblslno.Tag), Trim(TxtBc.Text), Val(LblCabank.Tag), Val(TxtBc.Tag))
        ColGrid.Focus()
    End Sub

    ''' <summary>
    ''' Any click on the grid toggles Sel on the current row, not just a click on the checkbox cell,
    ''' and then reruns the advance totals.
    ''' </summary>
    Private Sub DgvAdv_MouseClick(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles DgvAdv.MouseClick
        If DgvAdv.CurrentRow Is Nothing Then Exit Sub
        If DgvAdv.Rows(DgvAdv.CurrentRow.Index).Cells("Sel").Value = True Then
            DgvAdv.Rows(DgvAdv.CurrentRow.Index).Cells("Sel").Value = False
        Else
            DgvAdv.Rows(DgvAdv.CurrentRow.Index).Cells("Sel").Value = True
        End If
        Calc_Advtotal()
    End Sub


    Private Sub ColGrid_CellMouseClick(sender As Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles ColGrid.CellMouseClick
        ' Reacts only to clicks in column 11 of a data row; a header click has a negative
        ' RowIndex.
        If e.ColumnIndex = 11 AndAlso e.RowIndex >= 0 Then
            ' Sel is read before the click's new value is applied. A row that was ticked has its
            ' adjusted amount cleared, and any other row takes its full BillAmt.
            If ColGrid.Rows(e.RowIndex).Cells("Sel").Value = True Then
                ColGrid.Rows(e.RowIndex).Cells("Adjamt").Value = 0
            Else
                ColGrid.Rows(e.RowIndex).Cells("Adjamt").Value = ColGrid.Rows(e.RowIndex).Cells("BillAmt").Value
            End If
            ' Refreshes the cell being edited so it shows the new Adjamt before Calc_Coltotal adds
            ' up the column.
            ColGrid.RefreshEdit()
            Calc_Coltotal()
        End If
    End Sub

    Private Sub txtcode_TextChanged(sender As Object, e As System.EventArgs) Handles TxtCode.TextChanged

    End Sub

    Private Sub cmdDelete_Click(sender As System.Object, e As System.EventArgs) Handles CmdDelete.Click

    End Sub

    Private Sub CellKeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.F3 Then
            ' Runs the account search only when sSrchFlg is "A". The chosen code goes through
            ' LblError into the focused AcCode cell and into the sending control's text. The flag
            ' is then cleared so that a later F3 without it does nothing.
            If sSrchFlg = "A" Then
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
    Private Sub CellKeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs)

    End Sub

    ''' <summary>
    ''' The ShownEditor handler is attached after InitializeComponent because GridView2 only exists
    ''' once the designer code has run.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        AddHandler GridView2.ShownEditor, AddressOf GridView2_ShownEditor
    End Sub

    ''' <summary>
    ''' The grid's in-place editor receives keys while a cell is being edited. Hooking its KeyDown
    ''' here lets F2, F3 and F8 act while a cell is in edit mode.
    ''' </summary>
    Private Sub GridView2_ShownEditor(sender As Object, e As System.EventArgs)
        Dim view As DevExpress.XtraGrid.Views.Grid.GridView = TryCast(sender, DevExpress.XtraGrid.Views.Grid.GridView)
        If view Is Nothing Then Exit Sub
        Dim edit As DevExpress.XtraEditors.BaseEdit = view.ActiveEditor
        If edit Is Nothing Then
            Exit Sub
        End If

        ' Removing before adding keeps exactly one subscription when the same editor instance is
        ' shown again, so each key press is handled once.
        RemoveHandler edit.KeyDown, AddressOf Editor_KeyDown
        AddHandler edit.KeyDown, AddressOf Editor_KeyDown
    End Sub

    Private Sub Editor_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.F3 Then
            ' Sets the search flag before forwarding, marking this F3 as coming from an open
            ' editor.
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
    ''' Recalculates the voucher totals whenever the focused row changes.
    ''' </summary>
    Private Sub GridView2_FocusedRowChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridView2.FocusedRowChanged
        Calc_Total()
    End Sub

    Private Sub GridView2_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles GridView2.KeyDown
        Try
            Dim Row As Integer
            ' The Tag records whether the last navigation key was Left ("Y") or Enter (empty).
            If e.KeyCode = Keys.Left Then
                GridView2.Tag = "Y"
            End If
            If e.KeyCode = Keys.Enter Then
                GridView2.Tag = ""
                ' -2147483647 is the DevExpress new-item row handle. Enter moves one column to the
                ' right on every other row, but not while that row is focused.
                If GridView2.FocusedRowHandle <> -2147483647 Then
                    SendKeys.Send("{RIGHT}")
                End If
            End If

            If e.KeyCode = Keys.F2 Then
                ' F2 copies from the row above. At row 0, or on a negative handle such as the
                ' new-item row, it copies from the row at RowCount - 2 instead. Example: focused
                ' row 0 with RowCount 5 copies from row 3.
                If GridView2.FocusedRowHandle > 0 Then
                    Row = GridView2.FocusedRowHandle - 1
                Else
                    Row = GridView2.RowCount - 2
                End If
                If GridView2.FocusedColumn.Name = "colAcCode" Then
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), RnullS(GridView2.GetRowCellValue(Row, GridView2.Columns("AcCode"))))
                    ' Reads the copied code back into TxtPc so the account lookup below uses the
                    ' same value that is now in the cell.
                    TxtPc.Text = RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, "AcCode"))

                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), TxtPc.Text)
                    GridView2.RefreshRow(GridView2.FocusedRowHandle)
                    AcdataFn.GetAcmas(Trim(TxtPc.Text), Acdata, DbService1)
                    If Not Acdata.AcExists Then
                        If Trim(TxtPc.Text) <> "" Then
                            GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), TxtPc.Text)
                            ' A non-empty code that is not found jumps to the shared lookup under
                            ' F3. That lookup writes TxtPc into AcCode again and repeats GetAcmas.
                            GoTo nextac
                        End If
                    Else
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), (Acdata.Accod))
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Description"), (Acdata.Acnm + " " + Acdata.Acpl))
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Untyp"), (Acdata.AcUntyp))
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Acid"), (Acdata.Acid))
                        ' RefNo is filled from the cheque number only when it is blank, so a
                        ' reference already typed is kept. ChequeNo and ChequeDt are always
                        ' overwritten.
                        If Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("RefNo")))) = "" Then GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("RefNo"), Trim(TxtChn.Text))
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("ChequeNo"), Trim(TxtChn.Text))
                        ' The cheque date is stored as a yyyy-MM-dd string, not as a date value.
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("ChequeDt"), Format(DtpChdt.Value, "yyyy-MM-dd"))
                    End If
                End If
                If GridView2.FocusedColumn.Name = "colBranch" Then
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Branch"), RnullS(GridView2.GetRowCellValue(Row, GridView2.Columns("Branch"))))

                    TxtPc.Text = RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, "Branch"))
                    BrdataFn.GetBrmas(Trim(TxtPc.Text), Brdata, DbService1)
                    ' A copied branch code that does not exist is blanked. For one that exists,
                    ' its Brid is stored next to it.
                    If Not Brdata.BrExists Then
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Branch"), "")
                    Else
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Brid"), (Brdata.Brid))
                    End If

                End If
                If GridView2.FocusedColumn.Name = "colRefNo" Then
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("RefNo"), RnullS(GridView2.GetRowCellValue(Row, GridView2.Columns("RefNo"))))
                End If

                If GridView2.FocusedColumn.Name = "colRemark" Then
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Remark"), RnullS(GridView2.GetRowCellValue(Row, GridView2.Columns("Remark"))))
                End If

            End If


            If e.KeyCode = Keys.F3 Then
                If GridView2.FocusedColumn.Name = "colAcCode" Then
                    TxtPc.Text = RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, "AcCode"))
                    ' Opens the account search with the current cell value as the starting text
                    ' and returns the choice in TxtPc.
                    m_SrchAcmas(TxtPc, "")
' Also reached from F2 by GoTo, so a change here affects both keys.
nextac:
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), TxtPc.Text)
                    GridView2.RefreshRow(GridView2.FocusedRowHandle)
                    AcdataFn.GetAcmas(Trim(TxtPc.Text), Acdata, DbService1)
                    If Not Acdata.AcExists Then
                        If Trim(TxtPc.Text) <> "" Then
                            GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), TxtPc.Text)
                        End If
                    Else
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), (Acdata.Accod))
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Description"), (Acdata.Acnm + " " + Acdata.Acpl))
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Untyp"), (Acdata.AcUntyp))
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Acid"), (Acdata.Acid))
                        If Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("RefNo")))) = "" Then GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("RefNo"), Trim(TxtChn.Text))
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("ChequeNo"), Trim(TxtChn.Text))
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("ChequeDt"), Format(DtpChdt.Value, "yyyy-MM-dd"))
                    End If
                End If
                If GridView2.FocusedColumn.Name = "colRemark" Then
                    TxtPc.Text = RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, "Remark"))
                    ' The remark search returns its choice in TxtPc, which is then written
                    ' straight into Remark with no further lookup.
                    m_SrchNARMdes(TxtPc)
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Remark"), TxtPc.Text)
                End If
                If GridView2.FocusedColumn.Name = "colPCentre" Then
                    TxtPc.Text = RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, "PCentre"))
                    ' The chosen profit centre is looked up. If found, its code and name fill
                    ' PCentre and Name; an unknown non-empty code is left in the cell as typed.
                    m_SrchPROFIT(TxtPc)
nextp:
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("PCentre"), TxtPc.Text)
                    GridView2.RefreshRow(GridView2.FocusedRowHandle)
                    ProfitDataFn.Get_Profit(Trim(TxtPc.Text), Profitdata, DbService1)
                    If Not Profitdata.PrExists Then
                        If Trim(TxtPc.Text) <> "" Then
                            GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("PCentre"), TxtPc.Text)
                        End If
                    Else
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("PCentre"), (Profitdata.Prcod))
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Name"), (Profitdata.Prnm))
                    End If
                End If
            End If

            If e.KeyCode = Keys.F8 Then
                ' F8 opens outstanding bills only when the Boutstanding setting is on, the row has
                ' no Branch and its Untyp is "SC"; in every other case it does nothing.
                If m_Sysc.Boutstanding And Len(Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, "Branch")))) = 0 Then
                    If Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, "Untyp"))) = "SC" Then
                        ' Billrow keeps the grid row the bills belong to, and the row is passed on
                        ' as the handle plus one. Branch is always empty here because of the check
                        ' above.
                        Billrow = GridView2.FocusedRowHandle
                        Get_OutBills(GridView2.FocusedRowHandle + 1, Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, "AcCode"))), Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, "Branch"))), rnull(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, "Acid")), 0)
                        Exit Sub
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

End Class
End Namespace
