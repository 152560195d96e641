' Validates and fills the rows of a voucher grid (GridView2), draws its row numbers, trims long
' Remark and RefNo text, and lets the form be moved by dragging its header panel. Each edited
' account, profit centre or branch code is looked up; if it is not found, a search dialog runs,
' and the chosen code is checked again until it is found or the pick is empty. A valid code then
' fills the dependent columns of the focused row. Amount edits keep debit and credit apart on a
' row and recompute the totals. The drag handlers share the drag flag and the mousex and mousey
' offsets, which MouseDown sets and MouseMove reads.
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports Microsoft.Reporting.WinForms
Namespace allaNia
Partial Public Class BRPayvouAdvXgrid
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Caps Remark at 100 characters and RefNo at 25 by writing the cut value back into the row
    ''' being drawn. Any error here is swallowed so that drawing the grid never fails.
    ''' </summary>
    Private Sub GridView2_CustomColumnDisplayText(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles GridView2.CustomColumnDisplayText
        Try
            ' The length test trims the value, but the cut keeps its first 100 untrimmed
            ' characters, so any leading spaces count toward the 100 that are kept.
            If e.Column.Name = "colRemark" Then
                If Len(Trim(RnullS(e.Value))) > 100 Then
                    ' GetRowHandle turns the list-source index into the row handle that
                    ' SetRowCellValue needs; once the stored value is cut, later redraws of the
                    ' row no longer pass the length test.
                    GridView2.SetRowCellValue(GridView2.GetRowHandle(e.ListSourceRowIndex), GridView2.Columns.Item("Remark"), Mid(RnullS(e.Value), 1, 100))
                End If
            End If

            If e.Column.Name = "colRefNo" Then
                If Len(Trim(RnullS(e.Value))) > 25 Then
                    GridView2.SetRowCellValue(GridView2.GetRowHandle(e.ListSourceRowIndex), GridView2.Columns.Item("RefNo"), Mid(RnullS(e.Value), 1, 25))
                End If
            End If

        Catch ex As Exception

        End Try
    End Sub
    Private Sub GridView2_CustomDrawCell(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.RowCellCustomDrawEventArgs) Handles GridView2.CustomDrawCell
        ' The first visible column shows a 1-based row number whatever field it is bound to:
        ' handle 0 shows 1 and handle 4 shows 5; only the display text changes, not the stored
        ' value.
        If e.Column.VisibleIndex = 0 Then
            ' Negative handles keep their own text, so no number is shown for them.
            If e.RowHandle >= 0 Then
                Dim rowNumber As Integer = e.RowHandle + 1
                e.DisplayText = rowNumber
            End If
        End If
    End Sub

    ''' <summary>
    ''' Checks each edited cell according to its column. Every branch exits on its own, so at most
    ''' one column's checks run per edit. Any exception rejects the edit and shows its message.
    ''' </summary>
    Private Sub GridView2_ValidatingEditor(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.BaseContainerValidateEditorEventArgs) Handles GridView2.ValidatingEditor
        Dim totval As Double = 0
        Try
' The search branch below jumps back to this label, so a code picked in the dialog passes the same
' checks as a typed one.
AcCodeCheck:
            If GridView2.FocusedColumn.Name = "colAcCode" Then
                Try
                    ' A lone "." accepts the edit as it stands and moves focus to the narration
                    ' box.
                    If Trim(RnullS(e.Value)) = "." Then
                        TxtNar.Focus()
                        Exit Sub
                    End If
                Catch ex As Exception
                End Try
                ' An empty code is rejected with a blank error label, so the row cannot keep an
                ' empty account.
                If Trim(RnullS(e.Value)) = "" Then
                    LblError.Text = ""
                    e.Valid = False
                    Exit Sub
                End If

                ' A row may not use the same code as the header account in TxtCode.
                If Trim(RnullS(e.Value)) = Trim(TxtCode.Text) Then
                    e.ErrorText = "Duplicate Code"
                    LblError.Text = "Duplicate Code"
                    e.Valid = False
                    Exit Sub
                End If
                ' TxtPc is a scratch box: it gives the typed code to the search dialog and holds
                ' the code the dialog returns.
                TxtPc.Text = Trim(RnullS(e.Value))
                AcdataFn.GetAcmas(Trim(RnullS(e.Value)), Acdata, DbService1)
                If Acdata.AcExists = False Then
                    ' The search is given TxtPc, and a non-empty result is written to the cell and
                    ' checked again through the GoTo.
                    m_SrchAcmas(TxtPc, "")
                    If Trim(TxtPc.Text) <> "" Then
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns.Item("AcCode"), TxtPc.Text)
                        GridView2.RefreshData()
                        e.Value = TxtPc.Text
                        GoTo AcCodeCheck
                    Else
                        ' If the dialog returns nothing, the cell is cleared and the edit
                        ' rejected.
                        e.Value = ""
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns.Item("AcCode"), TxtPc.Text)
                        TxtPc.Text = ""
                        e.Valid = False
                    End If
                    Exit Sub
                End If
                GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns.Item("AcCode"), Acdata.Accod)
                ' Description joins the account name and Acpl with a single space.
                GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns.Item("Description"), Acdata.Acnm & " " & Acdata.Acpl)
                GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns.Item("Untyp"), Acdata.AcUntyp)
                GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns.Item("Acid"), Acdata.Acid)
                ' RefNo takes the header cheque number only while it is empty, but ChequeNo and
                ' ChequeDt below are always overwritten from the header, and the date is stored as
                ' yyyy-MM-dd text.
                If Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns.Item("RefNo")))) = "" Then
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns.Item("RefNo"), Trim(TxtChn.Text))
                End If
                GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns.Item("ChequeNo"), Trim(TxtChn.Text))
                GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns.Item("ChequeDt"), Format(DtpChdt.Value, "yyyy-MM-dd"))
                Exit Sub
            End If


            If GridView2.FocusedColumn.Name = "colDrAmount" Then
                GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns.Item("DrAmount"), rnull(e.Value))
                ' A non-zero debit clears the credit, so a row carries one side only; a zero debit
                ' leaves the credit as it is.
                If rnull(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns.Item("DrAmount"))) <> 0 Then
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns.Item("CrAmount"), 0)
                End If
                ' With BPayment set and a row Untyp of "SC", bills are loaded for the row.
                If m_Sysc.BPayment = True Then
                    If Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns.Item("Untyp")))) = "SC" Then
                        ' Billrow is the focused handle plus one, so handle 2 gives 3; when the
                        ' handle equals -2147483647, RowCount is used instead.
                        If GridView2.FocusedRowHandle <> -2147483647 Then
                            Billrow = GridView2.FocusedRowHandle + 1
                        Else
                            Billrow = GridView2.RowCount
                        End If
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns.Item("DrAmount"), rnull(e.Value))
                        ' LblCol shows the debit through TransformN with width 13 and m_IDecpos
                        ' decimals.
                        LblCol.Text = TransformN(rnull(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns.Item("DrAmount"))), 13, m_IDecpos, True, "")
                        ' Get_Bills receives the bill row and the row's account code, branch, Acid
                        ' and Brid, and Calc_Total runs only after it returns.
                        Get_Bills(Billrow, Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns.Item("AcCode")))), Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns.Item("Branch")))), rnull(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns.Item("Acid"))), rnull(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns.Item("Brid"))))
                        Calc_Total()
                        Exit Sub
                    End If
                End If
                Calc_Total()
                Exit Sub
            End If
            If GridView2.FocusedColumn.Name = "colCrAmount" Then
                GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns.Item("CrAmount"), rnull(e.Value))
                ' This mirrors the debit case: a non-zero credit clears the debit.
                If rnull(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns.Item("CrAmount"))) <> 0 Then
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns.Item("DrAmount"), 0)
                End If
                Calc_Total()
                Exit Sub
            End If
PCentreCheck:
            ' The profit-centre check uses the same lookup, search and retry loop, through
            ' m_SrchPROFIT; a found code fills the code, Name and Prid.
            If GridView2.FocusedColumn.Name = "colPCentre" Then
                TxtPc.Text = Trim(RnullS(e.Value))
                ProfitDataFn.Get_Profit(Trim(RnullS(e.Value)), Profitdata, DbService1)
                If Profitdata.PrExists = False Then
                    m_SrchPROFIT(TxtPc)
                    If Trim(TxtPc.Text) <> "" Then
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns.Item("PCentre"), TxtPc.Text)
                        GridView2.RefreshData()
                        e.Value = TxtPc.Text
                        GoTo PCentreCheck
                    Else
                        e.Value = ""
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns.Item("PCentre"), TxtPc.Text)
                        TxtPc.Text = ""
                        e.Valid = False
                    End If
                    Exit Sub
                End If
                GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns.Item("Pcentre"), Profitdata.Prcod)
                GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns.Item("Name"), Profitdata.Prnm)
                GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns.Item("Prid"), Profitdata.Prid)
                Exit Sub
            End If

BranchCheck:
            ' The branch check uses the same loop through m_SrchBranch and fills Branch and Brid.
            If GridView2.FocusedColumn.Name = "colBranch" Then
                TxtPc.Text = Trim(RnullS(e.Value))
                BrdataFn.GetBrmas(Trim(RnullS(e.Value)), Brdata, DbService1)
                If Brdata.BrExists = False Then
                    m_SrchBranch(TxtPc, "")
                    If Trim(TxtPc.Text) <> "" Then
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns.Item("Branch"), TxtPc.Text)
                        GridView2.RefreshData()
                        e.Value = TxtPc.Text
                        GoTo BranchCheck
                    Else
                        e.Value = ""
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns.Item("Branch"), TxtPc.Text)
                        TxtPc.Text = ""
                        e.Valid = False
                    End If
                    Exit Sub
                End If
                GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns.Item("Branch"), Brdata.Brcod)
                GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns.Item("Brid"), Brdata.Brid)

                ' With ChkBalanc on, the balance of the row's account at this branch as of the
                ' dtpdt date is shown. The account is read again because Acdata may hold another
                ' lookup. A balance of -1500 with m_IDecpos 2 shows as the name followed by
                ' 1500.00 Cr. Zero and positive balances show Dr.
                If ChkBalanc.Checked = True Then
                    Clb = DbService1.fDGetbalance(m_Constring, Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns.Item("AcCode")))), Format(dtpdt.Value, "yyyy-MM-dd"), Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns.Item("Branch")))), "<service-user>", "<service-password>")
                    AcdataFn.GetAcmas(Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns.Item("AcCode")))), Acdata, DbService1)
                    Lblgridbal.Text = Acdata.Acnm & " " & Trim(TransformN(Math.Abs(Clb), 13, m_IDecpos, True, "")) & IIf(Clb < 0, " Cr", " Dr")
                End If
                Exit Sub
            End If

        Catch ex As Exception
            ' Any error rejects the edit and shows its message as the editor's error text.
            e.Valid = False
            e.ErrorText = ex.Message
        End Try
    End Sub

    Private Sub BtnHeaderMin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHeaderMin.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub BtnHeaderMax_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHeaderMax.Click
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub BtnHeaderClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHeaderClose.Click
        ' Dispose closes the form and frees its controls in one step.
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' The offset of the cursor from the form's top-left corner is kept in screen coordinates: with
    ''' the cursor at X 500 and Left at 400, mousex is 100.
    ''' </summary>
    Private Sub PnlAcMas_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PnlHeader.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    ''' <summary>
    ''' While drag is set, the form follows the cursor at the saved offset: if the cursor moves to X
    ''' 650, Left becomes 550.
    ''' </summary>
    Private Sub PnlAcMas_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PnlHeader.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub PnlAcMas_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PnlHeader.MouseUp
        ' Clearing the flag stops MouseMove from moving the form until the next MouseDown.
        drag = False
    End Sub

    Private Sub Txtvou_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txtvou.TextChanged

    End Sub

    ''' <summary>
    ''' Both balance labels are visible only while the box is checked; Lblgridbal is filled by the
    ''' branch check above.
    ''' </summary>
    Private Sub ChkBalanc_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkBalanc.CheckedChanged
        If ChkBalanc.Checked = True Then
            LblCashbal.Visible = True
            Lblgridbal.Visible = True
        Else
            LblCashbal.Visible = False
            Lblgridbal.Visible = False
        End If
    End Sub

    Private Sub TxtRc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtRc.KeyDown
        ' F3 opens the rep search, which writes its pick into TxtRc.
        If e.KeyCode = Keys.F3 Then m_srchRepMas(TxtRc)
    End Sub

    Private Sub TxtRc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtRc.Validating
        ' An empty rep code is allowed and is not looked up.
        If Trim(TxtRc.Text) = "" Then
            Exit Sub
        Else
            Repdatafn.GetRepMas(TxtRc.Text, Repdata)
            If Repdata.CRM_EXIST = True Then
                Lblrep.Text = Repdata.CRM_NM
            Else
                ' An unknown code cancels validation, which keeps focus in TxtRc until a known
                ' code or an empty one is entered.
                e.Cancel = True
            End If
        End If
    End Sub
End Class
End Namespace
