Namespace allaNia
''' <summary>
''' Branch and business-unit calls for ClassBranch (ClassBranch.vb); ClassBrmasFn serves the other
''' branch class, ClassBrmas. Keeps its own service instance and points it at m_URL on every call.
''' </summary>
Public Class ClassBranchFn
    ''' <summary>
    ''' Created once per ClassBranchFn object and reused by GetBrmas, GetBunit and InsertdataXml, so
    ''' every call made through one object goes through this single service instance.
    ''' </summary>
    Private Srv As New DBService.DBService

    ''' <summary>
    ''' Copies the first row's cbr_* columns, the ones InsertdataXml sends in Xdet. On an exception
    ''' Brdata keeps its earlier values, Cbrexist included.
    ''' </summary>
    Public Sub GetBrmas(ByVal Brcod As String, ByVal Brdata As ClassBranch)
        ' The empty DataSet is never read; the service's DataSet replaces it.
        Dim ds As New DataSet
        Dim Dr As DataRow
        Try
            Srv.Url = m_URL
            ds = Srv.fvGetBrmas(m_Constring, Brcod)
            ' If the service returns Nothing or a DataSet with no tables, this line throws and the
            ' Catch below handles it before any field of Brdata is touched.
            If ds.Tables(0).Rows.Count > 0 Then
                Dr = ds.Tables(0).Rows(0)
                ' Text columns pass through RnullS and then Trim, so leading and trailing spaces
                ' never reach ClassBranch.
                Brdata.CbrCODE = Trim(RnullS(Dr("cbr_cod")))
                Brdata.Cbrname = Trim(RnullS(Dr("cbr_nm")))
                Brdata.Cbradd1 = Trim(RnullS(Dr("cbr_ad1")))
                Brdata.Cbradd2 = Trim(RnullS(Dr("cbr_ad2")))
                Brdata.Cbradd3 = Trim(RnullS(Dr("cbr_ad3")))
                Brdata.Cbradd4 = Trim(RnullS(Dr("cbr_ad4")))
                Brdata.Cbrphone = Trim(RnullS(Dr("cbr_ph")))
                Brdata.CbrDcno = rnull(Dr("cbr_dcno"))
                Brdata.Cbrcash = rnull(Dr("cbr_cash"))
                Brdata.CbrSretNo = rnull(Dr("cbr_sretno"))
                Brdata.CBrExport = rnull(Dr("cbr_export"))
                ' Cbrper is read from the cbr_quot column, whose name does not match the property.
                Brdata.Cbrper = rnull(Dr("cbr_quot"))
                Brdata.CBrTfrno = rnull(Dr("cbr_tfrno"))
                Brdata.Cbrgrn = rnull(Dr("cbr_grn"))
                Brdata.Cbrdbnt = rnull(Dr("cbr_dbnt"))
                Brdata.Cbrcrnt = rnull(Dr("cbr_crnt"))
                Brdata.Cbradjno = rnull(Dr("cbr_adjno"))
                Brdata.Cbrprv = rnull(Dr("cbr_prv"))
                Brdata.Cbrprefix = Trim(RnullS(Dr("cbr_prefix")))
                Brdata.BrGstn = Trim(RnullS(Dr("cbr_gstn")))
                ' CInt rounds any fractional value to the nearest integer, with halves going to
                ' the even one (2.5 becomes 2). A value outside the Integer range throws, and the
                ' Catch below handles it.
                Brdata.Store = CInt(rnull(Dr("cbr_store")))
                Brdata.BrBunit = CInt(rnull(Dr("cbr_bunit")))
                Brdata.Billrpt = Trim(RnullS(Dr("cbr_rpt")))
                Brdata.BrTerms = Trim(RnullS(Dr("cbr_terms")))
                Brdata.BrBank = Trim(RnullS(Dr("cbr_bank")))
                Brdata.Currentshift = CInt(rnull(Dr("cbr_curshift")))
                ' The two date fields use Rnulld rather than rnull.
                Brdata.RunningDate = Rnulld(Dr("cbr_rdt"))
                Brdata.Session = CInt(rnull(Dr("cbr_session")))
                Brdata.ShiftEnabled = CInt(rnull(Dr("cbr_shift")))
                Brdata.ClosedDate = Rnulld(Dr("cbr_ldt"))
                Brdata.Autodate = CInt(rnull(Dr("cbr_autodate")))
                Brdata.PrintBill = Trim(RnullS(Dr("cbr_printbill")))
                Brdata.Autoskip = CInt(rnull(Dr("cbr_skipfields")))
                Brdata.Defaulttype = CInt(rnull(Dr("cbr_deftyp")))
                Brdata.BRCASHIER = CInt(rnull(Dr("cbr_cashier")))
                Brdata.BrPin = Trim(RnullS(Dr("cbr_pin")))
                Brdata.BrRegno = Trim(RnullS(Dr("cbr_regno")))
                Brdata.BrDist = Trim(RnullS(Dr("cbr_dist")))
                Brdata.BrState = Trim(RnullS(Dr("cbr_state")))
                Brdata.BrEmail = Trim(RnullS(Dr("cbr_email")))
                Brdata.Brid = rnull(Dr("cbr_id"))
                ' Cbrexist is set only after every column has been read. If a column is missing
                ' partway, the fields before it are already overwritten while Cbrexist keeps its
                ' old value.
                Brdata.Cbrexist = True
            Else
                ' With no matching row, only Cbrexist changes. The other fields keep whatever the
                ' object held, so a reused ClassBranch must be checked through Cbrexist.
                Brdata.Cbrexist = False
            End If
        Catch ex As Exception
            ' The error is shown and not rethrown, so the caller gets no failure signal.
            MessageBox.Show(ex.Message + Environment.NewLine)
        End Try
    End Sub

    ''' <summary>
    ''' Fills only the bu_* fields and BuExits of the same ClassBranch, leaving the branch fields
    ''' that GetBrmas sets untouched.
    ''' </summary>
    Public Sub GetBunit(ByVal Bucode As Integer, ByVal Brdata As ClassBranch)
        Dim ds As New DataSet
        Try
            Srv.Url = m_URL
            ds = Srv.fvGetBunit(m_Constring, Bucode)
            If ds.Tables(0).Rows.Count > 0 Then
                Brdata.Bucode = CInt(rnull(ds.Tables(0).Rows(0)("bu_cod")))
                Brdata.Bunm = Trim(RnullS(ds.Tables(0).Rows(0)("bu_nm")))
                ' Unlike Bunm, the three address lines are not trimmed, so their spacing is kept.
                Brdata.Buad1 = RnullS(ds.Tables(0).Rows(0)("bu_ad1"))
                Brdata.Buad2 = RnullS(ds.Tables(0).Rows(0)("bu_ad2"))
                Brdata.Buad3 = RnullS(ds.Tables(0).Rows(0)("bu_ad3"))
                ' Set after all five fields, as in GetBrmas, so a missing column leaves BuExits
                ' unchanged.
                Brdata.BuExits = True
            Else
                Brdata.BuExits = False
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
        End Try
    End Sub

    ''' <summary>
    ''' Sends the single-row XML the form built in Xdet. The service's reply text is not used.
    ''' </summary>
    Public Sub InsertdataXml(ByVal Brdata As ClassBranch)
        Srv.Url = m_URL
        ' Nothing here catches exceptions, so a service failure reaches the caller, unlike in
        ' GetBrmas and GetBunit. Cbreditdata and CbrCODE go along with the XML.
        Srv.fbAddBranchXML(Brdata.Xdet, m_Constring, Brdata.Cbreditdata, Brdata.CbrCODE, "SERVICE_USER", "SERVICE_PASSWORD")
    End Sub
End Class
End Namespace
