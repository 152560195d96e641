' Runs the program's main MDI window. Menu handlers open master, voucher and report screens as
' child windows, window-layout items arrange them, and closing the window records the logout and
' ends the process. Voucher screens open only when isOpened does not report an existing copy,
' while master screens open a new instance on each click. Load clears the shared right flags and
' grants all of them to user type 0, or calls DisplayMenu for other types. It then hides the menus
' that the system settings turn off.
Namespace allaNia
Partial Public Class Mainform
    Inherits System.Windows.Forms.Form

    'System Users'
    Private Userdata As New ClassUserMas
    Private UserdataFn As New ClassUserMasFn

    ''' <summary>
    ''' InitializeComponent builds the designer menus and status strip, which Load later reads and
    ''' hides by name and index, so it must run first.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Opens a Brmas screen inside this window; with no isOpened check, each click adds another
    ''' instance.
    ''' </summary>
    Private Sub SaveAsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Branch_Master.Click

        Dim Lobj As New Brmas
        Lobj.MdiParent = Me
        Lobj.Show()
    End Sub

    Private Sub ExitToolsStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub CutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Purchase_Voucher.Click
        ' When isOpened reports a Purchasevoucher already open, the click does nothing; otherwise
        ' a new one is made a child of this window, and setting MdiParent before Show keeps it
        ' inside the MDI client area.
        If isOpened(Purchasevoucher) Then

        Else
            Dim Lobj As New Purchasevoucher
            Lobj.MdiParent = Me
            Lobj.Show()

        End If

    End Sub

    Private Sub CopyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Sales_Voucher.Click
        ' Same single-copy check as the purchase voucher, applied to Salesvoucher.
        If isOpened(Salesvoucher) Then

        Else
            Dim Lobj As New Salesvoucher
            Lobj.MdiParent = Me
            Lobj.Show()

        End If

    End Sub

    Private Sub PasteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Journal_Voucher.Click
        ' Same single-copy check, applied to Journalvoucher.
        If isOpened(Journalvoucher) Then

        Else
            Dim LjournalVoucher As New Journalvoucher
            LjournalVoucher.MdiParent = Me
            LjournalVoucher.Show()
        End If

    End Sub



    Private Sub CascadeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CascadeToolStripMenuItem.Click
        LayoutMdi(MdiLayout.Cascade)
    End Sub

    Private Sub TileVerticalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TileVerticalToolStripMenuItem.Click
        LayoutMdi(MdiLayout.TileVertical)
    End Sub

    Private Sub TileHorizontalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TileHorizontalToolStripMenuItem.Click
        LayoutMdi(MdiLayout.TileHorizontal)
    End Sub

    Private Sub ArrangeIconsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ArrangeIconsToolStripMenuItem.Click

    End Sub

    Private Sub CloseAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseAllToolStripMenuItem.Click
        Dim ChildForm As Form
        ' MdiChildren returns an array, so closing children during the loop does not disturb it; a
        ' child that cancels its own FormClosing stays open.
        For Each ChildForm In MdiChildren
            ChildForm.Close()
        Next
    End Sub


    ''' <summary>
    ''' When m_maccheck is set, the server stamps this machine's logout time before the process
    ''' ends. The handler then ends the whole application, so closing the main window ends the
    ''' program unless a child form cancels its close.
    ''' </summary>
    Private Sub Mainform_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' If an earlier handler already cancelled the close, return before stamping the logout or
        ' ending the program, so the window stays in use.
        If e.Cancel Then
            Exit Sub
        End If
        If m_maccheck = True Then
            Dim lobj As New allaNia.DBService.DBService
            Dim query As String
            ' Single quotes in the trimmed machine ID are doubled so the ID stays inside the SQL
            ' string literal; GETDATE takes the time from the database server, not from this PC.
            query = "UPDATE MACTBL SET M_LOGOUTTIME=GETDATE() WHERE M_ID='" & Replace(Trim(M_Macid), "'", "''") & "'"
            ' The request goes to whatever Url holds, so it has to be set before the update call.
            lobj.Url = m_URL
            lobj.fbUPDAquery(m_Constring, query, "service_user", "<SERVICE_PASSWORD>")
        End If

        End

    End Sub

    Public Overrides Function ValidateChildren() As Boolean
        ' Closing the main window asks the open screens through their own FormClosing; the boxes
        ' on them are not checked again, so a blank or refused box does not cancel the close.
        Return True
    End Function

    Private Sub Mainform_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim ctl As Control

        ' Casting every control and discarding InvalidCastException for the non-MdiClient ones
        ' means only the MdiClient that hosts child windows gets the form's BackColor, so the area
        ' behind child windows matches the form.
        For Each ctl In Controls
            Dim MDIClient As MdiClient

            Try
                MDIClient = CType(ctl, MdiClient)
                MDIClient.BackColor = Me.BackColor
            Catch ex As InvalidCastException

            End Try
        Next ctl



        ' Every right flag is cleared first, so a user type other than 0 starts with none of them
        ' before DisplayMenu runs.
        m_RvRight = False
        m_PvRight = False
        m_SvRight = False
        m_PuRight = False
        m_JvRight = False
        m_PrRight = False
        m_OcrRight = False
        m_OdrRight = False
        m_SrRight = False
        m_MRvRight = False
        m_MPvRight = False
        m_MRvRightZENNOMEX = False
        m_MPvRightZENNOMEX = False
        m_MJvDrRight = False
        m_MJvCrRight = False
        m_BRVOUMCRRight = False
        m_BRVOUMDRRight = False
        m_mjvRight = False
        m_ContraRight = False

        Me.WindowState = FormWindowState.Maximized

        'backgroundimage---------
        Me.BackgroundImage = MainFormOLD.BackgroundImage

        ' The format string "dd/MM/yyyy" gives a two-digit day, a two-digit month (capital MM;
        ' lowercase would be minutes) and a four-digit year, separated by slashes.
        Me.Text = "allaNia - " & m_sFirm & " BRANCH " & m_DefaultBranch & "   User:" & m_LogedinUser & "  A/c Period: " & m_sPeriod & "  Login Date : " & Format(m_Date, "dd/MM/yyyy")

        ' Starts the status label empty; the payment voucher handler later writes its key hint
        ' here.
        ToolStripStatusLabel1.Text = ""

        ' User type 0 receives every right flag and keeps the full menu, because DisplayMenu is
        ' called only for other types.
        If m_UserTyp = 0 Then
            m_RvRight = True
            m_PvRight = True
            m_SvRight = True
            m_PuRight = True
            m_JvRight = True
            m_PrRight = True
            m_OcrRight = True
            m_OdrRight = True
            m_SrRight = True
            m_MRvRight = True
            m_MPvRight = True
            m_MRvRightZENNOMEX = True
            m_MPvRightZENNOMEX = True
            m_MJvDrRight = True
            m_MJvCrRight = True
            m_ContraRight = True
            m_BRVOUMCRRight = True
            m_BRVOUMDRRight = True
            m_mjvRight = True
        End If

        If m_UserTyp <> 0 Then
            DisplayMenu()

        End If

        ' InvMenu is hidden only when m_Invmenu is exactly 1; any other value leaves it shown.
        If m_Invmenu = 1 Then
            InvMenu.Visible = False
        End If

        ' The GST menu stays visible only when Tax equals 2, and the loyalty menu is hidden only
        ' when CusLoylty is 0.
        If m_Sysc.Tax <> 2 Then
            GSTMenu.Visible = False
        End If
        If m_Sysc.CusLoylty = 0 Then
            LoyaltyMenu.Visible = False
        End If

        If m_Sysc.BranchAccounting = False Then

            ' Without branch accounting, the nine TrnMenu items at positions 10 to 18 are hidden
            ' by index. Reordering or inserting items above them in the designer changes which
            ' items disappear. A menu with fewer than 19 items throws ArgumentOutOfRangeException
            ' here.
            TrnMenu.DropDownItems(10).Visible = False
            TrnMenu.DropDownItems(11).Visible = False
            TrnMenu.DropDownItems(12).Visible = False
            TrnMenu.DropDownItems(13).Visible = False
            TrnMenu.DropDownItems(14).Visible = False
            TrnMenu.DropDownItems(15).Visible = False
            TrnMenu.DropDownItems(16).Visible = False
            TrnMenu.DropDownItems(17).Visible = False
            TrnMenu.DropDownItems(18).Visible = False

        End If

    End Sub

    Private Sub UndoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Receipt_Voucher.Click
        If isOpened(ReceiptVoucher) Then

        Else
            Dim Lobj As New ReceiptVoucher
            Lobj.MdiParent = Me
            Lobj.Show()

        End If

    End Sub


    ''' <summary>
    ''' Opens a Settings screen as a child; there is no isOpened check, so repeated clicks open more
    ''' copies.
    ''' </summary>
    Private Sub PrintToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Settings.Click

        Dim Lobj As New Settings
        Lobj.MdiParent = Me
        Lobj.Show()
    End Sub

    Private Sub BranchMasterFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' This handler has no Handles clause, so it runs only when attached with AddHandler.
        Dim Lobj As New BranchMasterOLD
        Lobj.MdiParent = Me
        Lobj.Show()
    End Sub
    Private Sub FinanceirMasterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub VehReceiptToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Opens the UserMas screen as a new child on every click.
    ''' </summary>
    Private Sub UserAdminToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UserAdminToolStripMenuItem.Click
        Dim Lobj As New UserMas
        Lobj.MdiParent = Me
        Lobj.Show()
    End Sub

    Private Sub EditMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrnMenu.Click

    End Sub


    ''' <summary>
    ''' Opens a GroupMaster child without checking for an existing copy.
    ''' </summary>
    Private Sub Mnu12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Group_Master.Click

        Dim Lobj As New GroupMaster
        Lobj.MdiParent = Me
        Lobj.Show()

    End Sub



    Private Sub Stock_Adjustment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Sales_Return.Click
        ' Same single-copy check as the other vouchers, applied to SalesReturnvoucher.
        If isOpened(SalesReturnvoucher) Then

        Else
            Dim Lobj As New SalesReturnvoucher
            Lobj.MdiParent = Me
            Lobj.Show()
        End If

    End Sub

    Private Sub Packing_Change_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Opening_Voucher.Click
        ' Same single-copy check, applied to Opvoucher.
        If isOpened(Opvoucher) Then

        Else
            Dim Lobj As New Opvoucher
            Lobj.MdiParent = Me
            Lobj.Show()
        End If


    End Sub


    Private Sub SaveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Profit_Centre.Click
        Dim Lobj As New ProfitCentre
        Lobj.MdiParent = Me
        Lobj.Show()
    End Sub

    Private Sub PrintSetupToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Currency_Master.Click


        Dim Lobj As New CurrencyMas
        Lobj.MdiParent = Me
        Lobj.Show()

    End Sub

    Private Sub PrintPreviewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Narration_Master.Click

        Dim Lobj As New NarrationMaster
        Lobj.MdiParent = Me
        Lobj.Show()
    End Sub



    Private Sub RedoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Payment_Voucher.Click
        If isOpened(Paymentvoucher) Then

        Else
            ' The F5 hint is written to the status bar only when a new payment screen is created,
            ' not when isOpened finds one already open.
            ToolStripStatusLabel1.Text = "                           F5-Cash Draw Open   "
            Dim Lobj As New Paymentvoucher
            Lobj.MdiParent = Me
            Lobj.Show()

        End If

    End Sub

    Private Sub ToolBarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' With no Handles clause, this runs only when attached with AddHandler; Focus after Show
        ' brings the new register screen to the front.
        Dim Lobj As New SalesRegisterNew
        Lobj.MdiParent = Me
        Lobj.Show()
        Lobj.Focus()
    End Sub

    Private Sub StatusBarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Also lacks a Handles clause; it opens a new Salesmanwise child each time it runs.
        Dim Lobj As New Salesmanwise
        Lobj.MdiParent = Me
        Lobj.Show()

    End Sub

    Private Sub PurchaseRegisterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Also lacks a Handles clause; it opens a new PurchaseRegNew child each time it runs.
        Dim Lobj As New PurchaseRegNew
        Lobj.MdiParent = Me
        Lobj.Show()

    End Sub

End Class

End Namespace
