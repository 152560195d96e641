' Shows a product looked up by its code, along with its stock in each branch. A valid entry in
' txtCode fills SpmasData through GetProMas, and Scatter then copies its fields to the screen and
' resolves the company and group names. LoadDgvStock then reads the stock rows into DtStock and
' builds a separate display table holding the non-zero rows and a total. ClearAll empties the
' screen when the form loads, whenever the code box gets focus, and after Save. The code, group
' and company boxes keep focus until the lookup classes report the entered code as existing.
Imports System.ComponentModel

Namespace allaNia
Public Class ProInfo

    ''' <summary>
    ''' Set only after txtCode_Validating finds the product; Scatter copies record fields only while
    ''' it is True.
    ''' </summary>
    Dim Editing As Boolean
    Dim SpmasData As New ClassProduct
    Dim SpmasdataFn As New ClassProductFn
    Dim PTxdata As New ClassPTxmas
    Dim PTxdataFn As New ClassPTxMasFn
    Dim Txdata As New ClassPTxmas
    Dim TxdataFn As New ClassPTxMasFn
    Dim Grdata As New ClassGeneric
    Dim GrdataFn As New ClassGenericFn
    Dim Comdata As New ClassCompany
    Dim ComdataFn As New ClassCompanyFn
    ''' <summary>
    ''' Raw stock rows for the current code, filled by GetStoMas; the same table is reused across
    ''' lookups and emptied by ClearAll.
    ''' </summary>
    Dim DtStock As New DataTable
    Dim Brdata As New ClassBrmas
    Dim BrdataFn As New ClassBrmasFn

    ''' <summary>
    ''' Pushes the loaded product onto the form, replacing the company and group codes with their
    ''' names when they are found, then reloads the stock grid.
    ''' </summary>
    Private Sub Scatter()
        If Editing Then
            With SpmasData
                TxtHsn.Text = SpmasData.Cpm_Hsn
                TxtNm.Text = SpmasData.CPM_NM
                txtGc.Text = SpmasData.CPM_IG
                txtUom.Text = SpmasData.CPM_UNP
                ' Rates go through TransformN using the shared decimal setting m_IDecpos, so they
                ' show the same precision as elsewhere.
                TxtSrt.Text = TransformN(SpmasData.CPM_SRT, 10, m_IDecpos, True, "")
                TxtMrp.Text = TransformN(SpmasData.CPM_MRP, 10, m_IDecpos, True, "")
                TxtCc.Text = SpmasData.CPM_CC
                ' The raw code is shown first and is replaced only if Txdata reports an existing
                ' record.
                LblStc.Text = SpmasData.Cpm_Tps
                ' The name lookup uses the code just written to TxtCc; if it is not found, LblCc
                ' keeps the blank value ClearAll left.
                ComdataFn.GetComMas(TxtCc.Text, Comdata)
                If Comdata.CCM_EXIST Then
                    LblCc.Text = Comdata.CCM_NM
                End If
                GrdataFn.GetGenMas(txtGc.Text, Grdata)
                If Grdata.cge_exist Then
                    lblGc.Text = Grdata.cge_nm
                End If
                If Txdata.Txexists Then
                    LblStc.Text = Txdata.Txnm
                End If

            End With
        End If

        ' Runs even when Editing is False, using whatever text txtCode holds.
        LoadDgvStock()
    End Sub

    Private Sub SaveData()


    End Sub

    ''' <summary>
    ''' Resets every input and label and rebinds the emptied DtStock so the grid shows no rows.
    ''' </summary>
    Private Sub ClearAll()

        TxtCc.Text = ""
        TxtHsn.Text = ""
        LblCc.Text = ""
        LblStock.Text = ""
        txtGc.Text = ""

        lblGc.Text = ""
        txtUom.Text = ""
        TxtNm.Text = ""

        TxtSrt.Text = ""
        TxtMrp.Text = ""
        LblStc.Text = ""
        ' Clear drops the rows but keeps the columns, so DtStock can be refilled on the next
        ' lookup.
        DtStock.Clear()
        dgvstock.DataSource = DtStock
        dgvstock.Refresh()

    End Sub

    ''' <summary>
    ''' Entering the code box wipes the previous product, so old details never sit beside a new code
    ''' being typed.
    ''' </summary>
    Private Sub txtcode_GotFocus(sender As Object, e As EventArgs) Handles txtCode.GotFocus
        ClearAll()
    End Sub

    Private Sub txtCode_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCode.KeyDown
        If e.KeyCode = Keys.F3 Then
            ' F3 on a blank code does nothing; otherwise the search routine receives the text box
            ' itself.
            If Len(Trim(txtCode.Text)) = 0 Then
                Exit Sub
            Else
                m_SrchSpMas(txtCode)
            End If
        End If
    End Sub

    ''' <summary>
    ''' A blank or unknown code cancels validation and keeps focus here. A known code marks the
    ''' record for edit and shows it.
    ''' </summary>
    Private Sub txtcode_Validating(sender As Object, e As CancelEventArgs) Handles txtCode.Validating
        If Len(Trim(txtCode.Text)) = 0 Then
            e.Cancel = True
        Else
            SpmasdataFn.GetProMas(txtCode.Text, SpmasData)
            If SpmasData.CPM_EXIST = False Then
                e.Cancel = True
            Else
                SpmasData.CPM_EDIT = 1
                Editing = True
                Scatter()
            End If
        End If
    End Sub

    ''' <summary>
    ''' A cancelled Validating on the focused box would otherwise block closing. Turning off
    ''' AutoValidate and clearing e.Cancel lets the form close with an empty or unknown code.
    ''' </summary>
    Private Sub SpMas_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Me.AutoValidate = Windows.Forms.AutoValidate.Disable
        e.Cancel = False
    End Sub

    Private Sub SpMas_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            If MsgBox("Do you want exit  ", vbYesNo + vbQuestion + vbDefaultButton1) = vbYes Then
                Me.Close()
            Else
                Exit Sub
            End If
        Else

        End If

    End Sub

    Private Sub SpMas_KeyPress(sender As Object, e As KeyPressEventArgs) Handles MyBase.KeyPress
        ' Replacing the character with NullChar discards the keystroke, so ";" cannot be typed
        ' into this form's boxes.
        If CStr(e.KeyChar) = ";" Then e.KeyChar = ControlChars.NullChar
    End Sub

    Private Sub SpMas_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ClearAll()

    End Sub

    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click

        ' After Save, ClearAll and the focus move to txtCode leave the form ready for the next
        ' code.
        SaveData()
        ClearAll()
        txtCode.Focus()
    End Sub

    Private Sub cmdExit_Click(sender As Object, e As EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    Private Sub cmdDelete_Click(sender As Object, e As EventArgs) Handles cmdDelete.Click

    End Sub

    Private Sub txtGc_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtGc.KeyDown
        If e.KeyCode = Keys.F3 Then
            m_SrchGroup(txtGc)

        End If

    End Sub

    ''' <summary>
    ''' The Save, Delete and Exit buttons all follow the same pattern: red text on focus or hover,
    ''' white on losing focus or on mouse leave.
    ''' </summary>
    Private Sub cmdSave_GotFocus(sender As Object, e As EventArgs) Handles cmdSave.GotFocus
        cmdSave.ForeColor = Color.Red

    End Sub

    Private Sub cmdSave_LostFocus(sender As Object, e As EventArgs) Handles cmdSave.LostFocus
        cmdSave.ForeColor = Color.White

    End Sub

    Private Sub cmdSave_MouseHover(sender As Object, e As EventArgs) Handles cmdSave.MouseHover
        cmdSave.ForeColor = Color.Red

    End Sub

    Private Sub cmdSave_MouseLeave(sender As Object, e As EventArgs) Handles cmdSave.MouseLeave
        cmdSave.ForeColor = Color.White

    End Sub


    Private Sub cmdDelete_GotFocus(sender As Object, e As EventArgs) Handles cmdDelete.GotFocus
        cmdDelete.ForeColor = Color.Red

    End Sub

    Private Sub cmdDelete_LostFocus(sender As Object, e As EventArgs) Handles cmdDelete.LostFocus
        cmdDelete.ForeColor = Color.White

    End Sub

    Private Sub cmdDelete_MouseHover(sender As Object, e As EventArgs) Handles cmdDelete.MouseHover
        cmdDelete.ForeColor = Color.Red
    End Sub

    Private Sub cmdDelete_MouseLeave(sender As Object, e As EventArgs) Handles cmdDelete.MouseLeave
        cmdDelete.ForeColor = Color.White
    End Sub

    Private Sub cmdExit_GotFocus(sender As Object, e As EventArgs) Handles cmdExit.GotFocus
        cmdExit.ForeColor = Color.Red

    End Sub

    Private Sub cmdExit_LostFocus(sender As Object, e As EventArgs) Handles cmdExit.LostFocus
        cmdExit.ForeColor = Color.White

    End Sub

    Private Sub cmdExit_MouseHover(sender As Object, e As EventArgs) Handles cmdExit.MouseHover
        cmdExit.ForeColor = Color.Red

    End Sub

    Private Sub cmdExit_MouseLeave(sender As Object, e As EventArgs) Handles cmdExit.MouseLeave
        cmdExit.ForeColor = Color.White

    End Sub

    Private Sub TxtStc_KeyDown(sender As Object, e As KeyEventArgs)

    End Sub

    ''' <summary>
    ''' A group code that GetGenMas does not report as existing keeps focus in txtGc; a found code
    ''' shows its name.
    ''' </summary>
    Private Sub txtGc_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles txtGc.Validating

        GrdataFn.GetGenMas(txtGc.Text, Grdata)

        If Grdata.cge_exist = False Then
            e.Cancel = True
        Else
            lblGc.Text = Grdata.cge_nm

        End If

    End Sub

    Private Sub TxtPtc_Validating(sender As Object, e As CancelEventArgs)

    End Sub

    Private Sub TxtStc_Validating(sender As Object, e As CancelEventArgs)

    End Sub


    Private Sub TxtCc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCc.KeyDown
        If e.KeyCode = Keys.F3 Then
            m_SrchCommas(TxtCc)

        End If

    End Sub

    ''' <summary>
    ''' Same rule as the group box, checked against the company master.
    ''' </summary>
    Private Sub TxtCc_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles TxtCc.Validating

        ComdataFn.GetComMas(TxtCc.Text, Comdata)

        If Comdata.CCM_EXIST = False Then
            e.Cancel = True
        Else
            LblCc.Text = Comdata.CCM_NM
        End If

    End Sub

    Private Sub TxtStc_TextChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub GroupBox1_Enter(sender As Object, e As EventArgs) Handles GroupBox1.Enter

    End Sub
    ''' <summary>
    ''' Builds a separate three-column display table from DtStock, binds it to dgvstock, and shows
    ''' the total quantity in LblStock.
    ''' </summary>
    Public Sub LoadDgvStock()

        Dim dtGrid As New DataTable
        Dim Stock As String
        dtGrid.Columns.Add(New DataColumn("st_brcod", GetType(String)))
        dtGrid.Columns.Add(New DataColumn("name", GetType(String)))

        dtGrid.Columns.Add(New DataColumn("st_qty", GetType(String)))
        ' Binding the empty table first gives the grid its columns before the rows are added.
        dgvstock.DataSource = dtGrid
        SpmasdataFn.GetStoMas(txtCode.Text, DtStock)
        Dim DQtyrow1 As DataRow
        Dim dQty = 0.0

        ' Every row adds to the total, but only non-zero rows reach the grid. For example,
        ' quantities 5, 0 and -2 give two grid rows and a total of 3.
        For Each DQtyrow1 In DtStock.Rows
            dQty = dQty + rnull(DQtyrow1("ST_QTY"))
            If rnull(DQtyrow1("st_qty")) <> 0 Then
                Stock = ""
                ' The quantity is stored as a string already formatted by TransformN with
                ' m_Iqtypos decimals.
                dtGrid.Rows.Add(RnullS(DQtyrow1("ST_brcod")), RnullS(DQtyrow1("BR_NM")), TransformN(rnull(DQtyrow1("ST_qty")), 13, m_Iqtypos, True, ""))
            End If

        Next
        ' The total is formatted with zero decimals, unlike the per-branch figures.
        LblStock.Text = TransformN(dQty, 10, 0, True, "")
        dgvstock.ReadOnly = True
        dgvstock.DataSource = dtGrid
        dgvstock.EnableHeadersVisualStyles = False
        dgvstock.ColumnHeadersDefaultCellStyle.BackColor = Color.DarkBlue
        dgvstock.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        dgvstock.DefaultCellStyle.ForeColor = Color.Black

        ' These keys must match the column names added to dtGrid above.
        With dgvstock.Columns
            .Item("st_brcod").Width = 100
            .Item("st_brcod").HeaderText = "Branch"
            .Item("name").Width = 300
            .Item("name").HeaderText = "Name"
            .Item("st_qty").Width = 150
            .Item("st_qty").HeaderText = "Stock"
            .Item("st_qty").ReadOnly = True
            .Item("st_qty").ReadOnly = True
            .Item("st_qty").DefaultCellStyle.Format = "N3"
            .Item("st_qty").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("st_qty").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
        End With
        ' Focus moves to the grid once the stock is shown.
        dgvstock.Focus()

    End Sub

    Private Sub txtCode_TextChanged(sender As Object, e As EventArgs) Handles txtCode.TextChanged

    End Sub

    Private Sub Label5_Click(sender As Object, e As EventArgs) Handles Label5.Click

    End Sub
End Class
End Namespace
