Namespace allaNia
Partial Public Class UserMas
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the selected user's stored settings from Userdata into the form controls. It then
    ''' walks the menu tree TrvMenu and ticks the items the user holds rights to, using the
    ''' privilege rows returned for the name in txtName. Root nodes 0 to 6 are handled in a fixed
    ''' order, each tied to one ur_typ code, so the tree needs at least seven root nodes or the
    ''' Nodes(i) lookups throw. Second-level items are only ever set to checked; an item with no
    ''' matching row keeps whatever state it already had.
    ''' </summary>
    Sub scatter()
        ' Filled by LoadPrivilegesALL and then scanned once per tree item. Every rule below reads
        ' its columns by name: ur_typ, ur_val, ur_Add, ur_edit, ur_delete and ur_disp.
        Dim dt As New DataTable
        ' i picks the root node (privilege group) and is reassigned before each group; j walks
        ' that group's second-level items.
        Dim i, j As Integer
        ' Scratch holder for a node caption with "&" removed. It is overwritten before every
        ' comparison, including inside the nested inventory loops, so its value never carries from
        ' one test to the next.
        Dim ur_val As String = ""


        ' The stored password is trimmed here and again for txtRetypePswd below, so both boxes
        ' start out holding the same text.
        txtPswd.Text = Trim(RnullS(Userdata.UsrPwd))
        ' Only a stored value of exactly 1 ticks the box; 0, 2 or any other value leaves it
        ' unchecked.
        Chkcost.Checked = IIf(rnull(Userdata.ShowCost) = 1, True, False)
        ' This result does not last: chkEdit is set again from Editrate a few lines down with a
        ' different test, and that later assignment is what the box shows.
        chkEdit.Checked = IIf(rnull(Userdata.Editrate) = 1, True, False)
        ' Compared without rnull here; ChkEditVoucher is assigned again below with rnull, and that
        ' later value is what the box ends up showing.
        ChkEditVoucher.Checked = IIf(Userdata.EditVoucher = 1, True, False)

        txtRetypePswd.Text = Trim(RnullS(Userdata.UsrPwd))
        txtBranch.Text = Trim(RnullS(Userdata.UsrBranch))
        ' The stored type is used directly as a combo index, so it must be -1 or within the range
        ' of CmbTyp's items. For example, a value of 3 when the combo holds three items throws
        ' ArgumentOutOfRangeException.
        CmbTyp.SelectedIndex = rnull(Userdata.usrTyp)
        ' Assigned as is, without the RnullS and Trim wrapping that the text fields above receive.
        TxtBackdays.Text = Userdata.Backdays

        ' Final value for chkEdit: any nonzero Editrate ticks it. Editrate 2 therefore ends up
        ' checked, even though the equal-to-1 test above would have left it clear.
        chkEdit.Checked = IIf(Userdata.Editrate = 0, False, True)
        ' Final value for ChkEditVoucher, replacing the assignment above; only a value of 1 ticks
        ' it.
        ChkEditVoucher.Checked = IIf(rnull(Userdata.EditVoucher) = 1, True, False)


        ' Fetches the privilege rows for the trimmed user name into dt, so txtName must already
        ' hold the user's name before scatter runs. Every later match in this method reads only
        ' dt, apart from the report lookups in root node 2.
        UserdataFn.LoadPrivilegesALL(Trim(txtName.Text), dt)
        ' Root node 0 is the group whose rows carry ur_typ "FILE".
        i = 0
        'checking the privileges and marking them checked
        For j = 0 To TrvMenu.Nodes(i).Nodes.Count - 1
            ' Rows are scanned in order for each second-level item. The first row whose type and
            ' value match wins, and the Exit For below ends the scan, so later duplicate rows for
            ' the same caption are ignored.
            For Each dr As DataRow In dt.Rows
                ' The type is trimmed before comparing, so padding around "FILE" in the stored
                ' value does not stop a match. Rows of other types are skipped even if their
                ' ur_val equals this caption.
                If Trim(RnullS(dr("ur_typ"))) = "FILE" Then
                    ' The caption is compared with its "&" mnemonic markers removed and both sides
                    ' trimmed. For example, an item captioned "&Customer " becomes "Customer" and
                    ' matches a row whose ur_val is "Customer".
                    ur_val = Replace(TrvMenu.Nodes(i).Nodes(j).Text, "&", "")
                    If Trim(ur_val) = Trim(RnullS(dr("ur_val"))) Then
                        ' Ticks the menu item itself; its children are then set from this same
                        ' row.
                        TrvMenu.Nodes(i).Nodes(j).Checked = True
                        'restricting privileges
                        For k As Integer = 0 To TrvMenu.Nodes(i).Nodes(j).Nodes.Count - 1
                            ' Children are mapped by position, not by caption: child 0 follows
                            ' ur_Add, 1 ur_edit, 2 ur_delete and 3 ur_disp. Any child past index 3
                            ' is left untouched, and an item with fewer children simply gets fewer
                            ' flags.
                            If k = 0 Then
                                ' A flag counts as granted only when it reads exactly 1. Otherwise
                                ' the child is explicitly cleared, so every child of a matched
                                ' item reflects the row whatever its prior state.
                                If rnull(dr("ur_Add")) = 1 Then
                                    TrvMenu.Nodes(i).Nodes(j).Nodes(k).Checked = True
                                Else
                                    TrvMenu.Nodes(i).Nodes(j).Nodes(k).Checked = False
                                End If
                            End If
                            If k = 1 Then
                                If rnull(dr("ur_edit")) = 1 Then
                                    TrvMenu.Nodes(i).Nodes(j).Nodes(k).Checked = True
                                Else
                                    TrvMenu.Nodes(i).Nodes(j).Nodes(k).Checked = False
                                End If
                            End If
                            If k = 2 Then
                                If rnull(dr("ur_delete")) = 1 Then
                                    TrvMenu.Nodes(i).Nodes(j).Nodes(k).Checked = True
                                Else
                                    TrvMenu.Nodes(i).Nodes(j).Nodes(k).Checked = False
                                End If
                            End If
                            If k = 3 Then
                                If rnull(dr("ur_disp")) = 1 Then
                                    TrvMenu.Nodes(i).Nodes(j).Nodes(k).Checked = True
                                Else
                                    TrvMenu.Nodes(i).Nodes(j).Nodes(k).Checked = False
                                End If
                            End If
                        Next
                        ' Leaves the row scan, not the j loop, so the next second-level item
                        ' starts a fresh scan of dt from its first row.
                        Exit For
                    End If
                End If
            Next
        Next


        ' Root node 1 handles rows of type "TRN", with the same caption matching and the same
        ' add/edit/delete/display mapping as the FILE group.
        i = 1
        'checking the privileges and marking them checked
        For j = 0 To TrvMenu.Nodes(i).Nodes.Count - 1
            For Each dr As DataRow In dt.Rows
                ' Only TRN rows are considered here. A TRN row can never tick an item under
                ' another root, even if its ur_val equals that item's caption.
                If Trim(RnullS(dr("ur_typ"))) = "TRN" Then
                    ur_val = Replace(TrvMenu.Nodes(i).Nodes(j).Text, "&", "")
                    If Trim(ur_val) = Trim(RnullS(dr("ur_val"))) Then
                        TrvMenu.Nodes(i).Nodes(j).Checked = True
                        'restricting privileges
                        For k As Integer = 0 To TrvMenu.Nodes(i).Nodes(j).Nodes.Count - 1
                            If k = 0 Then
                                If rnull(dr("ur_Add")) = 1 Then
                                    TrvMenu.Nodes(i).Nodes(j).Nodes(k).Checked = True
                                Else
                                    TrvMenu.Nodes(i).Nodes(j).Nodes(k).Checked = False
                                End If
                            End If
                            If k = 1 Then
                                If rnull(dr("ur_edit")) = 1 Then
                                    TrvMenu.Nodes(i).Nodes(j).Nodes(k).Checked = True
                                Else
                                    TrvMenu.Nodes(i).Nodes(j).Nodes(k).Checked = False
                                End If
                            End If
                            If k = 2 Then
                                If rnull(dr("ur_delete")) = 1 Then
                                    TrvMenu.Nodes(i).Nodes(j).Nodes(k).Checked = True
                                Else
                                    TrvMenu.Nodes(i).Nodes(j).Nodes(k).Checked = False
                                End If
                            End If
                            If k = 3 Then
                                If rnull(dr("ur_disp")) = 1 Then
                                    TrvMenu.Nodes(i).Nodes(j).Nodes(k).Checked = True
                                Else
                                    TrvMenu.Nodes(i).Nodes(j).Nodes(k).Checked = False
                                End If
                            End If
                        Next
                        ' Stops at the first matching TRN row, as in the FILE group.
                        Exit For
                    End If
                End If
            Next
        Next
        ' Root node 2 holds "REPORTS" rows. Here a matched item's children are not driven by the
        ' row's flag columns; each child is looked up one by one, and only for the items at
        ' positions 6, 7, 9 and 23.
        i = 2
        For j = 0 To TrvMenu.Nodes(i).Nodes.Count - 1
            For Each dr As DataRow In dt.Rows
                ' The item itself is matched exactly as in the other groups, by type and by
                ' caption with "&" stripped.
                If Trim(RnullS(dr("ur_typ"))) = "REPORTS" Then
                    ur_val = Replace(TrvMenu.Nodes(i).Nodes(j).Text, "&", "")
                    If Trim(ur_val) = Trim(RnullS(dr("ur_val"))) Then
                        ' The matched report item is ticked whatever its row's flag columns hold;
                        ' this group never reads ur_Add, ur_edit, ur_delete or ur_disp.
                        TrvMenu.Nodes(i).Nodes(j).Checked = True

                        ' For a matched report item at any other position this loop still runs
                        ' over its children but changes nothing, so those children keep their
                        ' existing state.
                        For k As Integer = 0 To TrvMenu.Nodes(i).Nodes(j).Nodes.Count - 1
                            If j = 6 Then
                                ' Each child's caption is passed as it stands, without "&"
                                ' stripping or trimming, under the category code "ACPAY". The
                                ' check reads Userdata.Menuexist right after the call, so the call
                                ' is relied on to set that flag for this caption.
                                UserdataFn.LoadPrivileges(Trim(txtName.Text), TrvMenu.Nodes(i).Nodes(j).Nodes(k).Text, "ACPAY", Userdata)
                                ' True ticks the child and False clears it, so every child at
                                ' these four positions reflects the lookup whatever its prior
                                ' state.
                                If Userdata.Menuexist = True Then
                                    TrvMenu.Nodes(i).Nodes(j).Nodes(k).Checked = True
                                Else

                                    TrvMenu.Nodes(i).Nodes(j).Nodes(k).Checked = False
                                End If
                            End If
                            If j = 7 Then
                                ' Same per-child lookup for the item at position 7, under the
                                ' category code "ACREC".
                                UserdataFn.LoadPrivileges(Trim(txtName.Text), TrvMenu.Nodes(i).Nodes(j).Nodes(k).Text, "ACREC", Userdata)
                                If Userdata.Menuexist = True Then
                                    TrvMenu.Nodes(i).Nodes(j).Nodes(k).Checked = True
                                Else

                                    TrvMenu.Nodes(i).Nodes(j).Nodes(k).Checked = False
                                End If
                            End If

                            If j = 9 Then
                                ' Same per-child lookup for the item at position 9, under the
                                ' category code "MGMRPT".
                                UserdataFn.LoadPrivileges(Trim(txtName.Text), TrvMenu.Nodes(i).Nodes(j).Nodes(k).Text, "MGMRPT", Userdata)
                                If Userdata.Menuexist = True Then
                                    TrvMenu.Nodes(i).Nodes(j).Nodes(k).Checked = True
                                Else

                                    TrvMenu.Nodes(i).Nodes(j).Nodes(k).Checked = False
                                End If
                            End If
                            ' Position 23 exists only when the REPORTS group has at least 24
                            ' items. With fewer, j stops at Count - 1 and this branch is never
                            ' reached.
                            If j = 23 Then
                                ' Same per-child lookup under the category code "DASH".
                                UserdataFn.LoadPrivileges(Trim(txtName.Text), TrvMenu.Nodes(i).Nodes(j).Nodes(k).Text, "DASH", Userdata)
                                If Userdata.Menuexist = True Then
                                    TrvMenu.Nodes(i).Nodes(j).Nodes(k).Checked = True
                                Else

                                    TrvMenu.Nodes(i).Nodes(j).Nodes(k).Checked = False
                                End If
                            End If

                        Next
                        ' Ends the row scan once the first matching REPORTS row has been applied,
                        ' so the per-child lookups run only once per item.
                        Exit For
                    End If
                End If
            Next
        Next
        ' Root node 3 handles "TOOLS" rows with the standard positional add/edit/delete/display
        ' mapping.
        i = 3
        'checking the privileges and marking them checked
        For j = 0 To TrvMenu.Nodes(i).Nodes.Count - 1
            For Each dr As DataRow In dt.Rows
                If Trim(RnullS(dr("ur_typ"))) = "TOOLS" Then
                    ur_val = Replace(TrvMenu.Nodes(i).Nodes(j).Text, "&", "")
                    If Trim(ur_val) = Trim(RnullS(dr("ur_val"))) Then
                        ' Ticked only on a type and caption match; unmatched TOOLS items keep
                        ' their prior state.
                        TrvMenu.Nodes(i).Nodes(j).Checked = True
                        'restricting privileges
                        For k As Integer = 0 To TrvMenu.Nodes(i).Nodes(j).Nodes.Count - 1
                            If k = 0 Then
                                If rnull(dr("ur_Add")) = 1 Then
                                    TrvMenu.Nodes(i).Nodes(j).Nodes(k).Checked = True
                                Else
                                    TrvMenu.Nodes(i).Nodes(j).Nodes(k).Checked = False
                                End If
                            End If
                            If k = 1 Then
                                If rnull(dr("ur_edit")) = 1 Then
                                    TrvMenu.Nodes(i).Nodes(j).Nodes(k).Checked = True
                                Else
                                    TrvMenu.Nodes(i).Nodes(j).Nodes(k).Checked = False
                                End If
                            End If
                            If k = 2 Then
                                If rnull(dr("ur_delete")) = 1 Then
                                    TrvMenu.Nodes(i).Nodes(j).Nodes(k).Checked = True
                                Else
                                    TrvMenu.Nodes(i).Nodes(j).Nodes(k).Checked = False
                                End If
                            End If
                            If k = 3 Then
                                If rnull(dr("ur_disp")) = 1 Then
                                    TrvMenu.Nodes(i).Nodes(j).Nodes(k).Checked = True
                                Else
                                    TrvMenu.Nodes(i).Nodes(j).Nodes(k).Checked = False
                                End If
                            End If
                        Next
                        ' Stops at the first matching TOOLS row.
                        Exit For
                    End If
                End If
            Next
        Next
        ' Root node 4 handles "PDC" rows with the same positional mapping as FILE, TRN and TOOLS.
        i = 4
        'restricting privileges
        For j = 0 To TrvMenu.Nodes(i).Nodes.Count - 1
            For Each dr As DataRow In dt.Rows
                ' PDC rows are only compared against items under root node 4.
                If Trim(RnullS(dr("ur_typ"))) = "PDC" Then
                    ur_val = Replace(TrvMenu.Nodes(i).Nodes(j).Text, "&", "")
                    If Trim(ur_val) = Trim(RnullS(dr("ur_val"))) Then
                        TrvMenu.Nodes(i).Nodes(j).Checked = True
                        For k As Integer = 0 To TrvMenu.Nodes(i).Nodes(j).Nodes.Count - 1
                            If k = 0 Then
                                If rnull(dr("ur_Add")) = 1 Then
                                    TrvMenu.Nodes(i).Nodes(j).Nodes(k).Checked = True
                                Else
                                    TrvMenu.Nodes(i).Nodes(j).Nodes(k).Checked = False
                                End If
                            End If
                            If k = 1 Then
                                If rnull(dr("ur_edit")) = 1 Then
                                    TrvMenu.Nodes(i).Nodes(j).Nodes(k).Checked = True
                                Else
                                    TrvMenu.Nodes(i).Nodes(j).Nodes(k).Checked = False
                                End If
                            End If
                            If k = 2 Then
                                If rnull(dr("ur_delete")) = 1 Then
                                    TrvMenu.Nodes(i).Nodes(j).Nodes(k).Checked = True
                                Else
                                    TrvMenu.Nodes(i).Nodes(j).Nodes(k).Checked = False
                                End If
                            End If
                            If k = 3 Then
                                If rnull(dr("ur_disp")) = 1 Then
                                    TrvMenu.Nodes(i).Nodes(j).Nodes(k).Checked = True
                                Else
                                    TrvMenu.Nodes(i).Nodes(j).Nodes(k).Checked = False
                                End If
                            End If
                        Next
                        ' Stops at the first matching PDC row.
                        Exit For
                    End If
                End If
            Next
        Next
        ' Root node 5 handles "INVENT" rows. A matched item's children here are sub-menus rather
        ' than permission flags, and each one is matched against rows of a sub-type chosen by the
        ' item's position.
        i = 5
        'restricting privileges
        For j = 0 To TrvMenu.Nodes(i).Nodes.Count - 1
            For Each dr As DataRow In dt.Rows
                If Trim(RnullS(dr("ur_typ"))) = "INVENT" Then
                    ur_val = Replace(TrvMenu.Nodes(i).Nodes(j).Text, "&", "")
                    ' Only when the second-level item itself matches an INVENT row are its
                    ' children examined. Children of an unmatched inventory item are never looked
                    ' at, whatever rows exist for them.
                    If Trim(ur_val) = Trim(RnullS(dr("ur_val"))) Then
                        TrvMenu.Nodes(i).Nodes(j).Checked = True
                        ' The sub-type per position is: 0 INVMST, 1 INVTRN, 2 INVRPT, 3 INVDEL, 4
                        ' INVTOOLS, 5 INVJOB, 6 INVPROMO, 7 INVGST. Items at positions above 7 get
                        ' no child processing.
                        For k As Integer = 0 To TrvMenu.Nodes(i).Nodes(j).Nodes.Count - 1
                            If j = 0 Then
                                ' A second, independent scan of dt using dr1, so the outer loop's
                                ' current row dr is unaffected. It stops at the first INVMST row
                                ' whose ur_val equals this child's caption.
                                For Each dr1 As DataRow In dt.Rows
                                    If Trim(RnullS(dr1("ur_typ"))) = "INVMST" Then
                                        ' The child's caption is stripped of "&" and trimmed
                                        ' before comparing; for example, "Item &Master" becomes
                                        ' "Item Master".
                                        ur_val = Replace(TrvMenu.Nodes(i).Nodes(j).Nodes(k).Text, "&", "")
                                        If Trim(ur_val) = Trim(RnullS(dr1("ur_val"))) Then
                                            TrvMenu.Nodes(i).Nodes(j).Nodes(k).Checked = True
                                            ' Fourth-level nodes use the same positional mapping
                                            ' as elsewhere, but their flags are read from the
                                            ' matching INVMST row dr1, not from the INVENT row dr.
                                            For m As Integer = 0 To TrvMenu.Nodes(i).Nodes(j).Nodes(k).Nodes.Count - 1
                                                If m = 0 Then
                                                    ' Exactly 1 grants the flag; anything else clears
                                                    ' the node.
                                                    If rnull(dr1("ur_Add")) = 1 Then
                                                        TrvMenu.Nodes(i).Nodes(j).Nodes(k).Nodes(m).Checked = True
                                                    Else
                                                        TrvMenu.Nodes(i).Nodes(j).Nodes(k).Nodes(m).Checked = False
                                                    End If
                                                End If
                                                If m = 1 Then
                                                    If rnull(dr1("ur_edit")) = 1 Then
                                                        TrvMenu.Nodes(i).Nodes(j).Nodes(k).Nodes(m).Checked = True
                                                    Else
                                                        TrvMenu.Nodes(i).Nodes(j).Nodes(k).Nodes(m).Checked = False
                                                    End If
                                                End If
                                                If m = 2 Then
                                                    If rnull(dr1("ur_delete")) = 1 Then
                                                        TrvMenu.Nodes(i).Nodes(j).Nodes(k).Nodes(m).Checked = True
                                                    Else
                                                        TrvMenu.Nodes(i).Nodes(j).Nodes(k).Nodes(m).Checked = False
                                                    End If
                                                End If
                                                If m = 3 Then
                                                    If rnull(dr1("ur_disp")) = 1 Then
                                                        TrvMenu.Nodes(i).Nodes(j).Nodes(k).Nodes(m).Checked = True
                                                    Else
                                                        TrvMenu.Nodes(i).Nodes(j).Nodes(k).Nodes(m).Checked = False
                                                    End If
                                                End If
                                            Next
                                            ' Exits only the dr1 scan, so the k loop moves on to
                                            ' the next child.
                                            Exit For
                                        End If
                                    End If
                                Next
                            End If
                            If j = 1 Then
                                For Each dr1 As DataRow In dt.Rows
                                    ' Same pattern as position 0, applied to "INVTRN" rows with
                                    ' flags read from the matching dr1.
                                    If Trim(RnullS(dr1("ur_typ"))) = "INVTRN" Then
                                        ur_val = Replace(TrvMenu.Nodes(i).Nodes(j).Nodes(k).Text, "&", "")
                                        If Trim(ur_val) = Trim(RnullS(dr1("ur_val"))) Then
                                            TrvMenu.Nodes(i).Nodes(j).Nodes(k).Checked = True
                                            For m As Integer = 0 To TrvMenu.Nodes(i).Nodes(j).Nodes(k).Nodes.Count - 1
                                                If m = 0 Then
                                                    If rnull(dr1("ur_Add")) = 1 Then
                                                        TrvMenu.Nodes(i).Nodes(j).Nodes(k).Nodes(m).Checked = True
                                                    Else
                                                        TrvMenu.Nodes(i).Nodes(j).Nodes(k).Nodes(m).Checked = False
                                                    End If
                                                End If
                                                If m = 1 Then
                                                    If rnull(dr1("ur_edit")) = 1 Then
                                                        TrvMenu.Nodes(i).Nodes(j).Nodes(k).Nodes(m).Checked = True
                                                    Else
                                                        TrvMenu.Nodes(i).Nodes(j).Nodes(k).Nodes(m).Checked = False
                                                    End If
                                                End If
                                                If m = 2 Then
                                                    If rnull(dr1("ur_delete")) = 1 Then
                                                        TrvMenu.Nodes(i).Nodes(j).Nodes(k).Nodes(m).Checked = True
                                                    Else
                                                        TrvMenu.Nodes(i).Nodes(j).Nodes(k).Nodes(m).Checked = False
                                                    End If
                                                End If
                                                If m = 3 Then
                                                    If rnull(dr1("ur_disp")) = 1 Then
                                                        TrvMenu.Nodes(i).Nodes(j).Nodes(k).Nodes(m).Checked = True
                                                    Else
                                                        TrvMenu.Nodes(i).Nodes(j).Nodes(k).Nodes(m).Checked = False
                                                    End If
                                                End If
                                            Next
                                            ' Exits only the INVTRN scan for this child.
                                            Exit For
                                        End If
                                    End If
                                Next
                            End If
                            If j = 2 Then
                                For Each dr1 As DataRow In dt.Rows
                                    ' Report sub-menus under position 2 are matched against
                                    ' "INVRPT" rows. Their own children are matched by caption,
                                    ' not by position, and carry no flags.
                                    If Trim(RnullS(dr1("ur_typ"))) = "INVRPT" Then
                                        ur_val = Replace(TrvMenu.Nodes(i).Nodes(j).Nodes(k).Text, "&", "")
                                        If Trim(ur_val) = Trim(RnullS(dr1("ur_val"))) Then
                                            TrvMenu.Nodes(i).Nodes(j).Nodes(k).Checked = True
                                            ' Each fourth-level report node is tested against six
                                            ' row types in turn. The scans are independent, so a
                                            ' node is ticked if its caption matches a row of any
                                            ' of them; for example, a caption present only as an
                                            ' INVRPTSTOCKRPT row is still ticked.
                                            For m As Integer = 0 To TrvMenu.Nodes(i).Nodes(j).Nodes(k).Nodes.Count - 1
                                                ' Nodes are never cleared in these scans, so a
                                                ' report node with no matching row keeps its prior
                                                ' state.
                                                For Each dr2 As DataRow In dt.Rows
                                                    If Trim(RnullS(dr2("ur_typ"))) = "INVRPTMSTLST" Then
                                                        ur_val = Replace(TrvMenu.Nodes(i).Nodes(j).Nodes(k).Nodes(m).Text, "&", "")
                                                        If Trim(ur_val) = Trim(RnullS(dr2("ur_val"))) Then
                                                            TrvMenu.Nodes(i).Nodes(j).Nodes(k).Nodes(m).Checked = True
                                                            ' Ends this type's scan only; the scans that follow
                                                            ' still run for the same node.
                                                            Exit For
                                                        End If
                                                    End If
                                                Next
                                                For Each dr2 As DataRow In dt.Rows
                                                    If Trim(RnullS(dr2("ur_typ"))) = "INVRPTSALRPT" Then
                                                        ur_val = Replace(TrvMenu.Nodes(i).Nodes(j).Nodes(k).Nodes(m).Text, "&", "")
                                                        If Trim(ur_val) = Trim(RnullS(dr2("ur_val"))) Then
                                                            TrvMenu.Nodes(i).Nodes(j).Nodes(k).Nodes(m).Checked = True
                                                            Exit For
                                                        End If
                                                    End If
                                                Next
                                                For Each dr2 As DataRow In dt.Rows
                                                    If Trim(RnullS(dr2("ur_typ"))) = "INVRPTPURRPT" Then
                                                        ur_val = Replace(TrvMenu.Nodes(i).Nodes(j).Nodes(k).Nodes(m).Text, "&", "")
                                                        If Trim(ur_val) = Trim(RnullS(dr2("ur_val"))) Then
                                                            TrvMenu.Nodes(i).Nodes(j).Nodes(k).Nodes(m).Checked = True
                                                            Exit For
                                                        End If
                                                    End If
                                                Next
                                                For Each dr2 As DataRow In dt.Rows
                                                    If Trim(RnullS(dr2("ur_typ"))) = "INVRPTSTOCKRPT" Then
                                                        ur_val = Replace(TrvMenu.Nodes(i).Nodes(j).Nodes(k).Nodes(m).Text, "&", "")
                                                        If Trim(ur_val) = Trim(RnullS(dr2("ur_val"))) Then
                                                            TrvMenu.Nodes(i).Nodes(j).Nodes(k).Nodes(m).Checked = True
                                                            Exit For
                                                        End If
                                                    End If
                                                Next
                                                For Each dr2 As DataRow In dt.Rows
                                                    If Trim(RnullS(dr2("ur_typ"))) = "INVRPTGPRPT" Then
                                                        ur_val = Replace(TrvMenu.Nodes(i).Nodes(j).Nodes(k).Nodes(m).Text, "&", "")
                                                        If Trim(ur_val) = Trim(RnullS(dr2("ur_val"))) Then
                                                            TrvMenu.Nodes(i).Nodes(j).Nodes(k).Nodes(m).Checked = True
                                                            Exit For
                                                        End If
                                                    End If
                                                Next
                                                For Each dr2 As DataRow In dt.Rows
                                                    If Trim(RnullS(dr2("ur_typ"))) = "INVRPTANARPT" Then
                                                        ur_val = Replace(TrvMenu.Nodes(i).Nodes(j).Nodes(k).Nodes(m).Text, "&", "")
                                                        If Trim(ur_val) = Trim(RnullS(dr2("ur_val"))) Then
                                                            TrvMenu.Nodes(i).Nodes(j).Nodes(k).Nodes(m).Checked = True
                                                            Exit For
                                                        End If
                                                    End If
                                                Next
                                            Next
                                            ' Leaves the INVRPT row scan after the first matching
                                            ' report sub-menu has had all its children processed.
                                            Exit For
                                        End If
                                    End If
                                Next
                            End If
                            If j = 3 Then
                                For Each dr1 As DataRow In dt.Rows
                                    ' INVDEL children only get a tick on a caption match; no flag
                                    ' columns are read and no deeper nodes are visited.
                                    If Trim(RnullS(dr1("ur_typ"))) = "INVDEL" Then
                                        ur_val = Replace(TrvMenu.Nodes(i).Nodes(j).Nodes(k).Text, "&", "")
                                        If Trim(ur_val) = Trim(RnullS(dr1("ur_val"))) Then
                                            TrvMenu.Nodes(i).Nodes(j).Nodes(k).Checked = True

                                            Exit For
                                        End If
                                    End If
                                Next
                            End If
                            If j = 4 Then
                                For Each dr1 As DataRow In dt.Rows
                                    ' Handled like INVDEL: a caption match against an "INVTOOLS"
                                    ' row ticks the child and nothing more.
                                    If Trim(RnullS(dr1("ur_typ"))) = "INVTOOLS" Then
                                        ur_val = Replace(TrvMenu.Nodes(i).Nodes(j).Nodes(k).Text, "&", "")
                                        If Trim(ur_val) = Trim(RnullS(dr1("ur_val"))) Then
                                            TrvMenu.Nodes(i).Nodes(j).Nodes(k).Checked = True

                                            Exit For
                                        End If
                                    End If
                                Next
                            End If
                            If j = 5 Then
                                For Each dr1 As DataRow In dt.Rows
                                    ' "INVJOB" children get the full positional
                                    ' add/edit/delete/display mapping from the matching row, like
                                    ' INVMST and INVTRN.
                                    If Trim(RnullS(dr1("ur_typ"))) = "INVJOB" Then
                                        ur_val = Replace(TrvMenu.Nodes(i).Nodes(j).Nodes(k).Text, "&", "")
                                        If Trim(ur_val) = Trim(RnullS(dr1("ur_val"))) Then
                                            TrvMenu.Nodes(i).Nodes(j).Nodes(k).Checked = True
                                            For m As Integer = 0 To TrvMenu.Nodes(i).Nodes(j).Nodes(k).Nodes.Count - 1
                                                If m = 0 Then
                                                    If rnull(dr1("ur_Add")) = 1 Then
                                                        TrvMenu.Nodes(i).Nodes(j).Nodes(k).Nodes(m).Checked = True
                                                    Else
                                                        TrvMenu.Nodes(i).Nodes(j).Nodes(k).Nodes(m).Checked = False
                                                    End If
                                                End If
                                                If m = 1 Then
                                                    If rnull(dr1("ur_edit")) = 1 Then
                                                        TrvMenu.Nodes(i).Nodes(j).Nodes(k).Nodes(m).Checked = True
                                                    Else
                                                        TrvMenu.Nodes(i).Nodes(j).Nodes(k).Nodes(m).Checked = False
                                                    End If
                                                End If
                                                If m = 2 Then
                                                    If rnull(dr1("ur_delete")) = 1 Then
                                                        TrvMenu.Nodes(i).Nodes(j).Nodes(k).Nodes(m).Checked = True
                                                    Else
                                                        TrvMenu.Nodes(i).Nodes(j).Nodes(k).Nodes(m).Checked = False
                                                    End If
                                                End If
                                                If m = 3 Then
                                                    If rnull(dr1("ur_disp")) = 1 Then
                                                        TrvMenu.Nodes(i).Nodes(j).Nodes(k).Nodes(m).Checked = True
                                                    Else
                                                        TrvMenu.Nodes(i).Nodes(j).Nodes(k).Nodes(m).Checked = False
                                                    End If
                                                End If
                                            Next
                                            ' Exits only the INVJOB scan, so the next child is
                                            ' looked up afresh.
                                            Exit For
                                        End If
                                    End If
                                Next
                            End If
                            If j = 6 Then
                                For Each dr1 As DataRow In dt.Rows
                                    ' "INVPROMO" children are tick-only, like INVDEL.
                                    If Trim(RnullS(dr1("ur_typ"))) = "INVPROMO" Then
                                        ur_val = Replace(TrvMenu.Nodes(i).Nodes(j).Nodes(k).Text, "&", "")
                                        If Trim(ur_val) = Trim(RnullS(dr1("ur_val"))) Then
                                            TrvMenu.Nodes(i).Nodes(j).Nodes(k).Checked = True

                                            Exit For
                                        End If
                                    End If
                                Next
                            End If
                            If j = 7 Then
                                For Each dr1 As DataRow In dt.Rows
                                    ' "INVGST" children are tick-only as well; unmatched children
                                    ' keep their prior state.
                                    If Trim(RnullS(dr1("ur_typ"))) = "INVGST" Then
                                        ur_val = Replace(TrvMenu.Nodes(i).Nodes(j).Nodes(k).Text, "&", "")
                                        If Trim(ur_val) = Trim(RnullS(dr1("ur_val"))) Then
                                            TrvMenu.Nodes(i).Nodes(j).Nodes(k).Checked = True

                                            Exit For
                                        End If
                                    End If
                                Next
                            End If
                        Next

                        ' Leaves the INVENT row scan after the first matching row has driven all
                        ' of this item's children.
                        Exit For
                    End If
                End If
            Next
        Next
        ' Root node 6 handles "LOYAL" rows with the standard positional mapping. It is the last
        ' group processed, so any further root nodes in the tree are not touched.
        i = 6
        For j = 0 To TrvMenu.Nodes(i).Nodes.Count - 1
            For Each dr As DataRow In dt.Rows
                If Trim(RnullS(dr("ur_typ"))) = "LOYAL" Then
                    ur_val = Replace(TrvMenu.Nodes(i).Nodes(j).Text, "&", "")
                    If Trim(ur_val) = Trim(RnullS(dr("ur_val"))) Then
                        ' Ticked only on a type and caption match.
                        TrvMenu.Nodes(i).Nodes(j).Checked = True
                        'restricting privileges
                        For k As Integer = 0 To TrvMenu.Nodes(i).Nodes(j).Nodes.Count - 1
                            If k = 0 Then
                                If rnull(dr("ur_Add")) = 1 Then
                                    TrvMenu.Nodes(i).Nodes(j).Nodes(k).Checked = True
                                Else
                                    TrvMenu.Nodes(i).Nodes(j).Nodes(k).Checked = False
                                End If
                            End If
                            If k = 1 Then
                                If rnull(dr("ur_edit")) = 1 Then
                                    TrvMenu.Nodes(i).Nodes(j).Nodes(k).Checked = True
                                Else
                                    TrvMenu.Nodes(i).Nodes(j).Nodes(k).Checked = False
                                End If
                            End If
                            If k = 2 Then
                                If rnull(dr("ur_delete")) = 1 Then
                                    TrvMenu.Nodes(i).Nodes(j).Nodes(k).Checked = True
                                Else
                                    TrvMenu.Nodes(i).Nodes(j).Nodes(k).Checked = False
                                End If
                            End If
                            If k = 3 Then
                                If rnull(dr("ur_disp")) = 1 Then
                                    TrvMenu.Nodes(i).Nodes(j).Nodes(k).Checked = True
                                Else
                                    TrvMenu.Nodes(i).Nodes(j).Nodes(k).Checked = False
                                End If
                            End If
                        Next
                        ' Stops at the first matching LOYAL row.
                        Exit For
                    End If
                End If
            Next
        Next
        ' Set only after every group has been applied. There is no error handling in this method,
        ' so if any step above throws, First keeps its previous value.
        First = False
    End Sub

End Class
End Namespace
