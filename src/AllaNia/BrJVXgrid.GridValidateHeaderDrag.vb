' Validates cells as they are edited in a voucher grid whose rows carry an account, a debit or
' credit amount, a profit centre and a branch. Code cells are looked up through DbService1 into
' the shared Acdata, Profitdata and Brdata records. Unknown codes fall back to a search that
' writes its pick into TxtPc, and the found record then fills the row's hidden id and description
' cells. Amount cells keep each row to one side, can hand off to bill adjustment, and always end
' with Calc_Total. The form can be dragged by its header panel, and ClearOutgrid resets the table
' that holds outstanding bills.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Namespace allaNia
Partial Public Class BrJVXgrid
    Inherits System.Windows.Forms.Form

#Disable Warning IDE1006 ' Naming Styles
#Enable Warning IDE1006 ' Naming Styles
#Disable Warning IDE1006 ' Naming Styles
#Enable Warning IDE1006 ' Naming Styles
#Disable Warning IDE1006 ' Naming Styles
#Enable Warning IDE1006 ' Naming Styles
#Disable Warning IDE1006 ' Naming Styles
#Enable Warning IDE1006 ' Naming Styles

    Private Sub GridView2_ValidatingEditor(sender As Object, e As DevExpress.XtraEditors.Controls.BaseContainerValidateEditorEventArgs) Handles GridView2.ValidatingEditor
        Dim Stat As Double = 0
        ' Any error during validation rejects the edit and shows the error.
        Try

            If GridView2.FocusedColumn.Name = "colAcCode" Then
                ' Repeats until the code resolves to an existing account. Each failed lookup opens
                ' the account search, writes the chosen code back into the cell and into e.Value,
                ' and then looks it up again. An empty pick rejects the edit.
                Do
                    Try
                        ' A lone "." skips the lookup, moves focus to TxtNar and leaves the cell
                        ' as typed. Errors from this check are swallowed so that the lookup still
                        ' runs.
                        If Trim(RnullS(e.Value)) = "." Then
                            TxtNar.Focus()
                            Exit Sub
                        End If
                    Catch ex As Exception
                    End Try
                    TxtPc.Text = Trim(RnullS(e.Value))
                    AcdataFn.GetAcmas(Trim(RnullS(e.Value)), Acdata, DbService1)
                    If Acdata.AcExists = False Then
                        m_SrchAcmas(TxtPc, "")
                        If Trim(TxtPc.Text) = "" Then
                            e.Value = ""
                            GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), TxtPc.Text)
                            TxtPc.Text = ""
                            e.Valid = False
                            Exit Sub
                        End If
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), TxtPc.Text)
                        GridView2.RefreshData()
                        e.Value = TxtPc.Text
                    Else
                        Exit Do
                    End If
                Loop

                ' Acdata now holds the matched account. The code, the name plus Acpl, the unit
                ' type and the id are copied into the row. Untyp set here is what the amount
                ' branches test later, so the account cell must be validated before the amounts.
                GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), Acdata.Accod)
                GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Description"), Acdata.Acnm & " " & Acdata.Acpl)
                GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Untyp"), Acdata.AcUntyp)

                GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Acid"), Acdata.Acid)
                Exit Sub
            ElseIf GridView2.FocusedColumn.Name = "colDrAmount" Then
                ' A nonzero debit zeroes the credit on the same row, so a row never carries both
                ' sides. A zero debit only recalculates totals.
                If rnull(e.Value) <> 0 Then
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("CrAmount"), 0)

                    ' Bill payment is offered only when m_Sysc.BPayment is on and the row's
                    ' account type is "SC".
                    If m_Sysc.BPayment = True Then
                        If Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Untyp")))) = "SC" Then
                            ' Billrow is the focused handle plus one, for example handle 3 gives
                            ' 4. When the handle equals -2147483647, the current row count is used
                            ' instead.
                            If GridView2.FocusedRowHandle <> -2147483647 Then
                                Billrow = GridView2.FocusedRowHandle + 1
                            Else
                                Billrow = GridView2.RowCount
                            End If
                            ' The typed amount is written into the row before Get_PayBills runs.
                            ' While the editor is validating, the row still holds the old value,
                            ' and the bill routine and LblCol read the amount from the row.
                            GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("DrAmount"), rnull(e.Value))
                            LblCol.Text = TransformN(rnull(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("DrAmount"))), 13, m_IDecpos, True, "")
                            Get_PayBills(Billrow, Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode")))), Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Branch")))), rnull(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Acid"))), rnull(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Brid"))))
                            Calc_Total()
                            Exit Sub
                        End If
                    End If
                End If
                ' Reached for zero amounts, non-"SC" accounts or when bill payment is off. Only
                ' totals are recalculated.
                Calc_Total()
                Exit Sub
            ElseIf GridView2.FocusedColumn.Name = "colCrAmount" Then
                ' Mirror of the debit branch. A nonzero credit zeroes the debit. Bill adjustment
                ' through Get_Bills applies when m_Sysc.Boutstanding is on and the account type is
                ' "SD".
                If rnull(e.Value) <> 0 Then
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("DrAmount"), 0)
                    If m_Sysc.Boutstanding = True Then
                        If Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Untyp")))) = "SD" Then
                            If GridView2.FocusedRowHandle <> -2147483647 Then
                                Billrow = GridView2.FocusedRowHandle + 1
                            Else
                                Billrow = GridView2.RowCount
                            End If
                            GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("CrAmount"), rnull(e.Value))
                            LblCol.Text = TransformN(rnull(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("CrAmount"))), 13, m_IDecpos, True, "")
                            Get_Bills(Billrow, Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode")))), Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Branch")))), rnull(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Acid"))), rnull(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Brid"))))
                            Calc_Total()
                            Exit Sub
                        End If
                    End If
                End If
                Calc_Total()
                Exit Sub

            ElseIf GridView2.FocusedColumn.Name = "colPCentre" Then
                ' Same resolve-or-search loop as the account column, using the profit-centre
                ' lookup and ModuleSrch.m_SrchPROFIT. It ends with Profitdata holding the matched
                ' centre, whose code, name and id are then written to the row.
                Do
                    TxtPc.Text = Trim(RnullS(e.Value))
                    ProfitDataFn.Get_Profit(Trim(RnullS(e.Value)), Profitdata, DbService1)
                    If Profitdata.PrExists = False Then
                        ModuleSrch.m_SrchPROFIT(TxtPc)
                        If Trim(TxtPc.Text) = "" Then
                            e.Value = ""
                            GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("PCentre"), TxtPc.Text)
                            TxtPc.Text = ""
                            e.Valid = False
                            Exit Sub
                        End If
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("PCentre"), TxtPc.Text)
                        GridView2.RefreshData()
                        e.Value = TxtPc.Text
                    Else
                        Exit Do
                    End If
                Loop

                GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Pcentre"), Profitdata.Prcod)
                GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Name"), Profitdata.Prnm)

                GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Prid"), Profitdata.Prid)
                Exit Sub


            ElseIf GridView2.FocusedColumn.Name = "colBranch" Then
                ' Same resolve-or-search loop for the branch. Afterwards Brdata supplies the
                ' branch code and Brid for the row.
                Do
                    TxtPc.Text = Trim(RnullS(e.Value))
                    BrdataFn.GetBrmas(Trim(RnullS(e.Value)), Brdata, DbService1)
                    If Brdata.BrExists = False Then
                        m_SrchBranch(TxtPc, "")
                        If Trim(TxtPc.Text) = "" Then
                            e.Value = ""
                            GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Branch"), TxtPc.Text)
                            TxtPc.Text = ""
                            e.Valid = False
                            Exit Sub
                        End If
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Branch"), TxtPc.Text)
                        GridView2.RefreshData()
                        e.Value = TxtPc.Text
                    Else
                        Exit Do
                    End If
                Loop

                GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Branch"), Brdata.Brcod)
                GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Brid"), Brdata.Brid)

                ' With the balance option on, fetches the closing balance of the row's account at
                ' the branch just set, as of dtpdt's date in yyyy-MM-dd form. Acdata is reloaded
                ' for the row's account because it may still hold a different account from an
                ' earlier lookup.
                If ChkBalanc.Checked = True Then
                    Clb = DbService1.fDGetbalance(m_Constring, Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode")))), Format(dtpdt.Value, "yyyy-MM-dd"), Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Branch")))), "SERVICE_USER_PLACEHOLDER", "SERVICE_PASSWORD_PLACEHOLDER")
                    AcdataFn.GetAcmas(Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode")))), Acdata, DbService1)
                    ' Math.Abs drops the sign and the suffix carries it instead. A balance of
                    ' -1250.5 shows the TransformN text of 1250.5 followed by " Cr", and zero or
                    ' positive values end in " Dr".
                    Lblgridbal.Text = Acdata.Acnm & " " & Trim(TransformN(Math.Abs(Clb), 13, m_IDecpos, True, "")) + IIf(Clb < 0, " Cr", " Dr")
                End If

                Exit Sub
            End If

        Catch ex As Exception
            e.Valid = False
            e.ErrorText = ex.Message
        End Try
    End Sub

    Private Sub BtnHeaderMin_Click(sender As Object, e As EventArgs) Handles BtnHeaderMin.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub
    Private Sub BtnHeaderMax_Click(sender As Object, e As EventArgs) Handles BtnHeaderMax.Click
        Me.WindowState = FormWindowState.Maximized
    End Sub
    Private Sub BtnHeaderClose_Click(sender As Object, e As EventArgs) Handles BtnHeaderClose.Click
        ' Disposing closes the form and releases its controls, rather than just hiding it.
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' Records where the cursor sits relative to the form's top-left corner. With the cursor at X
    ''' 500 and Left at 300, mousex is 200.
    ''' </summary>
    Private Sub PnlAcMas_MouseDown(sender As Object, e As MouseEventArgs) Handles PnlHeader.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub
    ''' <summary>
    ''' Keeps that offset fixed while the button is held. Moving the cursor to X 550 sets Left to
    ''' 350, so the form follows the pointer. The drag flag set on mouse down and cleared on mouse
    ''' up limits this to a press on the header.
    ''' </summary>
    Private Sub PnlAcMas_MouseMove(sender As Object, e As MouseEventArgs) Handles PnlHeader.MouseMove
        If drag = True Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub
    Private Sub PnlAcMas_MouseUp(sender As Object, e As MouseEventArgs) Handles PnlHeader.MouseUp
        drag = False
    End Sub
    Private Sub Txtvou_TextChanged(sender As Object, e As EventArgs) Handles Txtvou.TextChanged
    End Sub
    Private Sub ChkBalanc_CheckedChanged(sender As Object, e As EventArgs) Handles ChkBalanc.CheckedChanged
        If ChkBalanc.Checked = True Then
            Lblgridbal.Visible = True
        Else
            Lblgridbal.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Replaces RtcOUtdt with a new table of twelve typed columns for bill number, date, bill,
    ''' adjusted and discount amounts, and related ids and voucher fields. A new instance is built
    ''' instead of reusing the old one, so earlier rows are dropped and adding the columns cannot
    ''' hit a duplicate column name.
    ''' </summary>
    Private Sub ClearOutgrid()
        Try
            RtcOUtdt = New DataTable
            RtcOUtdt.Clear()
            RtcOUtdt.Columns.Add(New System.Data.DataColumn("Billno", GetType(System.String)))
            RtcOUtdt.Columns.Add(New System.Data.DataColumn("Billdt", GetType(System.String)))
            RtcOUtdt.Columns.Add(New System.Data.DataColumn("Billamt", GetType(Double)))
            RtcOUtdt.Columns.Add(New System.Data.DataColumn("Adjamt", GetType(Double)))
            RtcOUtdt.Columns.Add(New System.Data.DataColumn("Disamt", GetType(Double)))
            RtcOUtdt.Columns.Add(New System.Data.DataColumn("bc", GetType(String)))
            RtcOUtdt.Columns.Add(New System.Data.DataColumn("acid", GetType(String)))
            RtcOUtdt.Columns.Add(New System.Data.DataColumn("brid", GetType(String)))
            RtcOUtdt.Columns.Add(New System.Data.DataColumn("Avno", GetType(String)))
            RtcOUtdt.Columns.Add(New System.Data.DataColumn("Avtyp", GetType(String)))
            RtcOUtdt.Columns.Add(New System.Data.DataColumn("Asn", GetType(Double)))
            RtcOUtdt.Columns.Add(New System.Data.DataColumn("cotc", GetType(String)))
        Catch ex As Exception
        End Try
    End Sub
End Class
End Namespace
