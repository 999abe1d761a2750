' Looks up display values and flags in reference tables cached in module-level globals:
' measurement types, terminals, record types and kinds, order, service, occupation and project
' statuses, cost centres, payment types and warehouses. Most lookups first check whether their
' global table is Nothing and, if so, fill it once, either through a modal frm_BASE_DB_Get dialog
' given an enumDBAction or directly through a DAL class built from G_ConString. Later calls reuse
' the cached table, and setting a global back to Nothing makes the next call load it again. Each
' lookup scans rows in order, stops at the first row whose ID column matches, and returns a column
' from that row, or a default (empty string, False, 0 or a blank object) when nothing matches.
' Exceptions are mostly swallowed, so a failed load usually shows up only as that default.
Imports DRATATO
Imports DRATATO.mod_Global
Imports System.Data.SqlClient
Partial Public Module mod_Functions

    ''' <summary>
    ''' VracaNaziv vrste mjerenja
    ''' </summary>
    Function GetMeasurementTypeByID_ID(iID As Integer) As String
        ' Stays empty when no row matches, when the table could not be loaded, or when anything
        ' throws, because the Catch below is empty.
        Dim strAns As String = ""
        Try
            ' Loads G_MJERENJA_VRSTE only on first use. The dialog's error is shown, but the loop
            ' still runs afterwards. If the table is still Nothing, reading Rows throws, the Catch
            ' swallows it, and the function returns an empty string.
            If G_MJERENJA_VRSTE Is Nothing Then
                Dim frm As New frm_BASE_DB_Get
                frm.SetAction(enumDBAction.OLD_MeasurementType_GetAll, Nothing)
                frm.ShowDialog()
                If frm.isOK Then
                Else
                    MessageBox.Show(frm.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
                frm.Dispose()
            End If

            Dim vI As Integer
            For vI = 0 To G_MJERENJA_VRSTE.Rows.Count - 1
                ' Compares the MMT_ID column with iID. The first matching row wins, so a duplicate
                ' ID later in the table is never read.
                If GetValue(G_MJERENJA_VRSTE.Rows(vI), "MMT_ID") = iID Then
                    strAns = GetValue(G_MJERENJA_VRSTE.Rows(vI), "MMT_NAME")
                    Exit For
                End If
            Next

        Catch ex As Exception

        End Try
        Return strAns
    End Function

    ''' <summary>
    ''' Vraca terminal by IP
    ''' </summary>
    Function GetTerminal_BY_IP(sIP As String) As Terminal
        ' A freshly constructed Terminal is returned even when no IP matches. Callers get an
        ' object whose fields were never set from a row, not Nothing.
        Dim terminal As New Terminal
        Try
            Dim vI As Integer

            ' Nothing loads this table here, so G_MEMBERSHIP_TERMINALS must be filled before the
            ' call. If it is Nothing, the exception is swallowed and the blank terminal is
            ' returned.
            For vI = 0 To G_MEMBERSHIP_TERMINALS.Rows.Count - 1
                ' Matches the IP by exact comparison with MT_IP, then copies all seven columns
                ' from that one row into the result.
                If GetValue(G_MEMBERSHIP_TERMINALS.Rows(vI), "MT_IP") = sIP Then
                    terminal.MT_ID = GetValue(G_MEMBERSHIP_TERMINALS.Rows(vI), "MT_ID")
                    terminal.MT_NAZIV = GetValue(G_MEMBERSHIP_TERMINALS.Rows(vI), "MT_NAZIV")
                    terminal.MT_IP = GetValue(G_MEMBERSHIP_TERMINALS.Rows(vI), "MT_IP")
                    terminal.MT_USERNAME = GetValue(G_MEMBERSHIP_TERMINALS.Rows(vI), "MT_USERNAME")
                    terminal.MT_PASSWORD = GetValue(G_MEMBERSHIP_TERMINALS.Rows(vI), "MT_PASSWORD")
                    terminal.MT_IS_ULAZ = GetValue(G_MEMBERSHIP_TERMINALS.Rows(vI), "MT_IS_ULAZ")
                    terminal.MT_IS_IZLAZ = GetValue(G_MEMBERSHIP_TERMINALS.Rows(vI), "MT_IS_IZLAZ")
                    Exit For
                End If
            Next
        Catch ex As Exception

        End Try
        Return terminal
    End Function

    ''' <summary>
    ''' Returns four values through ByRef parameters instead of a return value. When no row matches
    ''' or loading fails, the caller's variables keep whatever values they held before the call.
    ''' </summary>
    Sub GetEvideccijaClassAndFilterID_ByID(ByVal iID As Integer, ByRef iCLAS_ID As Integer, ByRef iFILTER_ID As Integer, ByRef bAskVrstaFirst As Boolean, ByRef iTYPE_ID As Integer)
        Try
            If G_EVIDENCIJE_TIPOVI Is Nothing Then
                Dim frm As New frm_BASE_DB_Get
                frm.SetAction(enumDBAction.Evidencija_type_GetAll, Nothing)
                frm.ShowDialog()
                If frm.isOK Then
                Else
                    MessageBox.Show(frm.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
                frm.Dispose()
            End If

            Dim i As Integer
            For i = 0 To G_EVIDENCIJE_TIPOVI.Rows.Count - 1
                ' Matches on the "ID" column, while iTYPE_ID receives ET_ID from the same row. The
                ' key passed in and the type ID handed back are therefore different columns.
                If GetValue(G_EVIDENCIJE_TIPOVI.Rows(i), "ID") = iID Then
                    iTYPE_ID = GetValue(G_EVIDENCIJE_TIPOVI.Rows(i), "ET_ID")
                    iCLAS_ID = GetValue(G_EVIDENCIJE_TIPOVI.Rows(i), "ET_CLASS_CL")
                    iFILTER_ID = GetValue(G_EVIDENCIJE_TIPOVI.Rows(i), "ET_FILTER_ID")
                    bAskVrstaFirst = GetValue(G_EVIDENCIJE_TIPOVI.Rows(i), "ET_ASK_VRSTA_FIRST")
                    Exit For
                End If
            Next

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Vraca da li je vidljiv period ispitivanja na datom tipu evidencije by TYPE ID
    ''' </summary>
    Function GetEvideccija_PeriodVisible_ByTypeID_ID(iID As Integer) As Boolean
        ' Shares the lazy load of G_EVIDENCIJE_TIPOVI with the sub above, so whichever runs first
        ' loads the table for both.
        Try
            If G_EVIDENCIJE_TIPOVI Is Nothing Then
                Dim frm As New frm_BASE_DB_Get
                frm.SetAction(enumDBAction.Evidencija_type_GetAll, Nothing)
                frm.ShowDialog()
                If frm.isOK Then
                Else
                    MessageBox.Show(frm.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
                frm.Dispose()
            End If

            Dim i As Integer
            For i = 0 To G_EVIDENCIJE_TIPOVI.Rows.Count - 1
                ' Looks the row up by ET_ID and returns its ET_HAVE_PRTIOD_ISPITIVANJA value
                ' directly. When no row matches or anything throws, the function falls through to
                ' return False.
                If GetValue(G_EVIDENCIJE_TIPOVI.Rows(i), "ET_ID") = iID Then
                    Return GetValue(G_EVIDENCIJE_TIPOVI.Rows(i), "ET_HAVE_PRTIOD_ISPITIVANJA")
                End If
            Next
        Catch ex As Exception

        End Try
        Return False
    End Function

    ''' <summary>
    ''' Vraca naziv evidencije vrste by ID
    ''' </summary>
    Function GetEvidecijaVrstaNaziv_ByID(iID As Integer) As String
        Try
            If G_EVIDENCIJE_VRSTE Is Nothing Then
                Dim frm As New frm_BASE_DB_Get
                frm.SetAction(enumDBAction.Evidencija_VRSTA_GetAll, Nothing)
                frm.ShowDialog()
                If frm.isOK Then
                Else
                    MessageBox.Show(frm.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
                frm.Dispose()
            End If

            Dim i As Integer
            For i = 0 To G_EVIDENCIJE_VRSTE.Rows.Count - 1
                If GetValue(G_EVIDENCIJE_VRSTE.Rows(i), "EV_ID") = iID Then
                    ' Returns from inside the loop, so only the first row with a matching EV_ID is
                    ' read. When nothing matches, the result is an empty string.
                    Return GetValue(G_EVIDENCIJE_VRSTE.Rows(i), "EV_NAZIV")
                End If
            Next
        Catch ex As Exception

        End Try
        Return ""
    End Function

    ''' <summary>
    ''' Ucitava rac menagment postavke
    ''' </summary>
    Function Load_RM_Settings() As Boolean
        ' Defaults to False. It becomes True only when the dialog reports isOK, so both a failed
        ' load and a thrown exception leave False.
        Load_RM_Settings = False

        Try
            ' Always runs the load, with no check for a cached value, so each call reloads the
            ' settings.
            Dim frm As New frm_BASE_DB_Get
            frm.SetAction(enumDBAction.RB_Settings_GetLocal, Nothing)
            frm.ShowDialog()
            If frm.isOK Then
                Load_RM_Settings = True
            Else
                MessageBox.Show(frm.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Loads the order statuses directly through DAL_DB_FINANCE, without the dialog, so no error is
    ''' shown here; a failed load ends in the Catch with an empty string.
    ''' </summary>
    Function GetSO_StatusByID(iID As Integer) As String
        Dim ans As String = ""

        Try
            If G_SO_Status Is Nothing Then
                Dim dal As New DAL_DB_FINANCE(G_ConString)
                G_SO_Status = dal.SELLERORDERSTATUS_GetByAll()
            End If

            ' vI is not declared with Dim, so it is declared implicitly by the For statement. Rows
            ' are matched on SOS_ID, and the first match supplies SOS_NAZIV.
            For vI = 0 To G_SO_Status.Rows.Count - 1
                If GetValue(G_SO_Status.Rows(vI), "SOS_ID") = iID Then
                    ans = GetValue(G_SO_Status.Rows(vI), "SOS_NAZIV")
                    Exit For
                End If
            Next
        Catch ex As Exception
            ans = ""
        End Try

        Return ans
    End Function
    Function GetServiceStatusByID(iID As Integer) As String
        Dim ans As String = ""

        Try
            ' Service statuses are fetched directly through DAL_DB_SERVIS and kept in
            ' G_SER_STATUSES for later calls.
            If G_SER_STATUSES Is Nothing Then
                Dim dal As New DAL_DB_SERVIS(G_ConString)

                G_SER_STATUSES = dal.SERVISNINALOZI_STATUS_GetAll()
            End If

            For vI = 0 To G_SER_STATUSES.Rows.Count - 1
                If GetValue(G_SER_STATUSES.Rows(vI), "SNS_ID") = iID Then
                    ans = GetValue(G_SER_STATUSES.Rows(vI), "SNS_NAME")
                    Exit For
                End If
            Next
        Catch ex As Exception
            ans = ""
        End Try

        Return ans
    End Function
    Function GetOcupationNameByID(iID As Integer) As String
        Dim ans As String = ""

        Try
            ' Same lazy-load-then-scan pattern as the status lookups, here over G_OCUPATIONS,
            ' matching OCP_ID and returning OCP_NAME.
            If G_OCUPATIONS Is Nothing Then
                Dim dal As New DAL_DB_BASE_MODUL(G_ConString)

                G_OCUPATIONS = dal.BASE_OCUPATIONS_GetAll
            End If

            For vI = 0 To G_OCUPATIONS.Rows.Count - 1
                If GetValue(G_OCUPATIONS.Rows(vI), "OCP_ID") = iID Then
                    ans = GetValue(G_OCUPATIONS.Rows(vI), "OCP_NAME")
                    Exit For
                End If
            Next
        Catch ex As Exception
            ans = ""
        End Try

        Return ans
    End Function

    Function GetProjectStatusByID(iID As Integer) As String
        Dim ans As String = ""

        Try
            ' G_PRO_LISTS is loaded whole through DAL_DB_PROJECT. PL_ID is matched and PL_NAME
            ' returned, with an empty string when nothing matches.
            If G_PRO_LISTS Is Nothing Then
                Dim dal As New DAL_DB_PROJECT(G_ConString)

                G_PRO_LISTS = dal.PROJECTLISTDATA_GetALL
            End If

            For vI = 0 To G_PRO_LISTS.Rows.Count - 1
                If GetValue(G_PRO_LISTS.Rows(vI), "PL_ID") = iID Then
                    ans = GetValue(G_PRO_LISTS.Rows(vI), "PL_NAME")
                    Exit For
                End If
            Next
        Catch ex As Exception
            ans = ""
        End Try

        Return ans
    End Function
    ''' <summary>
    ''' Runs the SelerOrder_GetAllMontiPayments action through the dialog and returns nothing. Any
    ''' result is left to the dialog, and the only visible outcome here is an error box when isOK is
    ''' False.
    ''' </summary>
    Sub GetAllMontiPayments()
        Dim dalMonri As New DAL_DB_MONRI(G_ConString)

        Try
            Dim frm As New frm_BASE_DB_Get

            frm.SetAction(enumDBAction.SelerOrder_GetAllMontiPayments, Nothing)
            frm.ShowDialog()

            If frm.isOK Then
            Else
                MessageBox.Show(frm.m_bw_ErrMess, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If


            frm.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
    ''' <summary>
    ''' Same pattern as GetAllMontiPayments, here for the FINANCE_KATALOG action. On failure it
    ''' shows the dialog's message with the caption "Info".
    ''' </summary>
    Sub GetFIS_Katalog()
        Dim dalMonri As New DAL_DB_MONRI(G_ConString)

        Try
            Dim frm As New frm_BASE_DB_Get

            frm.SetAction(enumDBAction.FINANCE_KATALOG, Nothing)
            frm.ShowDialog()

            If frm.isOK Then
            Else
                MessageBox.Show(frm.m_bw_ErrMess, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If


            frm.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Behaves the same as GetSO_StatusByID. Both read and fill the shared G_SO_Status cache, so
    ''' either one loads it for the other.
    ''' </summary>
    Function Get_SO_StatusByID(iID As Integer) As String
        Dim ans As String = ""

        Try
            If G_SO_Status Is Nothing Then
                Dim dal As New DAL_DB_FINANCE(G_ConString)
                G_SO_Status = dal.SELLERORDERSTATUS_GetByAll()
            End If
            For vI = 0 To G_SO_Status.Rows.Count - 1
                If GetValue(G_SO_Status.Rows(vI), "SOS_ID") = iID Then
                    ans = GetValue(G_SO_Status.Rows(vI), "SOS_NAZIV")
                    Exit For
                End If
            Next
        Catch ex As Exception
            ans = ""
        End Try

        Return ans
    End Function

    ''' <summary>
    ''' Vraca sifru mjesta troska by ID
    ''' </summary>
    Function GetMjestaTroska_By_ID(iID As Integer) As String
        Dim sAns As String = ""

        Try
            If G_MJESTA_TROSKA Is Nothing Then
                Dim frm As New frm_BASE_DB_Get

                frm.SetAction(enumDBAction.Socijalni_Mjesto_Troska_GetAll, Nothing)
                frm.ShowDialog()

                ' Unlike the lookups above, this one returns the empty string right away when the
                ' load fails, after showing the error and disposing the dialog, instead of letting
                ' the loop throw.
                If Not frm.isOK Then
                    SHOW_EXCEPTION_MESSAGE(frm.m_bw_ErrMess)
                    frm.Dispose()
                    Return sAns
                End If
                frm.Dispose()
            End If

            Dim vI As Integer
            For vI = 0 To G_MJESTA_TROSKA.Rows.Count - 1
                ' Returns MT_NAZIV for the matching MT_ID, even though the summary speaks of a
                ' code.
                If GetValue(G_MJESTA_TROSKA.Rows(vI), "MT_ID") = iID Then
                    sAns = GetValue(G_MJESTA_TROSKA.Rows(vI), "MT_NAZIV")
                    Exit For
                End If
            Next

        Catch ex As Exception

        End Try
        Return sAns
    End Function

    ''' <summary>
    ''' Vraca string za fiskalizaciju iz PAYMENT type tabele
    ''' </summary>
    Function GetFiskalPayFromNacinPlacanjaID(ByVal iID As Integer) As String
        Dim sAns As String = ""

        Try
            ' No isOK check follows this dialog, so a failed load shows no message. The loop then
            ' throws on a Nothing table and the empty Catch returns an empty string.
            If G_PAYMENT_TYPES Is Nothing Then
                Dim frm As New DRATATO.frm_BASE_DB_Get

                frm.SetAction(enumDBAction.SO_PaymentType_GetAll, Nothing)
                frm.ShowDialog()
                frm.Dispose()
            End If

            Dim vI As Integer
            For vI = 0 To G_PAYMENT_TYPES.Rows.Count - 1
                ' The match is on PAY_ID, and the returned value comes from the PTF_OZNAKA column
                ' of the same row.
                If GetValue(G_PAYMENT_TYPES.Rows(vI), "PAY_ID") = iID Then
                    sAns = GetValue(G_PAYMENT_TYPES.Rows(vI), "PTF_OZNAKA")
                    Exit For
                End If
            Next

        Catch ex As Exception

        End Try
        Return sAns
    End Function

    ''' <summary>
    ''' Setuje podatke u filter na default skladiste ili prvo skladiste
    ''' </summary>
    Sub SetDefaultSkladisteToFilter(ByRef oFilter As BASE_FILTER)
        Try
            ' Ensures G_RM_POSTAVKE exists before the Else branch below reads its default
            ' warehouse fields.
            If G_RM_POSTAVKE Is Nothing Then
                Call Load_Postavke_RM()
            End If

            ' A positive local default takes priority. Its name comes from
            ' GetSkladisteName_BySklad_ID, which may load G_SKLADISTA through the dialog, so the
            ' DAL load further down then finds it already set.
            If G_Postavke_LOCAL.RM_DEFAULT_SKLADISTE_ID > 0 Then
                oFilter.SKLADISTE_ID = G_Postavke_LOCAL.RM_DEFAULT_SKLADISTE_ID
                oFilter.SKLADISTE = GetSkladisteName_BySklad_ID(G_Postavke_LOCAL.RM_DEFAULT_SKLADISTE_ID)
            Else
                ' With no local default (zero or less), the filter falls back to the
                ' goods-warehouse defaults stored in G_RM_POSTAVKE.
                oFilter.SKLADISTE_ID = G_RM_POSTAVKE.DEFAULT_SKL_ID_ROBNO
                oFilter.SKLADISTE = G_RM_POSTAVKE.DEFAULT_SKL_ROBNO
            End If

            If G_SKLADISTA Is Nothing Then
                Dim dalFin As New DAL_DB_SKLADISTA(G_ConString)

                G_SKLADISTA = dalFin.MAT_SKLADISTE_GetAll
            End If

            ' When exactly one warehouse exists, it overrides whatever was chosen above. For
            ' example, with a local default of 7 but a single warehouse row of SKL_ID 3, the
            ' filter ends with 3 and that row's name. An exception thrown partway leaves the
            ' filter only partly set.
            If G_SKLADISTA.Rows.Count = 1 Then
                oFilter.SKLADISTE = GetValue(G_SKLADISTA.Rows(0), "SKL_NAME")
                oFilter.SKLADISTE_ID = GetValue(G_SKLADISTA.Rows(0), "SKL_ID")
            End If
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Vraca true false da li je skladiste prolazno ili ne
    ''' </summary>
    Function IsSkladisteProlazno_BySklad_ID(iSklID As Integer) As Boolean
        ' Defaults to False, which is also the result when the ID is not found, the load fails, or
        ' an exception is swallowed.
        IsSkladisteProlazno_BySklad_ID = False

        Try
            ' All four warehouse lookups share this lazy load of G_SKLADISTA through
            ' Socijalni_Skladiste_GetAll. If the load fails, the error is shown and the function
            ' exits with its default.
            If G_SKLADISTA Is Nothing Then
                Dim frm As New frm_BASE_DB_Get

                frm.SetAction(enumDBAction.Socijalni_Skladiste_GetAll, Nothing)
                frm.ShowDialog()

                If Not frm.isOK Then
                    SHOW_EXCEPTION_MESSAGE(frm.m_bw_ErrMess)
                    frm.Dispose()
                    Exit Function
                End If
                frm.Dispose()
            End If

            Dim vI As Integer
            For vI = 0 To G_SKLADISTA.Rows.Count - 1
                If GetValue(G_SKLADISTA.Rows(vI), "SKL_ID") = iSklID Then
                    IsSkladisteProlazno_BySklad_ID = GetValue(G_SKLADISTA.Rows(vI), "SKL_IS_PROLAZNO")
                    Exit For
                End If
            Next

        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Vraca true ili false da li je skladiste autotransfer
    ''' </summary>
    Function IsSkladisteAutotransfer_BySklad_ID(iSklID As Integer) As Boolean
        IsSkladisteAutotransfer_BySklad_ID = False

        Try
            If G_SKLADISTA Is Nothing Then
                Dim frm As New frm_BASE_DB_Get

                frm.SetAction(enumDBAction.Socijalni_Skladiste_GetAll, Nothing)
                frm.ShowDialog()

                If Not frm.isOK Then
                    SHOW_EXCEPTION_MESSAGE(frm.m_bw_ErrMess)
                    frm.Dispose()
                    Exit Function
                End If
                frm.Dispose()
            End If

            Dim vI As Integer
            For vI = 0 To G_SKLADISTA.Rows.Count - 1
                If GetValue(G_SKLADISTA.Rows(vI), "SKL_ID") = iSklID Then
                    ' Copies SKL_AUTO_TRANSFER from the first row whose SKL_ID matches.
                    IsSkladisteAutotransfer_BySklad_ID = GetValue(G_SKLADISTA.Rows(vI), "SKL_AUTO_TRANSFER")
                    Exit For
                End If
            Next

        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Vraca naziv skladista by ID
    ''' </summary>
    Function GetSkladisteName_BySklad_ID(iSklID As Integer) As String
        ' Returns an empty string for an unknown ID, a failed load, or a swallowed exception.
        ' SetDefaultSkladisteToFilter relies on this function for the default warehouse's name.
        GetSkladisteName_BySklad_ID = ""

        Try
            If G_SKLADISTA Is Nothing Then
                Dim frm As New frm_BASE_DB_Get

                frm.SetAction(enumDBAction.Socijalni_Skladiste_GetAll, Nothing)
                frm.ShowDialog()

                If Not frm.isOK Then
                    SHOW_EXCEPTION_MESSAGE(frm.m_bw_ErrMess)
                    frm.Dispose()
                    Exit Function
                End If
                frm.Dispose()
            End If

            Dim vI As Integer
            For vI = 0 To G_SKLADISTA.Rows.Count - 1
                If GetValue(G_SKLADISTA.Rows(vI), "SKL_ID") = iSklID Then
                    GetSkladisteName_BySklad_ID = GetValue(G_SKLADISTA.Rows(vI), "SKL_NAME")
                    Exit For
                End If
            Next

        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Maps a warehouse's flags to an integer code. Any path that does not return explicitly (no
    ''' match, no flag set, failed load or exception) gives the Integer default of 0.
    ''' </summary>
    Public Function GetSkladisteTypeBySklad_ID(ByVal iSklID As Integer) As Integer
        Try
            If G_SKLADISTA Is Nothing Then
                Dim frm As New frm_BASE_DB_Get

                frm.SetAction(enumDBAction.Socijalni_Skladiste_GetAll, Nothing)
                frm.ShowDialog()

                If Not frm.isOK Then
                    SHOW_EXCEPTION_MESSAGE(frm.m_bw_ErrMess)
                    frm.Dispose()
                    Exit Function
                End If
                frm.Dispose()
            End If

            Dim vI As Integer
            For vI = 0 To G_SKLADISTA.Rows.Count - 1
                If GetValue(G_SKLADISTA.Rows(vI), "SKL_ID") = iSklID Then
                    ' The flags are tested in a fixed order, and the first true one wins. A row
                    ' with both SKL_IS_MALOPRODAJA and SKL_IS_ROBNO set returns 2, never 1.
                    If GetValue(G_SKLADISTA.Rows(vI), "SKL_IS_MALOPRODAJA") Then
                        Return 2
                    ElseIf GetValue(G_SKLADISTA.Rows(vI), "SKL_IS_ROBNO") Then
                        Return 1
                    ElseIf GetValue(G_SKLADISTA.Rows(vI), "SKL_IS_MATERIJALNO") Then
                        Return 5
                    End If
                    ' Reached only when the matching row has none of the three flags set, which
                    ' ends the scan with a result of 0.
                    Exit For
                End If
            Next

        Catch ex As Exception

        End Try
    End Function

End Module
