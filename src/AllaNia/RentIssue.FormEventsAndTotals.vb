' Runs the rent issue screen's life cycle and works out its money figures. Load reads the settings
' and sets up the branch box. ClearAll empties the header boxes and the grid. Calc_Total turns
' each grid row into a net amount and fills the total and net labels. Setdata copies the header
' boxes, the grid rows written out as XML, and the total into Rentdata. Setdata calls Calc_Total
' and SetGrid before it reads Lbltot, so the total it stores matches the grid as it stands at that
' moment.
Imports System.ComponentModel
Imports System.IO

Namespace allaNia
Partial Public Class RentIssue
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on every activation, so a maximized or minimized window goes back to normal size
    ''' whenever it gets focus.
    ''' </summary>
    Private Sub RentIssue_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        WindowState = FormWindowState.Normal
    End Sub

    Private Sub RentIssue_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing needs a Yes. No is the default button, and No cancels the close.
        If MsgBox("Do You Want to Exit", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
            ' "COUNTER" and "CLOSED" are each padded with spaces and cut to 20 characters, one for
            ' each display row.
            PoleDisplay(Mid("       COUNTER" + StrDup(20, " "), 1, 20) + Mid("       CLOSED" + StrDup(20, " "), 1, 20), 0)
            ' Automatic validation is turned off so that a box whose Validating handler refuses
            ' its value cannot hold the form open while it closes.
            Me.AutoValidate = Windows.Forms.AutoValidate.Disable

            e.Cancel = False

            My.Forms.Mainform.ToolStripStatusLabel1.Text = ""
        Else
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Escape closes through the confirmation above. Enter works as Tab to step through the boxes,
    ''' except on buttons and grids, which keep Enter for their own use. F1 prints only once a
    ''' nonzero net has been worked out.
    ''' </summary>
    Private Sub RentIssue_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.Enter Then
            If TypeOf ActiveControl Is Button Or TypeOf ActiveControl Is DataGridView Then
                Exit Sub
            End If
            SendKeys.Send("{tab}")
        ElseIf e.KeyCode = Keys.F1 Then
            If Val(LblNet.Text) <> 0 Then
                BtnPrint_Click(Me, e)
            End If

        End If
    End Sub

    Private Sub RentIssue_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
    End Sub

    Private Sub RentIssue_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        DbService1.Url = m_URL

        syscFn.GET_SETTINGS(Sysc, DbService1)
        NoPort = False

        NoPoleDisp = False
        NoPort = True

        txtBranch.Text = m_DefaultBranch
        LblBranch.Text = ""
        If m_Sysc.BranchAccounting Then
            LblBranch.Visible = True
            txtBranch.Visible = True
            LblBranchCap.Visible = True


            ' A nonzero string length counts as True here, so a set branch code locks the box to
            ' that branch and loads its name and stock-check flag.
            If Len(Trim(m_BranchCode)) Then
                txtBranch.ReadOnly = True
                txtBranch.Text = m_BranchCode
                BRdataFn.GetBrmas(txtBranch.Text, BRdata, DbService1)
                LblBranch.Text = BRdata.Brnm
                m_Stockcheck = BRdata.StockCheck
                txtBranch.TabStop = False
            End If



            ' A user branch also disables the box, so the user cannot move off it.
            If Len(Trim(m_UserBranch)) Then
                txtBranch.Enabled = False


            End If
        Else
            LblBranch.Visible = False
            txtBranch.Text = m_DefaultBranch
        End If


        BtnCancel.Enabled = False
        If Sysc.Tax = 0 Then


        End If
        ClearAll()
        ClearFlex()
    End Sub

    Private Sub Calc_Total()
        Try
            Dim i As Integer
            Dim TotQty As Double
            Dim TotTax As Double
            Dim TotDis As Double
            Dim Tottot As Double
            Dim weigh As Double
            Dim Kgs As Double = 0
            Dim Tot As Double = 0
            Dim Tot2 As Double = 0
            Dim Tot3 As Double = 0
            Dim Net As Double = 0
            Dim Dis1 As Double = 0
            Dim Qty As Double = 0, Free As Double
            TotQty = 0
            Tottot = 0
            TotTax = 0
            Kgs = 0
            Tot = 0
            Tot2 = 0
            Tot3 = 0
            TotDis = 0
            Net = 0
            Dis1 = 0

            ' Row 0 is the grid's header, and a row counts only if column 1 holds text. Its net is
            ' rate (column 3) times quantity (column 5) times duration, and a blank or zero
            ' duration counts as 1. For example, rate 50, quantity 2 and duration 3 give 300,
            ' which is written into column 7, and column 0 is renumbered with the row index.
            For i = 1 To KtFlex1.Rows - 1
                weigh = 0
                If Len(Trim(RnullS(KtFlex1.TextMatrix(i, 1)))) Then
                    Qty = rnull(KtFlex1.TextMatrix(i, 5))
                    Net = rnull(KtFlex1.TextMatrix(i, 3)) * Qty * IIf(Val(TxtDuration.Text) = 0, 1, Val(TxtDuration.Text))
                    Tot2 += weigh
                    TotDis += Dis1
                    TotTax += Tot3
                    Tottot += Net
                    KtFlex1.TextMatrix(i, 0) = i
                    KtFlex1.TextMatrix(i, 7) = Trim(TransformN(Net, 12, m_IDecpos, True, ""))

                End If
            Next
            Lbltot.Text = TransformN(Tottot - TotDis, 12, m_IDecpos, True, "")
            ' The advance is taken off only in the net label. A total of 300 with an advance of
            ' 100 shows 200, rounded to m_IDecpos places.
            LblNet.Text = TransformN(Math.Round(Tottot - TotDis - Val(TxtAdvance.Text), m_IDecpos), 12, m_IDecpos, True, "")
            KtFlex1.tag = ""

        Catch ex As Exception
            ' Any error leaves the labels as they were before the call.
            Return
        End Try
    End Sub

    Private Function Setdata() As Boolean
        Dim sww As New StringWriter()

        Dim XDST_ArrDt As New DataTable
        Dim swct As New StringWriter()
        Dim ADST_ArrDt As New DataTable
        Dim swca As New StringWriter()
        Dim swcb As New StringWriter()
        Call Calc_Total()
        Call SetGrid()
        SpDt.TableName = "Table"
        SpDt.WriteXml(sww)

        Rentdata.CRH_ACCOD = Trim(TxtAccod.Text)
        Rentdata.CRH_ACID = Val(TxtAccod.Tag)
        Rentdata.CRH_TYP = CmbRtyp.SelectedIndex
        Rentdata.CRH_LOCCOD = Trim(TxtLoc.Text)
        ' CInt rounds half to even, so a duration of 2.5 is stored as 2 and 3.5 as 4.
        Rentdata.CRH_DURATION = CInt(Val(TxtDuration.Text))
        Rentdata.CRH_ID = Val(txtorderno.Tag)
        Rentdata.CRH_LOCID = Val(TxtLoc.Tag)
        Rentdata.CRH_MOB = Trim(TxtMob.Text)
        Rentdata.CRH_NAME = Trim(TxtName.Text)
        Rentdata.CRH_NO = Trim(txtorderno.Text)
        Rentdata.CRH_AD1 = Trim(TxtShip1.Text)
        Rentdata.CRH_AD2 = Trim(TxtShip2.Text)
        Rentdata.CRH_AD3 = Trim(TxtShip3.Text)
        Rentdata.CRH_ADV = Val(TxtAdvance.Text)
        Rentdata.CRH_BRCOD = Trim(txtBranch.Text)

        Rentdata.CRH_BRID = Val(txtBranch.Tag)
        ' Formatting the date and parsing it back drops the seconds from the bill date.
        Rentdata.CRH_DT = CDate(Format(DtpBdt.Value, "yyyy-MM-dd HH:mm"))
        Rentdata.CRH_ORDDET = sww.ToString()

        Rentdata.CRH_TOT = Val(Lbltot.Text)
        Rentdata.CRH_TAXAMT = 0


        Return True
    End Function

    Private Sub ClearAll()
        TxtAccod.Text = ""
        LblAccod.Text = ""
        ' Setting SelectedIndex to 0 needs at least one rent type in the list, or the assignment
        ' throws.
        CmbRtyp.SelectedIndex = 0
        ChangedRate = 0
        DtpBdt.Value = Date.Now
        Hfil = "" : LblPack1.Text = "" : ICardno = ""
        txtorderno.Tag = "" : TxtName.Text = "" : TxtShip1.Text = "" : TxtShip2.Text = "" : TxtShip3.Text = "" : TxtAdvance.Text = "" : LblNet.Text = "" : Lbltot.Text = "" : TxtDuration.Text = ""
        TxtMob.Text = "" : TxtLoc.Text = "" : LblLoc.Text = "" : TxtName.Text = ""
        CmbRtyp.SelectedIndex = 0
        ClearFlex()
    End Sub

    Public Sub PoleDisplay(ByVal PolText As String, ByVal PolVal As Double)
    End Sub
End Class
End Namespace
