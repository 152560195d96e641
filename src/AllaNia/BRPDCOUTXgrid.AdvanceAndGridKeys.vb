' Handles the advance-adjustment panel and the keyboard shortcuts of the entry grid GridView2.
' Ticking rows in DgvAdv runs Calc_Advtotal, which spreads the bill amount over the ticked
' advances, and saving the panel reloads bills for the focused grid row through Get_Bills. The
' constructor hooks ShownEditor, so every editor the grid opens forwards F2, F3 and F8 to
' GridView2_KeyDown. That handler copies values from the row above, runs account, remark and
' profit-centre searches, and opens outstanding bills for the focused row. F3 passes the shared
' flag sSrchFlg between the editor handler and CellKeyDown.
Imports System.IO
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors

Namespace allaNia
Partial Public Class BRPDCOUTXgrid
    Inherits System.Windows.Forms.Form

    Dim EditDt As New DataTable
    Dim RtcOUtdt As New DataTable
    ''' <summary>
    ''' The record objects are filled in place by their paired Fn objects (GetAcmas, GetBrmas,
    ''' Get_Profit) in GridView2_KeyDown, and then read for their Exists flags and fields.
    ''' </summary>
    Dim Acdata As New ClassAcmas
    Dim Brdata As New ClassBrmas
    Dim BrdataFn As New ClassBrmasFn
    Dim AcdataFn As New ClassAcmasFn
    Dim RctData As New ClassPayVou
    Dim RctDataFn As New ClassPayVouFn
    Dim Profitdata As New ClassPrMas
    Dim ProfitDataFn As New ClassPrMasFn
    Dim Repdata As New ClassSalesMan
    Dim Repdatafn As New ClassSalesManFn

    Dim SpDt As New DataTable
    Dim ColDt As New DataTable
    Dim Pbilldt As New DataTable
    Dim RtcColDt As New DataTable
    Dim Acdt As New DataTable
    Dim M_VehRDt As New DataTable

    ''' <summary>
    ''' Walks every advance row in order and keeps a running balance, so later rows can only use
    ''' what earlier rows left. For example, with a bill of 1000 and ticked rows of 600 and 700, the
    ''' first takes 600 and leaves 400, and the second is capped to 400, for a total of 1000 and a
    ''' balance of 0.
    ''' </summary>
    Private Sub Calc_Advtotal()
        Try
            Dim Row As DataGridViewRow
            Dim I As Integer : Dim Amt As Double, Pos As Integer, TotAmt As Double
            I = 0 : TotAmt = 0
            ' The balance starts at the full bill amount and is then reduced row by row.
            LblBillbal.Text = LblBillamt.Text
            For Each Row In DgvAdv.Rows
                I = I + 1
                Dim Chsel As Boolean
                Chsel = (Row.Cells("sel").Value = True)
                If Chsel = True Then
                    Row.Cells("adjamt").Value = rnull(Row.Cells("amount").Value)
                Else
                    Row.Cells("adjamt").Value = 0
                End If
                Amt = rnull(Row.Cells("adjamt").Value)
                ' In this single-line If, both the cap and the write-back run only when the amount
                ' exceeds the current balance, so the cell shows the capped figure.
                If Amt > 0 Then If Amt > Val(LblBillbal.Text) Then Amt = Val(LblBillbal.Text) : Row.Cells("adjamt").Value = Amt
                TotAmt = TotAmt + Amt
                ' Both labels are rewritten inside the loop because the next row's cap reads
                ' LblBillbal back through Val.
                LblBilladjust.Text = TransformN(TotAmt, 13, m_IDecpos, True, "")
                LblBillbal.Text = TransformN((Val(LblBillamt.Text) - Val(LblBilladjust.Text)), 12, m_IDecpos, True, "")
            Next Row
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub BtnAdvExit_Click(sender As Object, e As EventArgs) Handles BtnAdvExit.Click
        FraAdv.Visible = False
        FraCol.Enabled = True
        ColGrid.Focus()

    End Sub
    Private Sub BtnAdvsave_Click(sender As Object, e As EventArgs) Handles BtnAdvsave.Click
        Dim StrWriter As New StringWriter
        Dim StrWriter1 As New StringWriter
        Dim table2 As New DataTable
        ' The grid's DataSource is used directly as a DataTable. DataTable.WriteXml raises an
        ' error when the table has no name, so one is set first.
        table2 = DgvAdv.DataSource
        table2.TableName = "Table"
        table2.WriteXml(StrWriter)
        FraAdv.Visible = False
        FraCol.Enabled = True

        ' The focused row handle is zero-based, and one is added to give Get_Bills the row number.
        Get_Bills(GridView2.FocusedRowHandle + 1, Trim(Lblslno.Tag), Trim(TxtBc.Text), Val(LblCabank.Tag), Val(TxtBc.Tag))
        ColGrid.Focus()
    End Sub

    Private Sub DgvAdv_MouseClick(sender As Object, e As MouseEventArgs) Handles DgvAdv.MouseClick
        If DgvAdv.CurrentRow Is Nothing Then Exit Sub
        ' Clicks that land outside any row, such as on the header, give a negative row index and
        ' are ignored.
        If DgvAdv.HitTest(e.X, e.Y).RowIndex < 0 Then Exit Sub
        ' Each valid click flips Sel on the current row, and the totals are then recalculated.
        If DgvAdv.Rows(DgvAdv.CurrentRow.Index).Cells("Sel").Value = True Then
            DgvAdv.Rows(DgvAdv.CurrentRow.Index).Cells("Sel").Value = False
        Else
            DgvAdv.Rows(DgvAdv.CurrentRow.Index).Cells("Sel").Value = True
        End If
        Calc_Advtotal()
    End Sub

    Private Sub ColGrid_CellMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles ColGrid.CellMouseClick
        ' Only clicks on column index 11 of a data row are acted on. A selected row has its
        ' adjusted amount cleared, and any other row gets the full bill amount.
        If e.ColumnIndex = 11 AndAlso e.RowIndex >= 0 Then
            If ColGrid.Rows(e.RowIndex).Cells("Sel").Value = True Then
                ColGrid.Rows(e.RowIndex).Cells("Adjamt").Value = 0
            Else
                ColGrid.Rows(e.RowIndex).Cells("Adjamt").Value = ColGrid.Rows(e.RowIndex).Cells("BillAmt").Value
            End If
            ' RefreshEdit redisplays the edited cell before Calc_Coltotal recomputes the totals
            ' from the grid.
            ColGrid.RefreshEdit()
            Calc_Coltotal()
        End If
    End Sub

    Private Sub txtcode_TextChanged(sender As Object, e As EventArgs) Handles TxtCode.TextChanged

    End Sub

    Private Sub cmdDelete_Click(sender As Object, e As EventArgs) Handles CmdDelete.Click

    End Sub
    Private Sub CellKeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs)
        ' F3 only runs the account search when Editor_KeyDown has set sSrchFlg to "A". The flag is
        ' cleared on every F3, so the next search has to set it again.
        If e.KeyCode = Keys.F3 Then
            If sSrchFlg = "A" Then
                LblError.Text = ""
                ' The search writes its result into LblError, which is then copied to both the
                ' AcCode cell and the sender's text.
                m_SrchAcmas(LblError, "")
                GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), LblError.Text)
                sender.text = LblError.Text
            End If
            sSrchFlg = ""
        ElseIf e.KeyCode = Keys.F4 Then
            GridView2_KeyDown(Me, e)
        End If
    End Sub
    Private Sub CellKeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs)
    End Sub

    Public Sub New()
        InitializeComponent()
        ' ShownEditor fires each time the grid opens an in-place editor, and this handler is how
        ' editor keystrokes reach GridView2_KeyDown.
        AddHandler GridView2.ShownEditor, AddressOf GridView2_ShownEditor
    End Sub

    Private Sub GridView2_ShownEditor(ByVal sender As Object, ByVal e As EventArgs)
        Dim View As GridView = TryCast(sender, GridView)

        If Not View Is Nothing Then
            Dim Editor As BaseEdit = View.ActiveEditor

            If Not Editor Is Nothing Then
                ' The key handler is attached to whichever editor is active at that moment.
                AddHandler Editor.KeyDown, AddressOf Editor_KeyDown
            End If
        End If
    End Sub

    Private Sub Editor_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
        If e.KeyCode = Keys.F3 Then
            ' The flag is set before forwarding so that the F3 search in CellKeyDown is enabled.
            sSrchFlg = "A"
            ' Me is passed as the sender, and GridView2_KeyDown never reads its sender.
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
        ' Totals are recomputed whenever focus moves to another row.
        Calc_Total()
    End Sub

    Private Sub GridView2_KeyDown(sender As Object, e As KeyEventArgs) Handles GridView2.KeyDown
        Dim TxtSelIndex As Integer

        ' Any exception raised in this handler is caught and discarded without a message.
        Try

            If e.KeyCode = Keys.Left Then
                ' The grid Tag records the last navigation key: "Y" after Left and empty after
                ' Return.
                GridView2.Tag = "Y"
            End If

            If e.KeyCode = Keys.Return Then
                GridView2.Tag = ""
                ' Return is turned into a Right arrow to move to the next cell, except when the
                ' focused handle equals this value.
                If GridView2.FocusedRowHandle <> -2147483647 Then
                    SendKeys.Send("{RIGHT}")
                End If
            End If

            ' F2 copies the focused column's value from a source row. That row is the one above,
            ' or RowCount minus 2 when the focus is on row 0 or on a negative handle. For example,
            ' with RowCount 5 and the focus on row 0, the value comes from row 3.
            If e.KeyCode = Keys.F2 Then
                If GridView2.FocusedRowHandle > 0 Then
                    TxtSelIndex = GridView2.FocusedRowHandle - 1

                Else
                    TxtSelIndex = GridView2.RowCount - 2
                End If
                If GridView2.FocusedColumn.Name = "colAcCode" Then
                    ' The copied account code is read back through TxtPc so that it can be looked
                    ' up like a typed code.
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), RnullS(GridView2.GetRowCellValue(TxtSelIndex, GridView2.Columns("AcCode"))))
                    TxtPc.Text = RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, "AcCode"))
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), TxtPc.Text)
                    GridView2.RefreshRow(GridView2.FocusedRowHandle)

                    AcdataFn.GetAcmas(Trim(TxtPc.Text), Acdata, DbService1)
                    If Not Acdata.AcExists Then
                        If Trim(TxtPc.Text) <> "" Then
                            GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), TxtPc.Text)
                            ' An unknown but non-empty code jumps to AcChk in the F3 branch, which
                            ' writes the cell and repeats the lookup without opening the search.
                            GoTo AcChk
                        Else

                        End If
                    Else
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), Acdata.Accod)
                        ' Description joins Acnm and Acpl with a space.
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Description"), Acdata.Acnm + " " + Acdata.Acpl)
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Untyp"), Acdata.AcUntyp)
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Acid"), Acdata.Acid)
                        ' RefNo is filled from the cheque number only when it is blank. ChequeNo
                        ' and ChequeDt are always overwritten, with the date stored as yyyy-MM-dd
                        ' text.
                        If Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("RefNo")))) = "" Then
                            GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("RefNo"), Trim(TxtChn.Text))
                        End If
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("ChequeNo"), Trim(TxtChn.Text))
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("ChequeDt"), Format(DtpChdt.Value, "yyyy-MM-dd"))
                    End If

                End If

                If GridView2.FocusedColumn.Name = "colBranch" Then
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Branch"), RnullS(GridView2.GetRowCellValue(TxtSelIndex, GridView2.Columns("Branch"))))
                    TxtPc.Text = RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, "Branch"))
                    BrdataFn.GetBrmas(Trim(TxtPc.Text), Brdata, DbService1)

                    ' An unknown branch clears the Branch cell and leaves Brid as it was. A known
                    ' branch sets Brid.
                    If Not Brdata.BrExists Then

                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Branch"), "")

                    Else

                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Brid"), Brdata.Brid)

                    End If
                End If
                If GridView2.FocusedColumn.Name = "colRefNo" Then
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("RefNo"), RnullS(GridView2.GetRowCellValue(TxtSelIndex, GridView2.Columns("RefNo"))))
                End If
                If GridView2.FocusedColumn.Name = "colRemark" Then
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Remark"), RnullS(GridView2.GetRowCellValue(TxtSelIndex, GridView2.Columns("Remark"))))
                End If
            End If

            If e.KeyCode = Keys.F3 Then
                If GridView2.FocusedColumn.Name = "colAcCode" Then
                    TxtPc.Text = RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, "AcCode"))


                    m_SrchAcmas(TxtPc, "")
' AcChk is reached both after the F3 search and from the F2 branch when the code is unknown.
AcChk:              GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), TxtPc.Text)
                    GridView2.RefreshRow(GridView2.FocusedRowHandle)
                    AcdataFn.GetAcmas(Trim(TxtPc.Text), Acdata, DbService1)

                    ' When the lookup fails, a non-empty code is kept as typed and the other
                    ' account columns are left unchanged.
                    If Not Acdata.AcExists Then
                        If Trim(TxtPc.Text) <> "" Then
                            GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), TxtPc.Text)
                        End If
                    Else
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), Acdata.Accod)
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Description"), Acdata.Acnm + " " + Acdata.Acpl)
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Untyp"), Acdata.AcUntyp)
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Acid"), Acdata.Acid)
                        If Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("RefNo")))) = "" Then
                            GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("RefNo"), Trim(TxtChn.Text))
                        End If
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("ChequeNo"), Trim(TxtChn.Text))
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("ChequeDt"), Format(DtpChdt.Value, "yyyy-MM-dd"))
                    End If
                End If
                If GridView2.FocusedColumn.Name = "colRemark" Then
                    TxtPc.Text = RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, "Remark"))

                    m_SrchNARMdes(TxtPc)
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Remark"), TxtPc.Text)
                End If
                If GridView2.FocusedColumn.Name = "colPCentre" Then
                    TxtPc.Text = RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, "PCentre"))
                    m_SrchPROFIT(TxtPc)
' Prfi is only reached by falling through from the search above.
Prfi:               GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("PCentre"), TxtPc.Text)
                    GridView2.RefreshRow(GridView2.FocusedRowHandle)

                    ProfitDataFn.Get_Profit(Trim(TxtPc.Text), Profitdata, DbService1)

                    If Not Profitdata.PrExists Then
                        If Trim(TxtPc.Text) <> "" Then
                            GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("PCentre"), TxtPc.Text)
                            ' An unknown non-empty profit-centre code ends the handler, so Name is
                            ' not updated.
                            Exit Sub
                        End If
                    Else
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("PCentre"), Profitdata.Prcod)
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Name"), Profitdata.Prnm)

                    End If
                End If
            End If

            If e.KeyCode = Keys.F8 Then
                ' Outstanding bills open only when m_Sysc.Boutstanding is on, the row's Branch is
                ' blank and its Untyp is "SC".
                If m_Sysc.Boutstanding And Len(Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, "Branch")))) = 0 Then

                    If Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, "Untyp"))) = "SC" Then

                        ' Billrow keeps the zero-based handle of the row being settled, and
                        ' Get_OutBills is given the one-based row number together with the code,
                        ' branch, Acid and 0.
                        Billrow = GridView2.FocusedRowHandle
                        Get_OutBills(GridView2.FocusedRowHandle + 1, Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, "AcCode"))), Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, "Branch"))), rnull(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, "Acid")), 0)
                    End If

                End If
            End If

        Catch ex As Exception
        End Try
    End Sub

End Class
End Namespace
