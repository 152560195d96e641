' Moves the system settings record between a Classsetmas object and a remote DBService.
' UPD_SETTINGS and UPD_ENTRYPERIOD serialize the whole object to XML with XmlSerializer, pass the
' text to a service call, and show a message box when that call returns False. GET_SETTINGS works
' in the other direction. It asks the service for a DataSet, reads only the first row of its first
' table, and copies each column into SYdata, turning 0, "0" or "Y" style flags into Booleans. The
' service URL and connection string come from the shared m_URL and m_Constring values, so those
' must be set before any call.
Namespace allaNia
Public Class ClasssetmasFn
    ''' <summary>
    ''' Qtypos is sent as a separate argument beside the XML, not inside the serialized object. The
    ''' method returns nothing, and a failed update is reported only through the message box.
    ''' </summary>
    Sub UPD_SETTINGS(ByVal tblDataObj As Classsetmas, ByVal Qtypos As Integer, ByVal Srv As DBService.DBService)
        Dim XML As System.Xml.Serialization.XmlSerializer
        XML = New System.Xml.Serialization.XmlSerializer(GetType(Classsetmas))
        Dim writer As New System.IO.StringWriter()

        ' XmlSerializer writes every public read/write property of Classsetmas, so a property
        ' added to that class is sent here with no change to this method.
        XML.Serialize(writer, tblDataObj)
        writer.Close()
        ' Url is assigned before the call so the request goes to m_URL rather than to whatever
        ' address the service object held before.
        Srv.Url = m_URL
        Dim mHasAdded As Boolean = Srv.fbUPD_SETTINGS(writer.ToString, Qtypos, m_Constring)
        If mHasAdded = False Then
            MessageBox.Show("not updated")
            Exit Sub
        End If
    End Sub
    Sub UPD_ENTRYPERIOD(ByVal tblDataObj As Classsetmas, ByVal Srv As DBService.DBService)
        Dim XML As System.Xml.Serialization.XmlSerializer
        XML = New System.Xml.Serialization.XmlSerializer(GetType(Classsetmas))
        Dim writer As New System.IO.StringWriter()

        XML.Serialize(writer, tblDataObj)
        writer.Close()
        ' Unlike the other two methods, this one does not assign Srv.Url first, so the service
        ' object's current Url is used.
        Dim mHasAdded As Boolean = Srv.fbUPD_EntrySet(writer.ToString, m_Constring, "Galnerel_Kluster", "SYNC_PASSWORD_PLACEHOLDER")
        If mHasAdded = False Then
            MessageBox.Show("not updated")
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' SYdata's properties are changed in place, so the caller's object must not be Nothing. If it
    ''' is, the first assignment fails and, under On Error Resume Next, every later assignment fails
    ''' silently as well.
    ''' </summary>
    Sub GET_SETTINGS(ByRef SYdata As Classsetmas, ByVal Srv As DBService.DBService)
        Dim DS As New DataSet
        ' From here on, a run-time error such as a failed conversion of a null column skips only
        ' that statement. The affected property keeps whatever value it had before the call.
        On Error Resume Next
        Srv.Url = m_URL
        DS = Srv.fvGET_SETTINGS(m_Constring)


        ' Exists is cleared first so that a missing or empty result leaves it False. It becomes
        ' True only when row 0 is present.
        SYdata.Exists = False
        If DS Is Nothing OrElse DS.Tables.Count = 0 Then Exit Sub
        If DS.Tables(0).Rows.Count > 0 Then
            SYdata.Exists = True
            ' Numeric flags such as SY_rmk, SY_PS and SY_PL follow the same rule: 0 gives False
            ' and any other number gives True.
            If rnull(DS.Tables(0).Rows(0).Item("SY_rmk")) = 0 Then
                SYdata.RemarkinBilling = False
            Else
                SYdata.RemarkinBilling = True
            End If
            SYdata.RefMand = rnull(DS.Tables(0).Rows(0).Item("SY_refmand"))

            SYdata.MinRedeem = rnull(DS.Tables(0).Rows(0).Item("SY_minimumredeem"))
            SYdata.SamedayRedeem = rnull(DS.Tables(0).Rows(0).Item("SY_samedayredeem"))
            SYdata.CusLoylty = rnull(DS.Tables(0).Rows(0).Item("sy_cusloy"))
            SYdata.CusLoyltyProgPoints = rnull(DS.Tables(0).Rows(0).Item("sy_cuspoint"))
            SYdata.LoyltyPointamt = rnull(DS.Tables(0).Rows(0).Item("sy_pointamt"))
            SYdata.RepinBill = CInt(rnull(DS.Tables(0).Rows(0).Item("SY_REPINBILL")))
            SYdata.Margper = rnull(DS.Tables(0).Rows(0).Item("SY_MARGPER"))
            SYdata.JobCod = Trim((RnullS(DS.Tables(0).Rows(0).Item("SY_JPMCOD"))))
            SYdata.SupMust = rnull(DS.Tables(0).Rows(0).Item("SY_SUPMUST"))
            SYdata.POValidity = rnull(DS.Tables(0).Rows(0).Item("SY_POVALIDITY"))
            SYdata.MultiCost = rnull(DS.Tables(0).Rows(0).Item("SY_MULTICOST"))
            SYdata.Spos = rnull(DS.Tables(0).Rows(0).Item("SY_SPOS"))
            SYdata.CapitalGroup = Trim((RnullS(DS.Tables(0).Rows(0).Item("SY_CAPGC"))))
            SYdata.CuraAssetGroup = Trim((RnullS(DS.Tables(0).Rows(0).Item("SY_CURASSGC"))))
            SYdata.CurLiabGroup = Trim((RnullS(DS.Tables(0).Rows(0).Item("SY_CURLIAGC"))))
            SYdata.Spos = rnull(DS.Tables(0).Rows(0).Item("SY_spos"))
            SYdata.MaxCashDisper = rnull(DS.Tables(0).Rows(0).Item("SY_maxcashdisper"))
            SYdata.MaxCashDisAmt = rnull(DS.Tables(0).Rows(0).Item("SY_mAXCashDisamt"))

            SYdata.CashDiscountinBill = rnull(DS.Tables(0).Rows(0).Item("SY_CashDiscountinBill"))
            SYdata.SyLL = rnull(DS.Tables(0).Rows(0).Item("SY_ll"))
            SYdata.Adhoc = rnull(DS.Tables(0).Rows(0).Item("SY_ADHOC"))
            SYdata.ClstkCal = rnull(DS.Tables(0).Rows(0).Item("SY_CLSTKCAL"))
            SYdata.CashGroup = Trim((RnullS(DS.Tables(0).Rows(0).Item("SY_CASHGRP"))))
            SYdata.ChargesCode = Trim((RnullS(DS.Tables(0).Rows(0).Item("SY_BCCODE"))))
            SYdata.DiscountCode = Trim((RnullS(DS.Tables(0).Rows(0).Item("SY_DISCODE"))))
            SYdata.OpCode = Trim((RnullS(DS.Tables(0).Rows(0).Item("SY_OPCODE"))))
            SYdata.ClCode = Trim((RnullS(DS.Tables(0).Rows(0).Item("SY_CLCODE"))))
            SYdata.PnlCode = Trim((RnullS(DS.Tables(0).Rows(0).Item("SY_PNLCODE"))))
            SYdata.Backdays = rnull(DS.Tables(0).Rows(0).Item("sy_backdays"))

            ' MrpColumn is stored as an index rather than a Boolean. It is 0 when SY_mrpamt is 0
            ' and 1 otherwise, so a value of 25 gives 1.
            If rnull(DS.Tables(0).Rows(0).Item("SY_mrpamt")) = 0 Then
                SYdata.MrpColumn = 0
            Else
                SYdata.MrpColumn = 1
            End If

            If rnull(DS.Tables(0).Rows(0).Item("SY_PS")) = 0 Then
                SYdata.Discountinbilling = False
            Else
                SYdata.Discountinbilling = True
            End If
            If rnull(DS.Tables(0).Rows(0).Item("SY_PL")) = 0 Then
                SYdata.FreeinBilling = False
            Else
                SYdata.FreeinBilling = True
            End If
            SYdata.TopMargin = Val(rnull(DS.Tables(0).Rows(0).Item("SY_topmar")))
            SYdata.TemPdir = Trim((RnullS(DS.Tables(0).Rows(0).Item("SY_Tmpdir"))))

            ' Text flags come in two styles. Here, and for SY_BRACCT, SY_BOUT and SY_POUT, only an
            ' exact trimmed "Y" gives True, so "y" or "N" give False. The "0" checks below work
            ' the other way round: only "0" gives False, and a blank value gives True.
            If Trim((RnullS(DS.Tables(0).Rows(0).Item("SY_MUL")))) = "Y" Then
                SYdata.MultiVoucher = True
            Else
                SYdata.MultiVoucher = False
            End If

            ' Both line counts are read from the same SY_NL column, so they start out equal.
            SYdata.Linestobeprinted = Val(rnull(DS.Tables(0).Rows(0).Item("SY_NL")))
            SYdata.TotalLines = Val(rnull(DS.Tables(0).Rows(0).Item("SY_NL")))
            If Trim((RnullS(DS.Tables(0).Rows(0).Item("SY_SKP")))) = "0" Then
                SYdata.SkipafterGrou = False
            Else
                SYdata.SkipafterGrou = True

            End If
            If Trim((RnullS(DS.Tables(0).Rows(0).Item("SY_SKA")))) = "0" Then
                SYdata.SkipafterAc = False
            Else
                SYdata.SkipafterAc = True

            End If
            If Trim((RnullS(DS.Tables(0).Rows(0).Item("SY_LOCK")))) = "0" Then
                SYdata.Customcolor = False
            Else
                SYdata.Customcolor = True
            End If
            SYdata.LineSpace = Trim((RnullS(DS.Tables(0).Rows(0).Item("SY_Ls"))))
            SYdata.Backdatepurchase = rnull(DS.Tables(0).Rows(0).Item("SY_Ls"))
            If Trim((RnullS(DS.Tables(0).Rows(0).Item("SY_VNN")))) = "0" Then
                SYdata.VouRef = "No"
            Else
                SYdata.VouRef = "Yes"
            End If
            If Trim((RnullS(DS.Tables(0).Rows(0).Item("SY_SS")))) = "0" Then
                SYdata.SalesSummary = False
            Else
                SYdata.SalesSummary = True
            End If
            If Trim((RnullS(DS.Tables(0).Rows(0).Item("SY_CS")))) = "0" Then
                SYdata.Collectionsummary = False
            Else
                SYdata.Collectionsummary = True
            End If
            ' The start date goes through Rnulld, while the other three dates use CDate directly.
            ' If CDate fails on a null value, On Error Resume Next skips that assignment and the
            ' earlier date is kept.
            SYdata.AcStartDate = Rnulld(DS.Tables(0).Rows(0).Item("SY_ACSD"))

            SYdata.AcEndDate = CDate(DS.Tables(0).Rows(0).Item("SY_ACED"))

            SYdata.AcEntryStartDate = CDate(DS.Tables(0).Rows(0).Item("SY_ACLSD"))
            SYdata.AcEntryEndDate = CDate(DS.Tables(0).Rows(0).Item("SY_ACLED"))
            If Trim((rnull(DS.Tables(0).Rows(0).Item("SY_pro")))) = "0" Then
                SYdata.Profitcentre = False
            Else
                SYdata.Profitcentre = True
            End If
            If Trim((RnullS(DS.Tables(0).Rows(0).Item("SY_BRACCT")))) = "Y" Then
                SYdata.BranchAccounting = True
            Else
                SYdata.BranchAccounting = False
            End If
            SYdata.DefaultBranch = Trim((RnullS(DS.Tables(0).Rows(0).Item("SY_BRANCH"))))


            If Trim((RnullS(DS.Tables(0).Rows(0).Item("SY_BOUT")))) = "Y" Then
                SYdata.Boutstanding = True
            Else
                SYdata.Boutstanding = False
            End If

            SYdata.TemPdir = Trim((RnullS(DS.Tables(0).Rows(0).Item("SY_TMPDIR"))))

            ' TempDbase is an OLE DB connection string built from the trimmed SY_TMPDIR value, so
            ' it has to be built after TemPdir is assigned just above.
            SYdata.TempDbase = "Provider=Microsoft.Jet.OLEDB.4.0;Persist Security Info=False;User ID=Admin;Data Source=" & SYdata.TemPdir

            If Trim((RnullS(DS.Tables(0).Rows(0).Item("SY_POUT")))) = "Y" Then
                SYdata.BPayment = True
            Else
                SYdata.BPayment = False
            End If
            SYdata.CashCode = Trim((RnullS(DS.Tables(0).Rows(0).Item("SY_CA"))))
            SYdata.PurchaseGroup = Trim((RnullS(DS.Tables(0).Rows(0).Item("SY_PR"))))
            SYdata.SalesGroup = Trim((RnullS(DS.Tables(0).Rows(0).Item("SY_SA"))))
            SYdata.SundryDebtorsGroup = Trim((RnullS(DS.Tables(0).Rows(0).Item("SY_SD"))))

            SYdata.SundryCreditorsGroup = Trim((RnullS(DS.Tables(0).Rows(0).Item("SY_CD"))))
            SYdata.BankGroup = Trim((RnullS(DS.Tables(0).Rows(0).Item("SY_BA"))))
            SYdata.PrinterName = Trim((RnullS(DS.Tables(0).Rows(0).Item("SY_PRINTER"))))
            SYdata.Tax = rnull(DS.Tables(0).Rows(0).Item("SY_tax"))
            SYdata.Godown = rnull(DS.Tables(0).Rows(0).Item("SY_god"))

            ' SY_QTYPOS goes into the shared m_Iqtypos rather than into SYdata, so it is not part
            ' of the object that UPD_SETTINGS serializes. That method takes the position as its
            ' own Qtypos argument instead.
            m_Iqtypos = rnull(DS.Tables(0).Rows(0).Item("SY_QTYPOS"))

            SYdata.Syrouoff = Val(rnull(DS.Tables(0).Rows(0).Item("SY_rouoff")))
            SYdata.SYQrcode = Val(rnull(DS.Tables(0).Rows(0).Item("SY_qrcode")))
            SYdata.Partno = rnull(DS.Tables(0).Rows(0).Item("SY_partno"))

        Else

            SYdata.Exists = False

        End If

    End Sub

End Class
End Namespace
