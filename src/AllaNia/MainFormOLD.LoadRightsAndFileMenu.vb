' Sets up the main MDI window when it loads and decides which menu items the logged-in user may
' see. Load maximizes the window, clears a set of voucher right flags, and writes the firm, user,
' date and period into the title and status bar. It then fetches the user record from the web
' service held in DbService1. For a nonzero user type, each top-level menu has all its items
' hidden and re-shows only those whose caption matches a rights row for that menu's category key;
' user type zero gets every voucher flag set instead. ChkForm_Loaded finds an open child form by
' Name, and the File menu handler opens master forms as MDI children.
Imports Microsoft.Win32
Imports System.Runtime.InteropServices
Imports System.Drawing.Printing
#Disable Warning IDE1006 ' Naming Styles
Namespace allaNia
Partial Public Class MainFormOLD
    Inherits System.Windows.Forms.Form

    Private Sub Mainform_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If m_LocalPwd = "q" Then Me.BackgroundImage = Nothing
        Me.WindowState = FormWindowState.Maximized
        ' Every flag starts False so that only the ADMIN block, a matched Trn rights row or the
        ' user-type-zero branch can raise it. Nothing later in this method sets any flag back to
        ' False.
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
        m_MJvDrRight = False
        m_MJvCrRight = False
        ' Only the top-level menus are hidden here. The rights loops below change only their
        ' drop-down items, so these four menus stay hidden even when rights would show some of
        ' their items.
        If m_Invmenu = 1 Then
            InventoryMenu.Visible = False
            DeliveryDispatch.Visible = False
            InventoryReports.Visible = False
            Job_Work.Visible = False
        End If

        ' The title and the status label carry the same firm, user, date and period values; the
        ' date is formatted as day/month/four-digit year.
        Me.Text = "allaNia Ver 2.3N- " & m_sFirm & "   User: " & Module1.m_LogedinUser & " Date : " &
                    Format(Module1.m_Date, "dd/MM/yyyy") & " A/C Perod " & Module1.m_sPeriod 'Display username and ac year while loading mainform
        ToolStripStatusLabel1.Text = m_sFirm & " User: " & Module1.m_LogedinUser & " Date : " & Format(Module1.m_Date, "dd/MM/yyyy") & " A/C Perod " & Module1.m_sPeriod


        ' The check ignores case, so "admin" and "Admin" also get every listed flag. Because the
        ' rights loops only ever set flags to True, these stay True for ADMIN even when the
        ' restricted branch runs.
        If UCase(Module1.m_LogedinUser) = "ADMIN" Then
            m_RvRight = True
            m_PvRight = True
            m_SvRight = True
            m_PuRight = True
            m_JvRight = True
            m_PrRight = True
            m_SrRight = True
            m_MRvRight = True
            m_MPvRight = True
            m_MJvDrRight = True
            m_MJvCrRight = True
        End If

        '//##_Auto user rights_##
        DbService1.Url = m_URL
        ' The rights table for each menu is fetched into this variable, which is overwritten
        ' before every loop.
        Dim cdtbl As New DataTable
        Dim ctrLTP As Control
        ' Each control in Me.Controls is tried as an MdiClient. Ordinary controls throw
        ' InvalidCastException, which is swallowed, so only the MDI client area takes the form's
        ' BackColor.
        For Each ctrLTP In Me.Controls
            Try
                Dim MDL As MdiClient = ctrLTP
                MDL.BackColor = Me.BackColor
            Catch ex As InvalidCastException

            End Try
        Next
        ' The Url has to be assigned before this call, because this call and every GetUserRights
        ' call below go through DbService1. Userdata filled here supplies the UsrTyp that picks
        ' the branch.
        UserdataFn.GetWEBUser(Module1.m_LogedinUser, Userdata, DbService1)
        ' A nonzero type runs the hide-then-grant pass over each menu. Type zero skips to the Else
        ' branch, which leaves the menus as designed and sets all voucher flags True.
        If Userdata.UsrTyp <> 0 Then
            Dim r As Integer
            Dim c1 As Integer
            ' All File items are hidden first. If the rights call reports no rights, or returns no
            ' matching rows, the File menu stays open but empty.
            For c1 = 0 To FileMenu.DropDownItems.Count - 1
                FileMenu.DropDownItems(c1).Visible = False
            Next
            r = 0
            ' Each menu is queried by its own category key ("File", "Trn", "Rpt", "PDC", "Tools",
            ' "Inventory", "InvRpt", "Delivery", "JobWork", "DASHBOARD"). UsrRightsexists is read
            ' straight after each call.
            cdtbl = UserdataFn.GetUserRights(Module1.m_LogedinUser, "File", "", Userdata, DbService1)
            If Userdata.UsrRightsexists = True Then
                For Each cdr As DataRow In cdtbl.Rows
                    Dim c As Integer
                    For c = 0 To FileMenu.DropDownItems.Count - 1
                        ' The match compares captions with the access-key ampersand removed and
                        ' both sides trimmed. For example, "&Currency Master" becomes "Currency
                        ' Master" and matches a UR_MENU of " Currency Master ".
                        If Trim(Replace(FileMenu.DropDownItems(c).Text, "&", "")) = Trim(RnullS(cdr.Item("UR_MENU"))) Then
                            FileMenu.DropDownItems(c).Visible = True
                            ' Exit For stops at the first matching item, so if two items share a
                            ' caption only the first is shown. Duplicate rights rows just show the
                            ' same item again.
                            Exit For
                        End If
                    Next
                Next
            End If
            For c1 = 0 To TrnMenu.DropDownItems.Count - 1
                TrnMenu.DropDownItems(c1).Visible = False
            Next
            r = 0
            cdtbl = UserdataFn.GetUserRights(Module1.m_LogedinUser, "Trn", "", Userdata, DbService1)
            If Userdata.UsrRightsexists = True Then
                For Each cdr As DataRow In cdtbl.Rows
                    Dim c As Integer
                    For c = 0 To TrnMenu.DropDownItems.Count - 1
                        ' For the transaction menu, a match also raises the voucher flag tied to
                        ' that exact caption. A row for "Branchwise Receipt Voucher" both shows
                        ' the item and sets m_MRvRight.
                        If Trim(Replace(TrnMenu.DropDownItems(c).Text, "&", "")) = Trim(RnullS(cdr.Item("UR_MENU"))) Then
                            TrnMenu.DropDownItems(c).Visible = True
                            ' These caption tests run only on the item just matched, and each is
                            ' an exact comparison. A caption renamed in the designer would still
                            ' be shown through its rights row but would no longer raise its flag.
                            If Trim(Replace(TrnMenu.DropDownItems(c).Text, "&", "")) = "Receipt Voucher" Then m_RvRight = True
                            If Trim(Replace(TrnMenu.DropDownItems(c).Text, "&", "")) = "Payment Voucher" Then m_PvRight = True
                            If Trim(Replace(TrnMenu.DropDownItems(c).Text, "&", "")) = "Sales Voucher" Then m_SvRight = True
                            If Trim(Replace(TrnMenu.DropDownItems(c).Text, "&", "")) = "Purchase Voucher" Then m_PuRight = True
                            If Trim(Replace(TrnMenu.DropDownItems(c).Text, "&", "")) = "Journal Voucher" Then m_JvRight = True
                            If Trim(Replace(TrnMenu.DropDownItems(c).Text, "&", "")) = "Purchase Return" Then m_PrRight = True
                            If Trim(Replace(TrnMenu.DropDownItems(c).Text, "&", "")) = "Sales Return" Then m_SrRight = True
                            If Trim(Replace(TrnMenu.DropDownItems(c).Text, "&", "")) = "Branchwise Payment Voucher" Then m_MPvRight = True
                            If Trim(Replace(TrnMenu.DropDownItems(c).Text, "&", "")) = "Branchwise Receipt Voucher" Then m_MRvRight = True
                            If Trim(Replace(TrnMenu.DropDownItems(c).Text, "&", "")) = "Branchwise Journal Voucher MCR" Then m_MJvCrRight = True
                            If Trim(Replace(TrnMenu.DropDownItems(c).Text, "&", "")) = "Branchwise Journal Voucher MDR" Then m_MJvDrRight = True
                            Exit For
                        End If
                    Next
                Next
            End If
            For c1 = 0 To ViewMenu.DropDownItems.Count - 1
                ViewMenu.DropDownItems(c1).Visible = False
            Next
            r = 0
            ' Report items are granted from rows under the "Rpt" key, following the same
            ' hide-then-match pattern as the File menu.
            cdtbl = UserdataFn.GetUserRights(Module1.m_LogedinUser, "Rpt", "", Userdata, DbService1)
            If Userdata.UsrRightsexists = True Then
                For Each cdr As DataRow In cdtbl.Rows
                    Dim c As Integer
                    For c = 0 To ViewMenu.DropDownItems.Count - 1
                        If Trim(Replace(ViewMenu.DropDownItems(c).Text, "&", "")) = Trim(RnullS(cdr.Item("UR_MENU"))) Then
                            ViewMenu.DropDownItems(c).Visible = True
                            Exit For
                        End If
                    Next
                Next
            End If
            For c1 = 0 To ChequeMnu.DropDownItems.Count - 1
                ChequeMnu.DropDownItems(c1).Visible = False
            Next
            r = 0
            ' Items in ChequeMnu are controlled by rows under the "PDC" key.
            cdtbl = UserdataFn.GetUserRights(Module1.m_LogedinUser, "PDC", "", Userdata, DbService1)
            If Userdata.UsrRightsexists = True Then
                For Each cdr As DataRow In cdtbl.Rows
                    Dim c As Integer
                    For c = 0 To ChequeMnu.DropDownItems.Count - 1
                        If Trim(Replace(ChequeMnu.DropDownItems(c).Text, "&", "")) = Trim(RnullS(cdr.Item("UR_MENU"))) Then
                            ChequeMnu.DropDownItems(c).Visible = True
                            Exit For
                        End If
                    Next
                Next
            End If

            For c1 = 0 To ToolsMenu.DropDownItems.Count - 1
                ToolsMenu.DropDownItems(c1).Visible = False
            Next
            r = 0
            cdtbl = UserdataFn.GetUserRights(Module1.m_LogedinUser, "Tools", "", Userdata, DbService1)
            If Userdata.UsrRightsexists = True Then
                For Each cdr As DataRow In cdtbl.Rows
                    Dim c As Integer
                    For c = 0 To ToolsMenu.DropDownItems.Count - 1
                        If Trim(Replace(ToolsMenu.DropDownItems(c).Text, "&", "")) = Trim(RnullS(cdr.Item("UR_MENU"))) Then
                            ToolsMenu.DropDownItems(c).Visible = True
                            Exit For
                        End If
                    Next
                Next
            End If
            '########## Inventory menu ##################################
            For c1 = 0 To InventoryMenu.DropDownItems.Count - 1
                InventoryMenu.DropDownItems(c1).Visible = False
            Next
            ' The inventory, inventory-report and delivery sections work like the File menu. When
            ' m_Invmenu is 1 their top-level menus are already hidden, so these grants have no
            ' visible effect.
            r = 0
            cdtbl = UserdataFn.GetUserRights(Module1.m_LogedinUser, "Inventory", "", Userdata, DbService1)
            If Userdata.UsrRightsexists = True Then
                For Each cdr As DataRow In cdtbl.Rows
                    Dim c As Integer
                    For c = 0 To InventoryMenu.DropDownItems.Count - 1
                        If Trim(Replace(InventoryMenu.DropDownItems(c).Text, "&", "")) = Trim(RnullS(cdr.Item("UR_MENU"))) Then
                            InventoryMenu.DropDownItems(c).Visible = True
                            Exit For
                        End If
                    Next
                Next
            End If
            For c1 = 0 To InventoryReports.DropDownItems.Count - 1
                InventoryReports.DropDownItems(c1).Visible = False
            Next
            r = 0
            cdtbl = UserdataFn.GetUserRights(Module1.m_LogedinUser, "InvRpt", "", Userdata, DbService1)
            If Userdata.UsrRightsexists = True Then
                For Each cdr As DataRow In cdtbl.Rows
                    Dim c As Integer
                    For c = 0 To InventoryReports.DropDownItems.Count - 1
                        If Trim(Replace(InventoryReports.DropDownItems(c).Text, "&", "")) = Trim(RnullS(cdr.Item("UR_MENU"))) Then
                            InventoryReports.DropDownItems(c).Visible = True
                            Exit For
                        End If
                    Next
                Next
            End If
            For c1 = 0 To DeliveryDispatch.DropDownItems.Count - 1
                DeliveryDispatch.DropDownItems(c1).Visible = False
            Next
            r = 0
            cdtbl = UserdataFn.GetUserRights(Module1.m_LogedinUser, "Delivery", "", Userdata, DbService1)
            If Userdata.UsrRightsexists = True Then
                For Each cdr As DataRow In cdtbl.Rows
                    Dim c As Integer
                    For c = 0 To DeliveryDispatch.DropDownItems.Count - 1
                        If Trim(Replace(DeliveryDispatch.DropDownItems(c).Text, "&", "")) = Trim(RnullS(cdr.Item("UR_MENU"))) Then
                            DeliveryDispatch.DropDownItems(c).Visible = True
                            Exit For
                        End If
                    Next
                Next
            End If
            ' Like the menus above, Job_Work items are hidden first. A rights row can only
            ' make an item visible.
            For c1 = 0 To Job_Work.DropDownItems.Count - 1
                Job_Work.DropDownItems(c1).Visible = False
            Next
            r = 0
            cdtbl = UserdataFn.GetUserRights(Module1.m_LogedinUser, "JobWork", "", Userdata, DbService1)
            If Userdata.UsrRightsexists = True Then
                For Each cdr As DataRow In cdtbl.Rows
                    Dim c As Integer
                    For c = 0 To Job_Work.DropDownItems.Count - 1
                        If Trim(Replace(Job_Work.DropDownItems(c).Text, "&", "")) = Trim(RnullS(cdr.Item("UR_MENU"))) Then
                            Job_Work.DropDownItems(c).Visible = True
                            Exit For
                        End If
                    Next
                Next
            End If
            '####################################################################################################
            'DashBoard

            r = 0
            ' DashBoard items are also hidden first; only the rights rows below can make
            ' them visible.
            For c1 = 0 To DashBoard.DropDownItems.Count - 1
                DashBoard.DropDownItems(c1).Visible = False
            Next
            ' The category key here is upper case, unlike the mixed-case keys used for the other
            ' menus.
            cdtbl = UserdataFn.GetUserRights(Module1.m_LogedinUser, "DASHBOARD", "", Userdata, DbService1)
            If Userdata.UsrRightsexists = True Then
                For Each cdr As DataRow In cdtbl.Rows
                    Dim c As Integer
                    For c = 0 To DashBoard.DropDownItems.Count - 1
                        If Trim(Replace(DashBoard.DropDownItems(c).Text, "&", "")) = Trim(RnullS(cdr.Item("UR_MENU"))) Then
                            DashBoard.DropDownItems(c).Visible = True
                            Exit For
                        End If
                    Next
                Next
            End If

        Else
            ' Reached only for user type zero. All flags listed here become True; m_OcrRight and
            ' m_OdrRight are not in this list and keep the False set at the start.
            m_RvRight = True
            m_PvRight = True
            m_SvRight = True
            m_PuRight = True
            m_JvRight = True
            m_PrRight = True
            m_SrRight = True
            m_MRvRight = True
            m_MPvRight = True
            m_MJvDrRight = True
            m_MJvCrRight = True
        End If
    End Sub
    ''' <summary>
    ''' Searches the open MDI children by their Name property, not by their caption. It focuses the
    ''' first match and returns True, and returns False when no child matches or none are open.
    ''' </summary>
    Private Function ChkForm_Loaded(ByVal M_FormNm As String) As Boolean
        For Each chkfrm As Form In MdiChildren
            If chkfrm.Name = M_FormNm Then
                chkfrm.Focus()
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Picks the form to open by the clicked item's Name, while the rights code above matches items
    ''' by their Text. Renaming an item in the designer therefore affects only this dispatch, not
    ''' its visibility.
    ''' </summary>
    Private Sub FileMenu_DropDownItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles FileMenu.DropDownItemClicked

        If e.ClickedItem.Name = "Currency_Master" Then
            ' A new instance is created on every click, so clicking the same item twice opens two
            ' copies of the form.
            Dim CurrMas As New CurrencyMas
            CurrMas.MdiParent = Me
            CurrMas.Show()
        ElseIf e.ClickedItem.Name = "Group_Master" Then
            Dim GrpMas As New GroupMaster
            GrpMas.MdiParent = Me
            GrpMas.Show()
        ElseIf e.ClickedItem.Name = "Profit_Centre" Then
            Dim proCenter As New ProfitCentre
            proCenter.MdiParent = Me
            proCenter.Show()
        ElseIf e.ClickedItem.Name = "Branch_Master" Then
            ' The Branch_Master item opens BranchMasterOLD.
            Dim BranchMas As New BranchMasterOLD
            BranchMas.MdiParent = Me
            BranchMas.Show()
        ElseIf e.ClickedItem.Name = "Settings" Then
            Dim Setting As New Settings
            Setting.MdiParent = Me
            Setting.Show()
        ElseIf e.ClickedItem.Name = "Narration_Master" Then
            Dim NarrationMas As New NarrationMaster
            NarrationMas.MdiParent = Me
            NarrationMas.Show()
        ElseIf e.ClickedItem.Name = "User_Admin" Then
            ' The User_Admin item opens UserMas; whether this item is shown at all depends on the
            ' File rights rows.
            Dim UserMas As New UserMas
            UserMas.MdiParent = Me
            UserMas.Show()
        ElseIf e.ClickedItem.Name = "Exit" Then
            End
        Else
        End If
    End Sub

End Class
End Namespace
#Enable Warning IDE1006 ' Naming Styles
