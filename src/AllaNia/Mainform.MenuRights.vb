' Controls which menus the logged-in user can reach, based on privilege rows read from storage.
' DisplayMenu loads the user's privilege rows once into a DataTable and then runs the same pass
' over each top-level menu in turn. Each pass first hides and disables every drop-down item whose
' caption is not '-'. It then shows and enables an item again when a row of that menu's ur_typ
' code has a ur_val equal to the item's caption, with ampersands stripped and spaces trimmed. A
' menu stays visible only when at least one of its items was granted. The transaction pass also
' sets form-level voucher right flags, and only ever sets them to True.
Imports System.Data.SqlClient
Imports System.IO

Namespace allaNia
Partial Public Class Mainform
    Inherits Form

    ''' <summary>
    ''' Depends on m_LogedinUser being set beforehand, because that is its only input. Each call
    ''' works out the state of every non-separator item again from the privilege rows, so it can be
    ''' repeated. Right flags that were set to True by an earlier call stay True.
    ''' </summary>
    Private Sub DisplayMenu()
        ' Filled once by LoadPrivilegesALL and then scanned again for every menu item. Each row is
        ' read through its ur_typ and ur_val columns. The DataRow indexer throws if either column
        ' is absent.
        Dim dtTable As New DataTable
        ' Records whether any item of the menu currently being processed was granted. It is reset
        ' to False after each menu's Visible is assigned, so grants from one menu never carry into
        ' the next.
        Dim blnAdd As Boolean
        ' Holds the current item's caption with every '&' removed. For example, '&Receipt Voucher'
        ' becomes 'Receipt Voucher' before it is compared with ur_val.
        Dim strName As String = ""
        blnAdd = False
        ' The user name is trimmed before the lookup. If the table comes back empty, every
        ' non-separator item below ends hidden and disabled, and every menu handled here ends
        ' hidden.
        UserdataFn.LoadPrivilegesALL(Trim(m_LogedinUser), dtTable)
        ' File menu pass, using type code FILE. The same block shape repeats for every menu below,
        ' changing only the menu and the type code string. A new menu therefore needs its own
        ' copy, with a code that matches the ur_typ stored for its rows.
        For I As Integer = 0 To FileMenu.DropDownItems.Count - 1
            ' Items whose caption is exactly '-' are skipped completely. They keep whatever
            ' Visible and Enabled state they already had, and they never count toward keeping the
            ' menu visible.
            If FileMenu.DropDownItems(I).Text <> "-" Then
                ' Hiding and disabling first means an item stays off unless a matching row is
                ' found. It also withdraws an item that an earlier call had granted but the
                ' current data no longer grants.
                FileMenu.DropDownItems(I).Visible = False
                FileMenu.DropDownItems(I).Enabled = False
                ' Every privilege row is scanned for every item, so each pass costs items times
                ' rows. Rows of other types are passed over by the type check that follows.
                For Each dtrRoW As DataRow In dtTable.Rows
                    ' Only rows tagged FILE can grant File menu items. A row with the same ur_val
                    ' but a different type, such as TRN, has no effect here.
                    If Trim(RnullS(dtrRoW("ur_typ"))) = "FILE" Then
                        ' Replace removes every ampersand, including doubled ones, so a caption
                        ' 'P&&L' compares as 'PL'.
                        strName = Replace(FileMenu.DropDownItems(I).Text, "&", "")
                        ' Both sides are trimmed before the equality test, so a stored value
                        ' 'Backup ' matches the caption '&Backup'. Only '&' and the outer spaces
                        ' are ignored. Any other difference, such as an extra space inside the
                        ' caption, prevents a match.
                        If Trim(strName) = Trim(RnullS(dtrRoW("ur_val"))) Then
                            FileMenu.DropDownItems(I).Visible = True
                            FileMenu.DropDownItems(I).Enabled = True
                            ' One granted item is enough to keep the whole File menu visible.
                            blnAdd = True
                            ' Stops at the first matching row, so duplicate privilege rows for the
                            ' same item change nothing further.
                            Exit For
                        End If
                    End If
                Next dtrRoW
            End If
        Next I
        ' Assigned only after all items are processed. A menu with no granted items, or with
        ' nothing but '-' items, is hidden as a whole.
        FileMenu.Visible = blnAdd
        ' Reset before the next pass, which starts counting grants from False.
        blnAdd = False
        ' Transaction menu pass, using type code TRN. Besides setting item visibility, it sets one
        ' right flag for each recognised voucher caption.
        For I As Integer = 0 To TrnMenu.DropDownItems.Count - 1
            If TrnMenu.DropDownItems(I).Text <> "-" Then
                TrnMenu.DropDownItems(I).Visible = False
                TrnMenu.DropDownItems(I).Enabled = False
                For Each dtrRoW As DataRow In dtTable.Rows
                    ' Only TRN rows are considered, and they are matched on the same stripped and
                    ' trimmed caption as in the File pass.
                    If Trim(RnullS(dtrRoW("ur_typ"))) = "TRN" Then
                        strName = Replace(TrnMenu.DropDownItems(I).Text, "&", "")
                        If Trim(strName) = Trim(RnullS(dtrRoW("ur_val"))) Then
                            TrnMenu.DropDownItems(I).Visible = True
                            TrnMenu.DropDownItems(I).Enabled = True

                            ' Each flag check uses exact equality on the stripped and trimmed
                            ' caption, so a flag is raised only by identical text. A granted
                            ' caption that matches none of these checks changes only the item's
                            ' visibility. No flag is ever set to False here, so a flag that is
                            ' already True stays True even after the right is removed from the
                            ' data.
                            If Trim(Replace(TrnMenu.DropDownItems(I).Text, "&", "")) = "Receipt Voucher" Then
                                m_RvRight = True
                            End If
                            If Trim(Replace(TrnMenu.DropDownItems(I).Text, "&", "")) = "Payment Voucher" Then
                                m_PvRight = True
                            End If
                            If Trim(Replace(TrnMenu.DropDownItems(I).Text, "&", "")) = "Sales Voucher" Then
                                m_SvRight = True
                            End If
                            If Trim(Replace(TrnMenu.DropDownItems(I).Text, "&", "")) = "Purchase Voucher" Then
                                m_PuRight = True
                            End If
                            If Trim(Replace(TrnMenu.DropDownItems(I).Text, "&", "")) = "Journal Voucher" Then
                                m_JvRight = True
                            End If
                            If Trim(Replace(TrnMenu.DropDownItems(I).Text, "&", "")) = "Purchase Return" Then
                                m_PrRight = True
                            End If
                            If Trim(Replace(TrnMenu.DropDownItems(I).Text, "&", "")) = "Credit Note" Then
                                m_OcrRight = True
                            End If
                            If Trim(Replace(TrnMenu.DropDownItems(I).Text, "&", "")) = "Debit Note" Then
                                m_OdrRight = True
                            End If
                            If Trim(Replace(TrnMenu.DropDownItems(I).Text, "&", "")) = "Sales Return" Then
                                m_SrRight = True
                            End If
                            If Trim(Replace(TrnMenu.DropDownItems(I).Text, "&", "")) = "Branchwise Payment Voucher" Then
                                m_MPvRight = True
                            End If
                            If Trim(Replace(TrnMenu.DropDownItems(I).Text, "&", "")) = "Branchwise Receipt Voucher" Then
                                m_MRvRight = True
                            End If
                            ' Exact equality keeps these three captions apart. 'Branchwise Journal
                            ' Voucher MCR' sets only m_MJvCrRight and does not set m_mjvRight,
                            ' even though 'Branchwise Journal Voucher' is its prefix.
                            If Trim(Replace(TrnMenu.DropDownItems(I).Text, "&", "")) = "Branchwise Journal Voucher MCR" Then
                                m_MJvCrRight = True
                            End If
                            If Trim(Replace(TrnMenu.DropDownItems(I).Text, "&", "")) = "Branchwise Journal Voucher MDR" Then
                                m_MJvDrRight = True
                            End If
                            If Trim(Replace(TrnMenu.DropDownItems(I).Text, "&", "")) = "Branchwise Journal Voucher" Then
                                m_mjvRight = True
                            End If
                            ' These MCR and MDR captions are matched the same way. They are
                            ' independent of the Branchwise Journal Voucher flags above.
                            If Trim(Replace(TrnMenu.DropDownItems(I).Text, "&", "")) = "Branchwise Voucher MCR" Then
                                m_BRVOUMCRRight = True
                            End If
                            If Trim(Replace(TrnMenu.DropDownItems(I).Text, "&", "")) = "Branchwise Voucher MDR" Then
                                m_BRVOUMDRRight = True
                            End If
                            ' 'Receipt Voucher Advanced' and 'Receipt Voucher' are different
                            ' captions, so granting one raises only its own flag.
                            If Trim(Replace(TrnMenu.DropDownItems(I).Text, "&", "")) = "Receipt Voucher Advanced" Then
                                m_MRvRightZENNOMEX = True
                            End If
                            If Trim(Replace(TrnMenu.DropDownItems(I).Text, "&", "")) = "Payment Voucher Advanced" Then
                                m_MPvRightZENNOMEX = True
                            End If
                            If Trim(Replace(TrnMenu.DropDownItems(I).Text, "&", "")) = "Contra Voucher" Then
                                m_ContraRight = True
                            End If
                            ' Marks the transaction menu as having a granted item, whether or not
                            ' the caption matched one of the flag checks above.
                            blnAdd = True
                            ' Leaving at the first match also means each flag is checked at most
                            ' once per item.
                            Exit For
                        End If
                    End If
                Next dtrRoW
            End If
        Next I
        ' Hides the transaction menu when no item was granted. The right flags set above remain as
        ' they are in either case.
        TrnMenu.Visible = blnAdd
        blnAdd = False

        ' Reports menu pass, using type code REPORTS, under the same rules as the File pass.
        For I As Integer = 0 To RptMenu.DropDownItems.Count - 1
            If RptMenu.DropDownItems(I).Text <> "-" Then
                RptMenu.DropDownItems(I).Visible = False
                RptMenu.DropDownItems(I).Enabled = False
                For Each dtrRoW As DataRow In dtTable.Rows
                    If Trim(RnullS(dtrRoW("ur_typ"))) = "REPORTS" Then
                        strName = Replace(RptMenu.DropDownItems(I).Text, "&", "")
                        If Trim(strName) = Trim(RnullS(dtrRoW("ur_val"))) Then
                            RptMenu.DropDownItems(I).Visible = True
                            RptMenu.DropDownItems(I).Enabled = True
                            blnAdd = True
                            Exit For
                        End If
                    End If
                Next dtrRoW
            End If
        Next I
        ' Hides the Reports menu when none of its items matched a REPORTS row.
        RptMenu.Visible = blnAdd
        blnAdd = False

        ' Tools menu pass, using type code TOOLS.
        For I As Integer = 0 To ToolsMenu.DropDownItems.Count - 1
            If ToolsMenu.DropDownItems(I).Text <> "-" Then
                ToolsMenu.DropDownItems(I).Visible = False
                ToolsMenu.DropDownItems(I).Enabled = False
                For Each dtrRoW As DataRow In dtTable.Rows
                    If Trim(RnullS(dtrRoW("ur_typ"))) = "TOOLS" Then
                        strName = Replace(ToolsMenu.DropDownItems(I).Text, "&", "")
                        If Trim(strName) = Trim(RnullS(dtrRoW("ur_val"))) Then
                            ToolsMenu.DropDownItems(I).Visible = True
                            ToolsMenu.DropDownItems(I).Enabled = True
                            blnAdd = True
                            Exit For
                        End If
                    End If
                Next dtrRoW
            End If
        Next I
        ' Hides the Tools menu if no TOOLS row matched any of its items.
        ToolsMenu.Visible = blnAdd
        blnAdd = False

        ' PDC menu pass, using type code PDC.
        For I As Integer = 0 To PDCMenu.DropDownItems.Count - 1
            If PDCMenu.DropDownItems(I).Text <> "-" Then
                PDCMenu.DropDownItems(I).Visible = False
                PDCMenu.DropDownItems(I).Enabled = False
                For Each dtrRoW As DataRow In dtTable.Rows
                    If Trim(RnullS(dtrRoW("ur_typ"))) = "PDC" Then
                        strName = Replace(PDCMenu.DropDownItems(I).Text, "&", "")
                        If Trim(strName) = Trim(RnullS(dtrRoW("ur_val"))) Then
                            PDCMenu.DropDownItems(I).Visible = True
                            PDCMenu.DropDownItems(I).Enabled = True
                            blnAdd = True
                            Exit For
                        End If
                    End If
                Next dtrRoW
            End If
        Next I
        ' Hides the PDC menu if none of its items matched.
        PDCMenu.Visible = blnAdd
        blnAdd = False
        ' InvMenu pass, using type code INVENT. The stored code does not follow the menu's name,
        ' so renaming the menu object leaves the privilege data unaffected, but changing an item's
        ' caption does affect matching.
        For I As Integer = 0 To InvMenu.DropDownItems.Count - 1
            If InvMenu.DropDownItems(I).Text <> "-" Then
                InvMenu.DropDownItems(I).Visible = False
                InvMenu.DropDownItems(I).Enabled = False
                For Each dtrRoW As DataRow In dtTable.Rows
                    If Trim(RnullS(dtrRoW("ur_typ"))) = "INVENT" Then
                        strName = Replace(InvMenu.DropDownItems(I).Text, "&", "")
                        If Trim(strName) = Trim(RnullS(dtrRoW("ur_val"))) Then
                            InvMenu.DropDownItems(I).Visible = True
                            InvMenu.DropDownItems(I).Enabled = True
                            blnAdd = True
                            Exit For
                        End If
                    End If
                Next dtrRoW
            End If
        Next I
        ' Hides InvMenu if none of its items matched an INVENT row.
        InvMenu.Visible = blnAdd
        blnAdd = False

        ' Mgmnrpt pass, using type code MGMRPT.
        For I As Integer = 0 To Mgmnrpt.DropDownItems.Count - 1
            If Mgmnrpt.DropDownItems(I).Text <> "-" Then
                Mgmnrpt.DropDownItems(I).Visible = False
                Mgmnrpt.DropDownItems(I).Enabled = False
                For Each dtrRoW As DataRow In dtTable.Rows
                    If Trim(RnullS(dtrRoW("ur_typ"))) = "MGMRPT" Then
                        strName = Replace(Mgmnrpt.DropDownItems(I).Text, "&", "")
                        If Trim(strName) = Trim(RnullS(dtrRoW("ur_val"))) Then
                            Mgmnrpt.DropDownItems(I).Visible = True
                            Mgmnrpt.DropDownItems(I).Enabled = True
                            blnAdd = True
                            Exit For
                        End If
                    End If
                Next dtrRoW
            End If
        Next I
        ' Hides Mgmnrpt if none of its items matched.
        Mgmnrpt.Visible = blnAdd
        blnAdd = False
        ' AccPayMenu pass, using type code ACPAY.
        For I As Integer = 0 To AccPayMenu.DropDownItems.Count - 1
            If AccPayMenu.DropDownItems(I).Text <> "-" Then
                AccPayMenu.DropDownItems(I).Visible = False
                AccPayMenu.DropDownItems(I).Enabled = False
                For Each dtrRoW As DataRow In dtTable.Rows
                    If Trim(RnullS(dtrRoW("ur_typ"))) = "ACPAY" Then
                        strName = Replace(AccPayMenu.DropDownItems(I).Text, "&", "")
                        If Trim(strName) = Trim(RnullS(dtrRoW("ur_val"))) Then
                            AccPayMenu.DropDownItems(I).Visible = True
                            AccPayMenu.DropDownItems(I).Enabled = True
                            blnAdd = True
                            Exit For
                        End If
                    End If
                Next dtrRoW
            End If
        Next I
        ' Hides AccPayMenu if no ACPAY row matched.
        AccPayMenu.Visible = blnAdd
        blnAdd = False
        ' AccRecMenu pass, using type code ACREC. Its rows are kept apart from ACPAY rows even
        ' when the captions are the same.
        For I As Integer = 0 To AccRecMenu.DropDownItems.Count - 1
            If AccRecMenu.DropDownItems(I).Text <> "-" Then
                AccRecMenu.DropDownItems(I).Visible = False
                AccRecMenu.DropDownItems(I).Enabled = False
                For Each dtrRoW As DataRow In dtTable.Rows
                    If Trim(RnullS(dtrRoW("ur_typ"))) = "ACREC" Then
                        strName = Replace(AccRecMenu.DropDownItems(I).Text, "&", "")
                        If Trim(strName) = Trim(RnullS(dtrRoW("ur_val"))) Then
                            AccRecMenu.DropDownItems(I).Visible = True
                            AccRecMenu.DropDownItems(I).Enabled = True
                            blnAdd = True
                            Exit For
                        End If
                    End If
                Next dtrRoW
            End If
        Next I
        ' Hides AccRecMenu if no ACREC row matched.
        AccRecMenu.Visible = blnAdd
        blnAdd = False
        ' DashMenu pass, using type code DASH.
        For I As Integer = 0 To DashMenu.DropDownItems.Count - 1
            If DashMenu.DropDownItems(I).Text <> "-" Then
                DashMenu.DropDownItems(I).Visible = False
                DashMenu.DropDownItems(I).Enabled = False
                For Each dtrRoW As DataRow In dtTable.Rows
                    If Trim(RnullS(dtrRoW("ur_typ"))) = "DASH" Then
                        strName = Replace(DashMenu.DropDownItems(I).Text, "&", "")
                        If Trim(strName) = Trim(RnullS(dtrRoW("ur_val"))) Then
                            DashMenu.DropDownItems(I).Visible = True
                            DashMenu.DropDownItems(I).Enabled = True
                            blnAdd = True
                            Exit For
                        End If
                    End If
                Next dtrRoW
            End If
        Next I
        ' Hides DashMenu if none of its items matched.
        DashMenu.Visible = blnAdd
        blnAdd = False
        ' INVMST pass. Its type code happens to equal the menu's name.
        For I As Integer = 0 To INVMST.DropDownItems.Count - 1
            If INVMST.DropDownItems(I).Text <> "-" Then
                INVMST.DropDownItems(I).Visible = False
                INVMST.DropDownItems(I).Enabled = False
                For Each dtrRoW As DataRow In dtTable.Rows
                    If Trim(RnullS(dtrRoW("ur_typ"))) = "INVMST" Then
                        strName = Replace(INVMST.DropDownItems(I).Text, "&", "")
                        If Trim(strName) = Trim(RnullS(dtrRoW("ur_val"))) Then
                            INVMST.DropDownItems(I).Visible = True
                            INVMST.DropDownItems(I).Enabled = True
                            blnAdd = True
                            Exit For
                        End If
                    End If
                Next dtrRoW
            End If
        Next I
        ' Hides INVMST if none of its items matched.
        INVMST.Visible = blnAdd
        blnAdd = False
        ' INVTRN pass, using type code INVTRN.
        For I As Integer = 0 To INVTRN.DropDownItems.Count - 1
            If INVTRN.DropDownItems(I).Text <> "-" Then
                INVTRN.DropDownItems(I).Visible = False
                INVTRN.DropDownItems(I).Enabled = False
                For Each dtrRoW As DataRow In dtTable.Rows
                    If Trim(RnullS(dtrRoW("ur_typ"))) = "INVTRN" Then
                        strName = Replace(INVTRN.DropDownItems(I).Text, "&", "")
                        If Trim(strName) = Trim(RnullS(dtrRoW("ur_val"))) Then
                            INVTRN.DropDownItems(I).Visible = True
                            INVTRN.DropDownItems(I).Enabled = True
                            blnAdd = True
                            Exit For
                        End If
                    End If
                Next dtrRoW
            End If
        Next I
        ' Hides INVTRN if none of its items matched.
        INVTRN.Visible = blnAdd
        blnAdd = False
        ' INVRPT pass, using type code INVRPT.
        For I As Integer = 0 To INVRPT.DropDownItems.Count - 1
            If INVRPT.DropDownItems(I).Text <> "-" Then
                INVRPT.DropDownItems(I).Visible = False
                INVRPT.DropDownItems(I).Enabled = False
                For Each dtrRoW As DataRow In dtTable.Rows
                    If Trim(RnullS(dtrRoW("ur_typ"))) = "INVRPT" Then
                        strName = Replace(INVRPT.DropDownItems(I).Text, "&", "")
                        If Trim(strName) = Trim(RnullS(dtrRoW("ur_val"))) Then
                            INVRPT.DropDownItems(I).Visible = True
                            INVRPT.DropDownItems(I).Enabled = True
                            blnAdd = True
                            Exit For
                        End If
                    End If
                Next dtrRoW
            End If
        Next I
        ' Hides INVRPT if none of its direct items matched.
        INVRPT.Visible = blnAdd
        blnAdd = False

        ' Only a menu's direct DropDownItems are examined. An item nested one level deeper is
        ' handled only if its parent has its own pass, like this one with type code INVRPTMSTLST.
        For I As Integer = 0 To InvMasterList.DropDownItems.Count - 1
            If InvMasterList.DropDownItems(I).Text <> "-" Then
                InvMasterList.DropDownItems(I).Visible = False
                InvMasterList.DropDownItems(I).Enabled = False
                For Each dtrRoW As DataRow In dtTable.Rows
                    If Trim(RnullS(dtrRoW("ur_typ"))) = "INVRPTMSTLST" Then
                        strName = Replace(InvMasterList.DropDownItems(I).Text, "&", "")
                        If Trim(strName) = Trim(RnullS(dtrRoW("ur_val"))) Then
                            InvMasterList.DropDownItems(I).Visible = True
                            InvMasterList.DropDownItems(I).Enabled = True
                            blnAdd = True
                            Exit For
                        End If
                    End If
                Next dtrRoW
            End If
        Next I
        ' If this menu is also an item inside a menu handled earlier, this assignment replaces the
        ' Visible value set during that earlier pass. The order of the passes therefore decides
        ' the final state.
        InvMasterList.Visible = blnAdd
        blnAdd = False
        ' InvSalesReports pass, using type code INVRPTSALRPT.
        For I As Integer = 0 To InvSalesReports.DropDownItems.Count - 1
            If InvSalesReports.DropDownItems(I).Text <> "-" Then
                InvSalesReports.DropDownItems(I).Visible = False
                InvSalesReports.DropDownItems(I).Enabled = False
                For Each dtrRoW As DataRow In dtTable.Rows
                    If Trim(RnullS(dtrRoW("ur_typ"))) = "INVRPTSALRPT" Then
                        strName = Replace(InvSalesReports.DropDownItems(I).Text, "&", "")
                        If Trim(strName) = Trim(RnullS(dtrRoW("ur_val"))) Then
                            InvSalesReports.DropDownItems(I).Visible = True
                            InvSalesReports.DropDownItems(I).Enabled = True
                            blnAdd = True
                            Exit For
                        End If
                    End If
                Next dtrRoW
            End If
        Next I
        ' Hides InvSalesReports if none of its items matched. This overrides any earlier
        ' assignment to the same menu.
        InvSalesReports.Visible = blnAdd
        blnAdd = False
        ' InvPurchaseReports pass, using type code INVRPTPURRPT.
        For I As Integer = 0 To InvPurchaseReports.DropDownItems.Count - 1
            If InvPurchaseReports.DropDownItems(I).Text <> "-" Then
                InvPurchaseReports.DropDownItems(I).Visible = False
                InvPurchaseReports.DropDownItems(I).Enabled = False
                For Each dtrRoW As DataRow In dtTable.Rows
                    If Trim(RnullS(dtrRoW("ur_typ"))) = "INVRPTPURRPT" Then
                        strName = Replace(InvPurchaseReports.DropDownItems(I).Text, "&", "")
                        If Trim(strName) = Trim(RnullS(dtrRoW("ur_val"))) Then
                            InvPurchaseReports.DropDownItems(I).Visible = True
                            InvPurchaseReports.DropDownItems(I).Enabled = True
                            blnAdd = True
                            Exit For
                        End If
                    End If
                Next dtrRoW
            End If
        Next I
        ' Hides InvPurchaseReports if none of its items matched.
        InvPurchaseReports.Visible = blnAdd
        blnAdd = False
        ' InvStockReports pass, using type code INVRPTSTOCKRPT.
        For I As Integer = 0 To InvStockReports.DropDownItems.Count - 1
            If InvStockReports.DropDownItems(I).Text <> "-" Then
                InvStockReports.DropDownItems(I).Visible = False
                InvStockReports.DropDownItems(I).Enabled = False
                For Each dtrRoW As DataRow In dtTable.Rows
                    If Trim(RnullS(dtrRoW("ur_typ"))) = "INVRPTSTOCKRPT" Then
                        strName = Replace(InvStockReports.DropDownItems(I).Text, "&", "")
                        If Trim(strName) = Trim(RnullS(dtrRoW("ur_val"))) Then
                            InvStockReports.DropDownItems(I).Visible = True
                            InvStockReports.DropDownItems(I).Enabled = True
                            blnAdd = True
                            Exit For
                        End If
                    End If
                Next dtrRoW
            End If
        Next I
        ' Hides InvStockReports if none of its items matched.
        InvStockReports.Visible = blnAdd
        blnAdd = False
        ' InvGPReports pass, using type code INVRPTGPRPT.
        For I As Integer = 0 To InvGPReports.DropDownItems.Count - 1
            If InvGPReports.DropDownItems(I).Text <> "-" Then
                InvGPReports.DropDownItems(I).Visible = False
                InvGPReports.DropDownItems(I).Enabled = False
                For Each dtrRoW As DataRow In dtTable.Rows
                    If Trim(RnullS(dtrRoW("ur_typ"))) = "INVRPTGPRPT" Then
                        strName = Replace(InvGPReports.DropDownItems(I).Text, "&", "")
                        If Trim(strName) = Trim(RnullS(dtrRoW("ur_val"))) Then
                            InvGPReports.DropDownItems(I).Visible = True
                            InvGPReports.DropDownItems(I).Enabled = True
                            blnAdd = True
                            Exit For
                        End If
                    End If
                Next dtrRoW
            End If
        Next I
        ' Hides InvGPReports if none of its items matched.
        InvGPReports.Visible = blnAdd
        blnAdd = False
        ' AnalysisReports pass, using type code INVRPTANARPT.
        For I As Integer = 0 To AnalysisReports.DropDownItems.Count - 1
            If AnalysisReports.DropDownItems(I).Text <> "-" Then
                AnalysisReports.DropDownItems(I).Visible = False
                AnalysisReports.DropDownItems(I).Enabled = False
                For Each dtrRoW As DataRow In dtTable.Rows
                    If Trim(RnullS(dtrRoW("ur_typ"))) = "INVRPTANARPT" Then
                        strName = Replace(AnalysisReports.DropDownItems(I).Text, "&", "")
                        If Trim(strName) = Trim(RnullS(dtrRoW("ur_val"))) Then
                            AnalysisReports.DropDownItems(I).Visible = True
                            AnalysisReports.DropDownItems(I).Enabled = True
                            blnAdd = True
                            Exit For
                        End If
                    End If
                Next dtrRoW
            End If
        Next I
        ' Hides AnalysisReports if none of its items matched.
        AnalysisReports.Visible = blnAdd
        blnAdd = False
        ' DeliveryMenu pass, using type code INVDEL.
        For I As Integer = 0 To DeliveryMenu.DropDownItems.Count - 1
            If DeliveryMenu.DropDownItems(I).Text <> "-" Then
                DeliveryMenu.DropDownItems(I).Visible = False
                DeliveryMenu.DropDownItems(I).Enabled = False
                For Each dtrRoW As DataRow In dtTable.Rows
                    If Trim(RnullS(dtrRoW("ur_typ"))) = "INVDEL" Then
                        strName = Replace(DeliveryMenu.DropDownItems(I).Text, "&", "")
                        If Trim(strName) = Trim(RnullS(dtrRoW("ur_val"))) Then
                            DeliveryMenu.DropDownItems(I).Visible = True
                            DeliveryMenu.DropDownItems(I).Enabled = True
                            blnAdd = True
                            Exit For
                        End If
                    End If
                Next dtrRoW
            End If
        Next I
        ' Hides DeliveryMenu if none of its items matched.
        DeliveryMenu.Visible = blnAdd
        blnAdd = False
        ' InvToolsMenu pass, using type code INVTOOLS. Its rows are separate from the TOOLS rows
        ' used for ToolsMenu.
        For I As Integer = 0 To InvToolsMenu.DropDownItems.Count - 1
            If InvToolsMenu.DropDownItems(I).Text <> "-" Then
                InvToolsMenu.DropDownItems(I).Visible = False
                InvToolsMenu.DropDownItems(I).Enabled = False
                For Each dtrRoW As DataRow In dtTable.Rows
                    If Trim(RnullS(dtrRoW("ur_typ"))) = "INVTOOLS" Then
                        strName = Replace(InvToolsMenu.DropDownItems(I).Text, "&", "")
                        If Trim(strName) = Trim(RnullS(dtrRoW("ur_val"))) Then
                            InvToolsMenu.DropDownItems(I).Visible = True
                            InvToolsMenu.DropDownItems(I).Enabled = True
                            blnAdd = True
                            Exit For
                        End If
                    End If
                Next dtrRoW
            End If
        Next I
        ' Hides InvToolsMenu if no INVTOOLS row matched.
        InvToolsMenu.Visible = blnAdd
        blnAdd = False
        ' JobWorkMenu pass, using type code INVJOB.
        For I As Integer = 0 To JobWorkMenu.DropDownItems.Count - 1
            If JobWorkMenu.DropDownItems(I).Text <> "-" Then
                JobWorkMenu.DropDownItems(I).Visible = False
                JobWorkMenu.DropDownItems(I).Enabled = False
                For Each dtrRoW As DataRow In dtTable.Rows
                    If Trim(RnullS(dtrRoW("ur_typ"))) = "INVJOB" Then
                        strName = Replace(JobWorkMenu.DropDownItems(I).Text, "&", "")
                        If Trim(strName) = Trim(RnullS(dtrRoW("ur_val"))) Then
                            JobWorkMenu.DropDownItems(I).Visible = True
                            JobWorkMenu.DropDownItems(I).Enabled = True
                            blnAdd = True
                            Exit For
                        End If
                    End If
                Next dtrRoW
            End If
        Next I
        ' Hides JobWorkMenu if none of its items matched.
        JobWorkMenu.Visible = blnAdd
        blnAdd = False

        ' GSTMenu pass, using type code INVGST.
        For I As Integer = 0 To GSTMenu.DropDownItems.Count - 1
            If GSTMenu.DropDownItems(I).Text <> "-" Then
                GSTMenu.DropDownItems(I).Visible = False
                GSTMenu.DropDownItems(I).Enabled = False
                For Each dtrRoW As DataRow In dtTable.Rows
                    If Trim(RnullS(dtrRoW("ur_typ"))) = "INVGST" Then
                        strName = Replace(GSTMenu.DropDownItems(I).Text, "&", "")
                        If Trim(strName) = Trim(RnullS(dtrRoW("ur_val"))) Then
                            GSTMenu.DropDownItems(I).Visible = True
                            GSTMenu.DropDownItems(I).Enabled = True
                            blnAdd = True
                            Exit For
                        End If
                    End If
                Next dtrRoW
            End If
        Next I
        ' Hides GSTMenu if none of its items matched.
        GSTMenu.Visible = blnAdd
        blnAdd = False

        ' PromoMenu pass, using type code INVPROMO.
        For I As Integer = 0 To PromoMenu.DropDownItems.Count - 1
            If PromoMenu.DropDownItems(I).Text <> "-" Then
                PromoMenu.DropDownItems(I).Visible = False
                PromoMenu.DropDownItems(I).Enabled = False
                For Each dtrRoW As DataRow In dtTable.Rows
                    If Trim(RnullS(dtrRoW("ur_typ"))) = "INVPROMO" Then
                        strName = Replace(PromoMenu.DropDownItems(I).Text, "&", "")
                        If Trim(strName) = Trim(RnullS(dtrRoW("ur_val"))) Then
                            PromoMenu.DropDownItems(I).Visible = True
                            PromoMenu.DropDownItems(I).Enabled = True
                            blnAdd = True
                            Exit For
                        End If
                    End If
                Next dtrRoW
            End If
        Next I
        ' Hides PromoMenu if none of its items matched.
        PromoMenu.Visible = blnAdd
        blnAdd = False
        ' LoyaltyMenu pass, using type code LOYAL. It is the last pass, so it is the last to set
        ' any menu's visibility.
        For I As Integer = 0 To LoyaltyMenu.DropDownItems.Count - 1
            If LoyaltyMenu.DropDownItems(I).Text <> "-" Then
                LoyaltyMenu.DropDownItems(I).Visible = False
                LoyaltyMenu.DropDownItems(I).Enabled = False
                For Each dtrRoW As DataRow In dtTable.Rows
                    If Trim(RnullS(dtrRoW("ur_typ"))) = "LOYAL" Then
                        strName = Replace(LoyaltyMenu.DropDownItems(I).Text, "&", "")
                        If Trim(strName) = Trim(RnullS(dtrRoW("ur_val"))) Then
                            LoyaltyMenu.DropDownItems(I).Visible = True
                            LoyaltyMenu.DropDownItems(I).Enabled = True
                            blnAdd = True
                            Exit For
                        End If
                    End If
                Next dtrRoW
            End If
        Next I
        ' Unlike the earlier passes, blnAdd is not reset after this one, because the method ends
        ' here and the local variable is not read again.
        LoyaltyMenu.Visible = blnAdd
    End Sub
End Class
End Namespace
