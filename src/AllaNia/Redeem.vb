Namespace allaNia
''' <summary>
''' Loyalty > Redeem Point: a loyalty member (by mobile or code) redeems points. The member's
''' balance is read from the loyalty summary (fvRptLoyaltySummary), less the points earned today when
''' Same day Point Redeem is off; the redemption is saved by
''' fsUpdateRedeem, whose number a bill then takes in its Redeem box.
''' </summary>
Public Class Redeem
    Dim Srv As New DBService.DBService
    Dim Csrdata As New ClassFreeScheme
    Dim Csrdatafn As New ClassFreeSchemeFn
    Dim RepData As New ClassSalesMan
    Dim Repdatafn As New ClassSalesManFn
    Dim Balance As Double
    Dim Refused As String
    Dim Sysc As New Classsetmas
    Dim syscFn As New ClasssetmasFn

    Private Sub Redeem_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Srv.Url = m_URL
        syscFn.GET_SETTINGS(Sysc, Srv)
        ClearAll()
    End Sub

    Private Sub Redeem_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The member box's refusal, which Mono checks again on closing, does not keep the screen open.
        e.Cancel = False
    End Sub

    Private Sub ClearAll()
        TxtMobile.Text = ""
        LblName.Text = ""
        LblBalance.Text = ""
        TxtRc.Text = ""
        TxtAmt.Text = ""
        Csrdata.LmExist = False
        Balance = 0
        Refused = ""
    End Sub

    Private Sub TxtMobile_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtMobile.Validating
        If ActiveControl Is btnexit Then Exit Sub
        If Len(Trim(TxtMobile.Text)) = 0 Then Exit Sub
        ' Mono validates the box again whenever the main window is activated, as when the message below
        ' closes: a member already refused is refused again without another message.
        If Trim(TxtMobile.Text) = Refused Then e.Cancel = True : Exit Sub
        Csrdata.LmExist = False
        Csrdatafn.GetLoyaltyMas(Trim(TxtMobile.Text), 1, Csrdata)
        If Not Csrdata.LmExist Then Csrdatafn.GetLoyaltyMas(Trim(TxtMobile.Text), 0, Csrdata)
        If Not Csrdata.LmExist Or Csrdata.LMINACTIVE = 1 Then
            Refused = Trim(TxtMobile.Text)
            MsgBox("Member not found")
            LblName.Text = "" : LblBalance.Text = ""
            e.Cancel = True
            Exit Sub
        End If
        LblName.Text = Csrdata.LmNm
        Dim Upto As DataTable = Srv.fvRptLoyaltySummary(m_Constring, Format(m_Date, "yyyy-MM-dd")).Tables(0)
        Balance = MemberPoints(Upto, "Balance")
        ' With Same day Point Redeem off (File > Settings), the points earned today are left out, as
        ' Billing leaves them out of its points figure.
        If Sysc.SamedayRedeem = 0 Then Balance = Balance - (MemberPoints(Upto, "Points") - MemberPoints(Srv.fvRptLoyaltySummary(m_Constring, Format(m_Date.AddDays(-1), "yyyy-MM-dd")).Tables(0), "Points"))
        LblBalance.Text = TransformN(Balance, 12, m_IDecpos, True, "")
    End Sub

    ''' <summary>The member's Points (earned) or Balance in the loyalty summary Summary.</summary>
    Private Function MemberPoints(ByVal Summary As DataTable, ByVal Col As String) As Double
        For Each Dr As DataRow In Summary.Rows
            If Trim(RnullS(Dr("Code"))) = Trim(Csrdata.LmCode) Then Return rnull(Dr(Col))
        Next
        Return 0
    End Function

    Private Sub TxtRc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtRc.Validating
        If Len(Trim(TxtRc.Text)) = 0 Then Exit Sub
        Repdatafn.GetRepMas(Trim(TxtRc.Text), RepData)
        If RepData.CRM_EXIST = False Then
            e.Cancel = True
            m_srchRepMas(TxtRc)
        End If
    End Sub

    Private Sub BtnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        If Not Csrdata.LmExist Then MsgBox("Member not found") : TxtMobile.Focus() : Exit Sub
        If Val(TxtAmt.Text) <= 0 Then MsgBox("Points Not Entered") : TxtAmt.Focus() : Exit Sub
        Dim Lmcod As String = Csrdata.LmCode
        Dim Rslt As String
        Srv.Url = m_URL
        Rslt = Srv.fsUpdateRedeem(Lmcod, Val(TxtAmt.Text), m_DefaultBranch, Format(m_Date, "yyyy-MM-dd"), Trim(TxtRc.Text), m_Constring)
        If Mid(Rslt, 1, 5) = "Error" Then
            MsgBox(Rslt)
            Exit Sub
        End If
        ClearAll()
        LblRedeemNo.Text = Trim(Rslt)
        MsgBox("Redeem No. " & Trim(Rslt))
        TxtMobile.Focus()
    End Sub

    Private Sub btnexit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnexit.Click
        Me.Close()
    End Sub
End Class
End Namespace
