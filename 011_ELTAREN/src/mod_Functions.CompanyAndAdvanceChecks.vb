' Shared helpers for billing screens. The module caches and compares the last bill ID, checks that
' a company, or its head company, has a tax number and a full address, and warns about unsigned
' bills and unsent e-invoices. It also fetches advances and looks up an article group ID. Most
' lookups go through a frm_BASE_DB_Get dialog: SetAction and a filter run first, then ShowDialog,
' then isOK chooses between ResObj and m_bw_ErrMess.
Imports DRATATO
Imports DRATATO.mod_Language
Imports DRATATO.Mod_Main

Public Module mod_Functions


    ''' <summary>
    ''' Returns True only when iID equals the cached G_LAST_BILL_ID. Any exception gives False.
    ''' </summary>
    Public Function IsLastBill(ByVal iID As Integer) As Boolean
        IsLastBill = False
        Try
            ' The database is read only while the cache is zero or negative. For example, with the
            ' cache at 0 and a lookup result of 57, the call sets the cache to 57, and later calls
            ' compare against 57 without reading again.
            If G_LAST_BILL_ID <= 0 Then
                Dim dbData As New DAL_DB_FINANCE(DRATATO.mod_Global.G_ConString)
                G_LAST_BILL_ID = dbData.BILLS_GetBy_NU_ID(G_NAPLATNI_UREDJAJ_MP.ID)
            End If
            If iID = G_LAST_BILL_ID Then
                IsLastBill = True
            End If
        Catch ex As Exception
            IsLastBill = False
        End Try
    End Function

#Region "Company & Partner Data Functions"

    ''' <summary>
    ''' Returns False and fills sMSG with the missing fields. A field counts as missing when it
    ''' trims to "". A null field throws, which the Catch turns into False.
    ''' </summary>
    Public Function CheckCompanyData(ByRef sMSG As String, _COMPANY As BASE_Company) As Boolean
        CheckCompanyData = True
        Dim sMessage As String = ""
        Try
            ' A company with a nonzero HEAD_COMPANY_ID is judged by its head company's data, not
            ' its own.
            If _COMPANY.HEAD_COMPANY_ID = 0 Then
                If _COMPANY.OIB.Trim = "" Then
                    sMessage += vbNewLine & " - " & var_BASE_COMPANY_OIB
                    CheckCompanyData = False
                End If
                If _COMPANY.ADDRES_STREET.Trim = "" Then
                    sMessage += vbNewLine & " - " & "ADRESA"
                    CheckCompanyData = False
                End If
                If _COMPANY.ADDRESS_CITY.Trim = "" Then
                    sMessage += vbNewLine & " - " & "MJESTO"
                    CheckCompanyData = False
                End If
                If _COMPANY.ADDRES_POSTALCODE.Trim = "" Then
                    sMessage += vbNewLine & " - " & "ZIP"
                    CheckCompanyData = False
                End If
                If _COMPANY.ADDRES_COUNTRY.Trim = "" Then
                    sMessage += vbNewLine & " - " & "DRŽAVA"
                    CheckCompanyData = False
                End If
            Else
                ' _COMPANY is passed ByVal, so this replaces only the local reference. The
                ' caller's object is unchanged.
                _COMPANY = New BASE_Company(_COMPANY.HEAD_COMPANY_ID, "")
                If _COMPANY.OIB.Trim = "" Then
                    sMessage += vbNewLine & " - " & var_BASE_COMPANY_OIB
                    CheckCompanyData = False
                End If
                If _COMPANY.ADDRES_STREET.Trim = "" Then
                    sMessage += vbNewLine & " - " & "ADRESA"
                    CheckCompanyData = False
                End If
                If _COMPANY.ADDRESS_CITY.Trim = "" Then
                    sMessage += vbNewLine & " - " & "MJESTO"
                    CheckCompanyData = False
                End If
                If _COMPANY.ADDRES_POSTALCODE.Trim = "" Then
                    sMessage += vbNewLine & " - " & "ZIP"
                    CheckCompanyData = False
                End If
                If _COMPANY.ADDRES_COUNTRY.Trim = "" Then
                    sMessage += vbNewLine & " - " & "DRŽAVA"
                    CheckCompanyData = False
                End If
            End If


            ' Every item begins with vbNewLine. With street and ZIP missing, the message is the
            ' header, a blank line, then " - ADRESA" and " - ZIP" on their own lines.
            If Not CheckCompanyData Then
                sMessage = "Nedostaju sljedeći podaci:" & vbNewLine & sMessage
            End If
        Catch ex As Exception
            CheckCompanyData = False
        End Try

        ' This runs even after an exception, so sMSG may hold a partial list without the header.
        sMSG = sMessage
    End Function
#End Region

#Region "FISKALIZACIJA GLOBAL FUNCTIONS"

    Public Sub CheckForUnsignedBills()
        Try
            ' Nothing is shown, not even an error, when fiscalisation is off.
            If G_Postavke_DB.FIN_FISKAL_ACTIVE = False Then Exit Sub
            Dim frmDB As New frm_BASE_DB_Get
            frmDB.SetAction(202, New DRATATO.BASE_FILTER)
            frmDB.ShowDialog()
            If frmDB.isOK Then
                Dim dtData As DataTable = frmDB.ResObj
                If dtData.Rows.Count > 0 Then
                    If MessageBox.Show("U P O Z O R E N J E!" & vbNewLine & _
                                       "U sistemu postoje računi koji nisu potpisani. Želite li pokrenuti opciju naknadnog potpisivanja računa?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                        Dim fisF As New frm_FIS_UnsignedBills(New DRATATO.BASE_FILTER)
                        fisF.ShowDialog()
                        fisF.Dispose()
                    End If
                End If
            Else
                MessageBox.Show(frmDB.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            frmDB.Dispose()


            ' Second pass, same pattern as the first: a new dialog instance is used because the
            ' first one was disposed.
            frmDB = New frm_BASE_DB_Get
            frmDB.SetAction(203, New DRATATO.BASE_FILTER)
            frmDB.ShowDialog()
            If frmDB.isOK Then
                Dim dtData As DataTable = frmDB.ResObj
                If dtData.Rows.Count > 0 Then
                    If MessageBox.Show("U P O Z O R E N J E!" & vbNewLine & _
                                       "U sistemu postoje eRačuni koji nisu poslani. Želite li pokrenuti opciju slanja eRačuna računa?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                        Dim fisF As New frm_FIS2_UnsendBills(New DRATATO.BASE_FILTER)
                        fisF.ShowDialog()
                        fisF.Dispose()
                    End If
                End If
            Else
                MessageBox.Show(frmDB.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            frmDB.Dispose()

        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region "AVANS FUNCTIONS"
    ''' <summary>
    ''' Returns Nothing in three cases: all IDs are zero, the dialog reports failure, or an
    ''' exception occurs. Callers must check for Nothing before using the table. Success can still
    ''' return an empty table.
    ''' </summary>
    Public Function GetUnfacturedAvansi(ByVal iSO_ID As Integer, ByVal iOFF_ID As Integer, ByVal iRezervation_ID As Integer, ByVal iSN_ID As Integer) As DataTable
        Try
            Dim FILTER_OBJ As New DRATATO.BASE_FILTER
            FILTER_OBJ.SO_ID = iSO_ID
            FILTER_OBJ.OFFER_ID = iOFF_ID
            FILTER_OBJ.REZERVACIJA_ID = iRezervation_ID
            FILTER_OBJ.SERVISNI_NALOG_ID = iSN_ID

            ' The check runs before any dialog opens, so a call with no source document causes no
            ' database work.
            If iSO_ID = 0 And iOFF_ID = 0 And iRezervation_ID = 0 And iSN_ID = 0 Then
                Return Nothing
            End If

            Dim frmGD As New frm_BASE_DB_Get
            frmGD.SetAction(710, FILTER_OBJ)
            frmGD.ShowDialog()
            If frmGD.isOK Then
                Dim dtRes As DataTable = frmGD.ResObj
                ' The dialog is disposed before returning, because the Return would skip the
                ' Dispose further down.
                frmGD.Dispose()
                Return dtRes
            Else
                MessageBox.Show(frmGD.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            frmGD.Dispose()
            Return Nothing
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
            Return Nothing
        End Try
    End Function

#End Region
    Public Function GetArtikalGrupaByPrefix(ByVal sGroupPrefix As String) As Integer
        ' iID is a String initialised from 0. Return converts it back to Integer, so any exception
        ' yields 0.
        Dim iID As String = 0
        Try
            Dim dbData As New DAL_DB_FINANCE(DRATATO.mod_Global.G_ConString)
            iID = dbData.ARTIKALGRUPE_GetOrCreateBySifraPrefix(sGroupPrefix)

        Catch ex As Exception

        End Try
        Return iID
    End Function

End Module
