' Opens the editor forms for new and existing RM documents, service work orders (SER_Nalog),
' FIS_PoslovniProstor, FIS_NaplatniUredjaj, FIN_ReceptPomagalo and MP_ZPC records. It also answers
' lookups on the shared tables G_SKLADISTA and G_SKLADISNI_DOKUMENTI. The New and Show functions
' prime an editor with SetMode(3) for a new record or LoadData for an existing one, show it
' modally, take its ISChanged flag (or the saved order's ID) as the result, and dispose it.
' Lookups first run a frm_BASE_DB_Get dialog with an action code while their table is Nothing,
' then scan the rows; other action codes fetch single records. The shared settings G_RM_POSTAVKE
' come from Load_Postavke_RM, which NewSkladisniDokument calls on demand and Load_Postavke_FINANCE
' calls after its config initializers. Some entry points show errors through
' SHOW_EXCEPTION_MESSAGE and others swallow them, leaving the function's default result.
Imports System
Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic.FileIO
Imports constants = ELTAREN.DRATATO.mod_Constants
Imports mod_general = ELTAREN.DRATATO.mod_Global
Imports mod_functions_general = ELTAREN.DRATATO.mod_Functions
Imports ELTAREN.DRATATO
Imports ELTAREN.DRATATO.DAL_BONITET_POVRATNICA
Imports ELTAREN.DRATATO.DAL_BONITET_OTPREMNICA
Imports ELTAREN.DRATATO.mod_Function_IZVJESTAJ
Imports ELTAREN.DRATATO.mod_PRINT_PREVIEW
Imports ELTAREN.DRATATO.mod_Optometrija
Imports ELTAREN.DRATATO.DAL_TEMP

Partial Module mod_Functions

    ''' <summary>
    ''' Returns the SKL_IS_MALOPRODAJA flag of the G_SKLADISTA row whose SKL_ID equals iSklID. It
    ''' returns False when no row matches, when the action 611 load reports failure (after showing
    ''' its error), or on any exception, since the Catch is empty and the result is never set.
    ''' </summary>
    Function IsSkladisteMaloprodaja_BySklad_ID(iSklID As Integer) As Boolean
        Try
            ' The loader dialog runs only while the shared table is Nothing; once the table is
            ' set, later calls go straight to the scan.
            If (mod_Global_FIN.G_SKLADISTA Is Nothing) Then
                Dim frm_get = New frm_BASE_DB_Get
                frm_get.SetAction(611, Nothing)
                frm_get.ShowDialog()
                If frm_get.isOK = False Then
                    Mod_Main.SHOW_EXCEPTION_MESSAGE(frm_get.m_bw_ErrMess)
                    frm_get.Dispose()
                    Exit Function
                End If
                frm_get.Dispose()
            End If

            Dim i As Integer
            ' The linear scan stops at the first matching SKL_ID, so if IDs were duplicated the
            ' earliest row would win.
            For i = 0 To G_SKLADISTA.Rows.Count - 1
                If GetValue(G_SKLADISTA.Rows(i), "SKL_ID") = iSklID Then
                    IsSkladisteMaloprodaja_BySklad_ID = GetValue(G_SKLADISTA.Rows(i), "SKL_IS_MALOPRODAJA")
                    Exit Function
                End If
            Next

        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Same lookup as IsSkladisteMaloprodaja_BySklad_ID, including the action 611 load and the
    ''' False result on a miss or error, but it returns SKL_IS_MATERIJALNO.
    ''' </summary>
    Function IsSkladisteMaterijalno_BySklad_ID(iSklID As Integer) As Boolean
        Try
            If (mod_Global_FIN.G_SKLADISTA Is Nothing) Then
                Dim frm_get = New frm_BASE_DB_Get
                frm_get.SetAction(611, Nothing)
                frm_get.ShowDialog()
                If frm_get.isOK = False Then
                    Mod_Main.SHOW_EXCEPTION_MESSAGE(frm_get.m_bw_ErrMess)
                    frm_get.Dispose()
                    Exit Function
                End If
                frm_get.Dispose()
            End If

            Dim i As Integer
            For i = 0 To G_SKLADISTA.Rows.Count - 1
                If GetValue(G_SKLADISTA.Rows(i), "SKL_ID") = iSklID Then
                    IsSkladisteMaterijalno_BySklad_ID = GetValue(G_SKLADISTA.Rows(i), "SKL_IS_MATERIJALNO")
                    Exit Function
                End If
            Next

        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Creates a service work order through one of four editor forms and returns the new order's
    ''' ID. It returns 0 when the year is closed, the user picks Odustani, nothing is saved, or an
    ''' exception is shown. The form is chosen from OptionChosed, the local SER_NALOG_TYPE_INDEX and
    ''' the DB flags SER_HAVE_OPERACIJE and SER_MODULE_OPTOMETRIJA; the optional source objects
    ''' prefill it.
    ''' </summary>
    Function NewServisniNalog(Optional ByVal oSO As FIN_SellerOrder = Nothing, Optional ByVal oOffer As FIN_Offer = Nothing, Optional ByVal oNalog As SER_Nalog = Nothing, Optional ByVal iTip As Integer = 0, Optional ByVal oSOA As FIN_SellerOrderArticalItem = Nothing) As Integer
        NewServisniNalog = 0
        Try
            ' A closed year blocks creation before any form is built, so the result stays 0.
            If (mod_Global.G_Postavke_DB.SYS_YEAR_CLOSED) Then
                MessageBox.Show(modPUB_ADMINISTRATE_DOCUMENT_FORBDEN, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function
            End If

            Dim frm2 As New frm_BASE_ChoseFORM(True)
            ' The chooser is offered only when SER_NALOG_TYPE_INDEX is 0 or 1 and operacije are
            ' enabled. In that case iTip 4 preselects option 1 and iTip 2 preselects option 2,
            ' jumping past the dialog; other iTip values show it. With any other type index, iTip
            ' is ignored.
            If (G_Postavke_LOCAL.SER_NALOG_TYPE_INDEX = 1 Or G_Postavke_LOCAL.SER_NALOG_TYPE_INDEX = 0) And G_Postavke_DB.SER_HAVE_OPERACIJE Then
                If iTip = 4 Then
                    frm2.OptionChosed = 1
                    GoTo ovdje
                End If
                If iTip = 2 Then
                    frm2.OptionChosed = 2
                    GoTo ovdje
                End If
                frm2.ADD_OPTION(1, "Radni nalog - proizvodnja", 0)
                frm2.ADD_OPTION(2, "Radni nalog - servis", 0)
                frm2.ADD_OPTION(3, "Odustani", 0)
                ' Option 3 returns 0. If the dialog is not closed with OK, the code goes on with
                ' whatever OptionChosed then holds.
                If frm2.ShowDialog = Windows.Forms.DialogResult.OK Then
                    If (frm2.OptionChosed = 3) Then Exit Function
                End If
            Else
                ' Without the chooser, enabled operacije force option 1; otherwise option 2 is
                ' used.
                If G_Postavke_DB.SER_HAVE_OPERACIJE Then
                    frm2.OptionChosed = 1
                Else
                    frm2.OptionChosed = 2
                End If
            End If
ovdje:
            ' Option 2 is resolved in order: type index 0 gives the BASE form, 1 the AUTO form,
            ' and only for other indexes does SER_MODULE_OPTOMETRIJA give the OPTOMETRIJA form.
            ' Example: index 2 with operacije off and optometrija on gets option 2 from the Else
            ' above and falls through to the third test. If none hold, nothing opens and 0 is
            ' returned.
            If (frm2.OptionChosed = 2 And G_Postavke_LOCAL.SER_NALOG_TYPE_INDEX = 0) Then


                Dim frm As New frm_SER_ServisniNalog_BASE
                ' The BASE and AUTO forms are prefilled only from oOffer; oSO, oNalog and oSOA are
                ' not used for them.
                If oOffer IsNot Nothing Then
                    frm.LoadOfferArticles(oOffer)
                Else
                    frm.SetMode(3)
                End If
                frm.ShowDialog()
                ' The result is the ID in the form's m_Nalog after a save; an unchanged form
                ' leaves 0.
                If frm.ISChanged Then NewServisniNalog = frm.m_Nalog.ID
                frm.Dispose()
            ElseIf (frm2.OptionChosed = 2 And G_Postavke_LOCAL.SER_NALOG_TYPE_INDEX = 1) Then 'auto
                Dim frm As New frm_SER_ServisniNalog_AUTO
                If oOffer IsNot Nothing Then
                    frm.LoadOfferArticles(oOffer)
                Else
                    frm.SetMode(3)
                End If

                frm.ShowDialog()
                If frm.ISChanged Then NewServisniNalog = frm.m_Nalog.ID
                frm.Dispose()
            ElseIf (frm2.OptionChosed = 2 And G_Postavke_DB.SER_MODULE_OPTOMETRIJA) Then 'optometrija

                Dim frm As New frm_SER_ServisniNalog_OPTOMETRIJA
                ' The OPTOMETRIJA form takes only the seller order and its item; oOffer is not
                ' used here.
                If oSO IsNot Nothing Then
                    frm.LoadSO(oSO, oSOA)
                End If

                frm.ShowDialog()
                If frm.ISChanged Then NewServisniNalog = frm.m_Nalog.ID
                frm.Dispose()
            End If

            ' This test sits outside the option 2 chain. The operacije form is prefilled from the
            ' first source present, in the order oOffer, oSO, oNalog (loaded as parent order).
            ' With no source it opens empty in mode 3.
            If (frm2.OptionChosed = 1) Then 'operacije

                Dim frm As New frm_SER_ServisniNalog_OPERACIJE
                If oOffer IsNot Nothing Then
                    frm.LoadOfferArticles(oOffer)
                ElseIf oSO IsNot Nothing Then
                    frm.LoadSO(oSO, oSOA)
                ElseIf oNalog IsNot Nothing Then
                    frm.LoadRN_PARENT(oNalog)
                Else
                    frm.SetMode(3)
                End If

                frm.ShowDialog()
                If frm.ISChanged Then NewServisniNalog = frm.m_Nalog.ID
                frm.Dispose()
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Opens the editor for a new RM document of type iTip and returns True only if the user saved
    ''' it. The iTip codes match the DOCUMENT_ID values in Show_RM_DocumentDetail; 8, 9 and any
    ''' unlisted code fall through the Select and return False. Each form starts in mode 3 on
    ''' iSkladisteID and is then prefilled from whichever of oSO, oBill, oSn and oWO its case uses;
    ''' later SetSkladiste calls replace the starting one.
    ''' </summary>
    Function NewSkladisniDokument(iTip As Integer, oSO As FIN_SellerOrder, oBill As FIN_Bill, oSn As SER_Nalog, iSkladisteID As Integer, Optional oWO As WO_WorkOrder = Nothing) As Boolean
        NewSkladisniDokument = False
        Try
            ' G_RM_POSTAVKE is read in cases 7 and 10, so it is created here first if still
            ' Nothing. Zero or negative types open nothing.
            If (G_RM_POSTAVKE Is Nothing) Then Call Load_Postavke_RM()
            If (iTip <= 0) Then Exit Function
            Select Case iTip
                Case 7
                    ' The second SetSkladiste argument picks which of the form's two warehouse
                    ' settings is set. The True one is filled from iSkladisteID first and may be
                    ' replaced below.
                    Dim frm As New frm_RM_MEDUSKLADISNICA_ORIG
                    frm.SetMode(3)
                    frm.SetSkladiste(iSkladisteID, True)

                    If oSn IsNot Nothing Then
                        ' For a nalog of TIP_ID 4 the operacije articles are loaded, and both
                        ' warehouses come from the nalog when SNV_SKLAD_ID_TRANZIT_PROIZVODNJA is
                        ' positive; otherwise they fall back to DEFAULT_SKL_ID_ROBNO and
                        ' SER_SKLADISTE_ID. Example: transit 12 with repro 5 gives SetSkladiste(5,
                        ' True) and SetSkladiste(12, False); transit 0 ignores the repro value.
                        ' Other nalogs load their articles and keep the starting warehouse.
                        If (oSn.TIP_ID = 4) Then
                            frm.LoadSN_OperacijeArticles(oSn)
                            If (oSn.SNV_SKLAD_ID_TRANZIT_PROIZVODNJA > 0) Then
                                frm.SetSkladiste(oSn.SNV_SKLAD_ID_REPRO_MATERIAL, True)
                                frm.SetSkladiste(oSn.SNV_SKLAD_ID_TRANZIT_PROIZVODNJA, False)
                            Else
                                frm.SetSkladiste(G_RM_POSTAVKE.DEFAULT_SKL_ID_ROBNO, True)
                                frm.SetSkladiste(G_Postavke_DB.SER_SKLADISTE_ID, False)
                            End If

                        Else
                            frm.LoadSN_Articles(oSn)
                        End If
                    End If
                    ' The seller order is attached with SetSO after any nalog articles, not loaded
                    ' as an article source.
                    If oSO IsNot Nothing Then frm.SetSO(oSO)

                    frm.ShowDialog()
                    If frm.ISChanged Then NewSkladisniDokument = True
                    frm.Dispose()

                Case 6
                    Dim frm As New frm_RM_POCETNO_STANJE
                    frm.SetMode(3)
                    frm.SetSkladiste(iSkladisteID)
                    frm.ShowDialog()
                    If frm.ISChanged Then NewSkladisniDokument = True
                    frm.Dispose()

                Case 1

                    ' With RM_PRIMKA_VALUTNA on, a chooser picks the ORIG or VALUTA form. Option
                    ' 3, or closing the chooser without OK, opens nothing and returns False.
                    If G_Postavke_LOCAL.RM_PRIMKA_VALUTNA Then
                        Dim frm2 As New frm_BASE_ChoseFORM(True)
                        frm2.ADD_OPTION(1, "Primka - kalkulacija", 0)
                        frm2.ADD_OPTION(2, "Primka - kalkulacija - VALUTNA", 0)
                        frm2.ADD_OPTION(3, "Odustani", 0)
                        If frm2.ShowDialog = Windows.Forms.DialogResult.OK Then
                            If (frm2.OptionChosed = 1) Then
                                Dim frm As New frm_RM_PRIMKA_ORIG
                                frm.SetMode(3)
                                frm.SetSkladiste(iSkladisteID)
                                If oSO IsNot Nothing Then frm.LoadSO_Articles(oSO)
                                ' Both branches load the nalog articles the same way. With
                                ' operacije on, a positive SNV_SKLAD_ID_GOTOVI_PROIZVODI also
                                ' replaces the starting warehouse.
                                If oSn IsNot Nothing Then
                                    If (G_Postavke_DB.SER_HAVE_OPERACIJE) Then
                                        frm.LoadSN_Articles(oSn, False)
                                        If oSn.SNV_SKLAD_ID_GOTOVI_PROIZVODI > 0 Then frm.SetSkladiste(oSn.SNV_SKLAD_ID_GOTOVI_PROIZVODI)
                                    Else
                                        frm.LoadSN_Articles(oSn, False)
                                    End If

                                End If
                                frm.ShowDialog()
                                If frm.ISChanged Then NewSkladisniDokument = True
                                frm.Dispose()
                            ElseIf frm2.OptionChosed = 2 Then
                                ' The VALUTA form takes only seller order articles; oSn is not
                                ' loaded here.
                                Dim frm As New frm_RM_PRIMKA_VALUTA
                                frm.SetMode(3)
                                frm.SetSkladiste(iSkladisteID)
                                If oSO IsNot Nothing Then frm.LoadSO_Articles(oSO)

                                frm.ShowDialog()
                                If frm.ISChanged Then NewSkladisniDokument = True
                                frm.Dispose()
                            End If

                        End If
                    Else
                        ' Same prefill as option 1 of the chooser above, used when
                        ' RM_PRIMKA_VALUTNA is off.
                        Dim frm As New frm_RM_PRIMKA_ORIG
                        frm.SetMode(3)
                        frm.SetSkladiste(iSkladisteID)
                        If oSO IsNot Nothing Then frm.LoadSO_Articles(oSO)
                        If oSn IsNot Nothing Then
                            If (G_Postavke_DB.SER_HAVE_OPERACIJE) Then
                                frm.LoadSN_Articles(oSn, False)
                                If oSn.SNV_SKLAD_ID_GOTOVI_PROIZVODI > 0 Then frm.SetSkladiste(oSn.SNV_SKLAD_ID_GOTOVI_PROIZVODI)

                            Else
                                frm.LoadSN_Articles(oSn, False)
                            End If

                        End If
                        frm.ShowDialog()
                        If frm.ISChanged Then NewSkladisniDokument = True
                        frm.Dispose()
                    End If

                Case 2
                    Dim frm As New frm_RM_IZDATNICA_ORIG
                    frm.SetMode(3)
                    frm.SetSkladiste(iSkladisteID)

                    If oSn IsNot Nothing Then
                        ' For an operacije nalog of TIP_ID 4 the warehouse is chosen by priority:
                        ' transit if positive, else repro material if positive, else
                        ' SER_SKLADISTE_ID. Example: transit 0 and repro 7 select 7.
                        If (G_Postavke_DB.SER_HAVE_OPERACIJE And oSn.TIP_ID = 4) Then
                            frm.LoadSN_OperacijeArticles(oSn)
                            If oSn.SNV_SKLAD_ID_TRANZIT_PROIZVODNJA > 0 Then
                                frm.SetSkladiste(oSn.SNV_SKLAD_ID_TRANZIT_PROIZVODNJA)
                            ElseIf oSn.SNV_SKLAD_ID_REPRO_MATERIAL > 0 Then
                                frm.SetSkladiste(oSn.SNV_SKLAD_ID_REPRO_MATERIAL)
                            Else
                                frm.SetSkladiste(G_Postavke_DB.SER_SKLADISTE_ID)
                            End If

                            ' A nonzero SNV_MT_ID is copied into the header's MJESTO_TROSKA_ID,
                            ' together with its name from GetMjestaTroska_By_ID, and
                            ' lblMjestoTroska is set to that name.
                            If (oSn.SNV_MT_ID <> 0) Then
                                frm.m_DODUMENT.MJESTO_TROSKA_ID = oSn.SNV_MT_ID
                                frm.m_DODUMENT.MJESTO_TROSKA_NAZIV = GetMjestaTroska_By_ID(oSn.SNV_MT_ID)
                                frm.lblMjestoTroska.Text = frm.m_DODUMENT.MJESTO_TROSKA_NAZIV
                            End If

                        Else
                            frm.LoadSN_Articles(oSn)
                        End If

                    End If
                    ' Seller order and WO_WorkOrder articles are loaded after any nalog articles,
                    ' so several sources can feed one document.
                    If oSO IsNot Nothing Then frm.LoadSO_Articles(oSO)
                    If oWO IsNot Nothing Then frm.Load_WO(oWO)

                    frm.ShowDialog()
                    If frm.ISChanged Then NewSkladisniDokument = True
                    frm.Dispose()

                Case 3

                    Dim frm As New frm_RM_OTPREMNICA
                    frm.SetMode(3)
                    frm.SetSkladiste(iSkladisteID)
                    If oSO IsNot Nothing Then frm.LoadSO_Articles(oSO)
                    ' Articles from oSO, oBill and oSn are loaded in that order, each only if
                    ' present.
                    If oBill IsNot Nothing Then frm.Load_Bill_Articles(oBill)

                    If oSn IsNot Nothing Then
                        frm.LoadSN_Articles(oSn)
                        ' Unlike case 1, the warehouse here is taken from
                        ' SNV_SKLAD_ID_GOTOVI_PROIZVODI without a positive check.
                        frm.SetSkladiste(oSn.SNV_SKLAD_ID_GOTOVI_PROIZVODI)
                    End If
                    frm.ShowDialog()
                    If frm.ISChanged Then NewSkladisniDokument = True
                    frm.Dispose()

                Case 5
                    Dim frm As New frm_RM_POVRAT_DOBAVLJACU
                    frm.SetMode(3)
                    frm.SetSkladiste(iSkladisteID)
                    If oSO IsNot Nothing Then frm.SetSO(oSO)

                    frm.ShowDialog()
                    If frm.ISChanged Then NewSkladisniDokument = True
                    frm.Dispose()

                Case 4

                    Dim frm As New frm_RM_POVRAT_KUPCA
                    frm.SetMode(3)
                    frm.SetSkladiste(iSkladisteID)
                    ' With a seller order, a chooser picks the load mode: 0 for the order's lines,
                    ' 1 for all goods shipped but not yet billed. Its top-right corner is placed
                    ' at the mouse pointer. Closing it without OK still opens the editor, but
                    ' without order articles.
                    If oSO IsNot Nothing Then
                        Dim frm2 As New frm_BASE_ChoseFORM(True)
                        frm2.StartPosition = FormStartPosition.Manual
                        frm2.Location = New System.Drawing.Point(Cursor.Position.X - frm2.Width, Cursor.Position.Y)
                        frm2.ADD_OPTION(1, "Povrat stavki iz naloga", 0)
                        frm2.ADD_OPTION(2, "Povrat sve otpremljene, a nefakturirane robe iz naloga", 0)
                        If frm2.ShowDialog = Windows.Forms.DialogResult.OK Then
                            If (frm2.OptionChosed = 1) Then
                                frm.LoadSO_Articles(oSO, 0)
                            ElseIf (frm2.OptionChosed = 2) Then
                                frm.LoadSO_Articles(oSO, 1)
                            End If
                        End If
                        frm2.Dispose()
                    End If

                    If oBill IsNot Nothing Then frm.Load_Bill_Articles(oBill)
                    frm.ShowDialog()
                    If frm.ISChanged Then NewSkladisniDokument = True
                    frm.Dispose()

                Case 10
                    Dim frm As New frm_RM_ODJAVA_KOMISIJE
                    frm.SetMode(3)
                    ' A positive SER_SKLAD_ID_KOMISIJA overrides iSkladisteID.
                    If (G_RM_POSTAVKE.SER_SKLAD_ID_KOMISIJA > 0) Then frm.SetSkladiste(G_RM_POSTAVKE.SER_SKLAD_ID_KOMISIJA) Else frm.SetSkladiste(iSkladisteID)
                    If oSO IsNot Nothing Then frm.SetSO(oSO)
                    frm.ShowDialog()
                    If frm.ISChanged Then NewSkladisniDokument = True
                    frm.Dispose()

                Case 11
                    Dim frm As New frm_RM_ZAMJENA_ARTIKALA
                    frm.SetMode(3)
                    frm.SetSkladiste(iSkladisteID)

                    ' Articles come from oSn, oSO and oWO in that order, and any of them may be
                    ' absent.
                    If oSn IsNot Nothing Then
                        frm.LoadSN_Articles(oSn)
                    End If
                    If oSO IsNot Nothing Then frm.LoadSO_Articles(oSO)
                    If oWO IsNot Nothing Then frm.Load_WO(oWO)

                    frm.ShowDialog()
                    If frm.ISChanged Then NewSkladisniDokument = True
                    frm.Dispose()
            End Select

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Loads the record with ID iID through frm_BASE_DB_Get action 201, opens it in
    ''' frm_FIS_PoslovniProstor, and returns True if the user changed it. Non-positive IDs return
    ''' False without a query. A failed load shows the dialog's error message.
    ''' </summary>
    Function ShowPoslovniProstor(iID As Integer) As Boolean
        ShowPoslovniProstor = False
        If (iID <= 0) Then Exit Function
        Try
            Dim frm_get = New frm_BASE_DB_Get
            frm_get.SetAction(201, iID)
            frm_get.ShowDialog()

            If frm_get.isOK Then
                Dim oObj As FIS_PoslovniProstor = CType(frm_get.ResObj, FIS_PoslovniProstor)
                Dim frm As New frm_FIS_PoslovniProstor
                frm.LoadData(oObj)
                frm.ShowDialog()
                If (frm.ISChanged) Then ShowPoslovniProstor = True
                frm.Dispose()
            Else
                MessageBox.Show(frm_get.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            frm_get.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Opens frm_FIS_NaplatniUredjaj for a FIS_NaplatniUredjaj built from iID and returns whether
    ''' it changed. The Integer condition converts to Boolean, so any nonzero ID, negative included,
    ''' opens the form and 0 does nothing. Exceptions are swallowed and give False.
    ''' </summary>
    Function ShowNaplatniUredjaj(iID As Integer) As Boolean
        ShowNaplatniUredjaj = False
        Try
            If (iID) Then
                Dim oObj As New FIS_NaplatniUredjaj(iID)
                Dim frm As New frm_FIS_NaplatniUredjaj
                frm.LoadData(oObj)
                frm.ShowDialog()
                If frm.ISChanged Then ShowNaplatniUredjaj = True
                frm.Dispose()
            End If
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Same pattern as ShowNaplatniUredjaj, for FIN_ReceptPomagalo and frm_Recept_Pomagalo: nonzero
    ''' IDs open the form, 0 returns False, and errors are swallowed.
    ''' </summary>
    Function ShowPomagalo(iID As Integer) As Boolean
        ShowPomagalo = False
        Try
            If (iID) Then
                Dim oObj As New FIN_ReceptPomagalo(iID)
                Dim frm As New frm_Recept_Pomagalo
                frm.LoadData(oObj)
                frm.ShowDialog()
                If frm.ISChanged Then ShowPomagalo = True
                frm.Dispose()
            End If
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Replaces the shared G_RM_POSTAVKE with a newly constructed RM_Postavke. Any exception ends
    ''' in the empty outer Catch, so G_RM_POSTAVKE keeps its previous value, possibly Nothing, and
    ''' callers such as NewSkladisniDokument then see that old value.
    ''' </summary>
    Sub Load_Postavke_RM()
        Try
            Dim db = New DAL_DB_SKL_POSTAVKE(mod_Global.G_ConString)
            Try
                Dim oRM As New RM_Postavke
                G_RM_POSTAVKE = oRM
            Catch ex As Exception
                Throw New Exception(ex.Message, ex.InnerException)
            End Try

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Runs the configuration initializers and then Load_Postavke_RM when varConfig_FISKALIZACIJA
    ''' is Nothing or bForseLoad is True; otherwise it does nothing. The steps run in the fixed
    ''' order shown. An exception in one step silently skips every later step, including
    ''' Load_Postavke_RM, which comes last.
    ''' </summary>
    Sub Load_Postavke_FINANCE(Optional bForseLoad As Boolean = False)
        Try
            If (varConfig_FISKALIZACIJA Is Nothing Or bForseLoad) Then
                Init_Config_CERTIFIKAT()
                Init_Config_GetCertificate()
                Init_Config_Fiskalizacija()
                Init_Config_BARCODE_SCANNER()
                Init_Config_IZGLED_RACUNA()

                Init_Config_POS_printer_MAIN()
                Init_Config_Maloprodaja()

                Call Load_Postavke_RM()
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Returns the SD_NAZIV of the G_SKLADISNI_DOKUMENTI row whose SD_ID equals iDocumentTip_ID,
    ''' loading the table with action 602 while it is Nothing. No match gives an empty string. A
    ''' failed load shows its error and continues; if the table is then still Nothing, the scan
    ''' raises and the Catch returns the empty string.
    ''' </summary>
    Function GetDocumentNameByID(iDocumentTip_ID As Integer) As String
        GetDocumentNameByID = ""
        Try
            If (G_SKLADISNI_DOKUMENTI Is Nothing) Then
                Dim frm_get = New frm_BASE_DB_Get
                frm_get.SetAction(602, Nothing)
                frm_get.ShowDialog()
                If frm_get.isOK = False Then
                    MessageBox.Show(frm_get.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
                frm_get.Dispose()
            End If
            Dim i As Integer
            For i = 0 To G_SKLADISNI_DOKUMENTI.Rows.Count - 1
                If GetValue(G_SKLADISNI_DOKUMENTI.Rows(i), "SD_ID") = iDocumentTip_ID Then
                    GetDocumentNameByID = GetValue(G_SKLADISNI_DOKUMENTI.Rows(i), "SD_NAZIV")
                    Exit Function
                End If
            Next
        Catch ex As Exception
            GetDocumentNameByID = ""
        End Try
    End Function
    ''' <summary>
    ''' Checks that every non-deleted line of oDocument.dtImputStavke has the quantity sign its
    ''' document type demands, as given by SD_KOL_POZITIVE. It returns True for a document with no
    ''' lines, and False at the first line with the wrong sign or on any exception. Zero quantities
    ''' pass for both signs.
    ''' </summary>
    Function IsStavkeOK(oDocument As RM_Document) As Boolean
        IsStavkeOK = True

        Try
            If (G_SKLADISNI_DOKUMENTI Is Nothing) Then
                Dim frm_get = New frm_BASE_DB_Get
                frm_get.SetAction(602, Nothing)
                frm_get.ShowDialog()
                If frm_get.isOK = False Then
                    MessageBox.Show(frm_get.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
                frm_get.Dispose()
            End If
            Dim i As Integer
            ' pozitivno stays False when no row matches iTip, so an unknown type expects zero or
            ' negative quantities.
            Dim pozitivno As Boolean
            ' A storno document carries the opposite sign of the document it reverses, which may be of another type (a supplier
            ' return made from a receipt), so that document's type is looked up.
            Dim iTip As Integer = If(oDocument.DOC_ZAGLAVLJE_STORNED_ID > 0, New RM_Document(oDocument.DOC_ZAGLAVLJE_STORNED_ID).DOCUMENT_ID, oDocument.DOCUMENT_ID)
            For i = 0 To G_SKLADISNI_DOKUMENTI.Rows.Count - 1
                If GetValue(G_SKLADISNI_DOKUMENTI.Rows(i), "SD_ID") = iTip Then
                    pozitivno = GetValue(G_SKLADISNI_DOKUMENTI.Rows(i), "SD_KOL_POZITIVE")
                    Exit For
                End If
            Next

            ' The expected sign flips for a storno. Example: for a reversed type with SD_KOL_POZITIVE True, a storno line
            ' of -5 passes and 3 fails.
            If (oDocument.DOC_ZAGLAVLJE_STORNED_ID > 0) Then
                pozitivno = Not pozitivno
            End If
            ' Rows flagged DELETED are skipped, so removed lines never fail the check.
            For i = 0 To oDocument.dtImputStavke.Rows.Count - 1
                If Not (GetValue(oDocument.dtImputStavke.Rows(i), "DELETED")) Then
                    If (pozitivno) Then
                        If GetValue(oDocument.dtImputStavke.Rows(i), "QUANTITY") < 0 Then
                            IsStavkeOK = False : Exit Function
                        End If
                    Else
                        If GetValue(oDocument.dtImputStavke.Rows(i), "QUANTITY") > 0 Then
                            IsStavkeOK = False : Exit Function
                        End If
                    End If
                End If
            Next

        Catch ex As Exception
            IsStavkeOK = False
        End Try
    End Function
    ''' <summary>
    ''' Loads an RM_Document through frm_BASE_DB_Get action 610, opens the editor matching its
    ''' DOCUMENT_ID, and returns True if the user changed it. The codes mirror NewSkladisniDokument,
    ''' plus 8 and 9, which open only from here. Unknown codes open nothing and return False, and
    ''' non-positive IDs return False without a query.
    ''' </summary>
    Function Show_RM_DocumentDetail(ByVal iID As Integer) As Boolean
        Show_RM_DocumentDetail = False
        If (iID <= 0) Then Exit Function

        Try
            Dim frm_get = New frm_BASE_DB_Get
            frm_get.SetAction(610, iID)
            frm_get.ShowDialog()

            If frm_get.isOK Then
                Dim oObj As RM_Document = CType(frm_get.ResObj, RM_Document)
                Select Case oObj.DOCUMENT_ID
                    Case 8

                        Dim frm As New frm_RM_INVENTURA_MANJAK_ORIG
                        frm.LoadData(oObj)
                        frm.ShowDialog()
                        Show_RM_DocumentDetail = frm.ISChanged
                        frm.Dispose()

                    Case 9

                        Dim frm As New frm_RM_INVENTURA_VISAK
                        frm.LoadData(oObj)
                        frm.ShowDialog()
                        Show_RM_DocumentDetail = frm.ISChanged
                        frm.Dispose()


                    Case 6

                        Dim frm As New frm_RM_POCETNO_STANJE
                        frm.LoadData(oObj)
                        frm.ShowDialog()
                        Show_RM_DocumentDetail = frm.ISChanged
                        frm.Dispose()

                    Case 7

                        Dim frm As New frm_RM_MEDUSKLADISNICA_ORIG
                        frm.LoadData(oObj)
                        frm.ShowDialog()
                        Show_RM_DocumentDetail = frm.ISChanged
                        frm.Dispose()

                    Case 1

                        ' A positive VALUTA_TECAJ selects frm_RM_PRIMKA_VALUTA, the form that case
                        ' 1 of NewSkladisniDokument offers as its VALUTNA option; zero or less
                        ' opens frm_RM_PRIMKA_ORIG.
                        If (oObj.VALUTA_TECAJ > 0) Then
                            Dim frm As New frm_RM_PRIMKA_VALUTA
                            frm.LoadData(oObj)
                            frm.ShowDialog()
                            Show_RM_DocumentDetail = frm.ISChanged
                            frm.Dispose()
                        Else
                            Dim frm As New frm_RM_PRIMKA_ORIG
                            frm.LoadData(oObj)
                            frm.ShowDialog()
                            Show_RM_DocumentDetail = frm.ISChanged
                            frm.Dispose()
                        End If

                    Case 3


                        Dim frm As New frm_RM_OTPREMNICA
                        frm.LoadData(oObj)
                        frm.ShowDialog()
                        Show_RM_DocumentDetail = frm.ISChanged
                        frm.Dispose()

                    Case 5

                        Dim frm As New frm_RM_POVRAT_DOBAVLJACU
                        frm.LoadData(oObj)
                        frm.ShowDialog()
                        Show_RM_DocumentDetail = frm.ISChanged
                        frm.Dispose()

                    Case 4
                        Dim frm As New frm_RM_POVRAT_KUPCA
                        frm.LoadData(oObj)
                        frm.ShowDialog()
                        Show_RM_DocumentDetail = frm.ISChanged
                        frm.Dispose()

                    Case 2

                        Dim frm As New frm_RM_IZDATNICA_ORIG
                        frm.LoadData(oObj)
                        frm.ShowDialog()
                        Show_RM_DocumentDetail = frm.ISChanged
                        frm.Dispose()

                    Case 10
                        Dim frm As New frm_RM_ODJAVA_KOMISIJE
                        frm.LoadData(oObj)
                        frm.ShowDialog()
                        Show_RM_DocumentDetail = frm.ISChanged
                        frm.Dispose()

                    Case 11
                        Dim frm As New frm_RM_ZAMJENA_ARTIKALA
                        frm.LoadData(oObj)
                        frm.ShowDialog()
                        Show_RM_DocumentDetail = frm.ISChanged
                        frm.Dispose()
                End Select
            Else
                MessageBox.Show(frm_get.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            ' The loader is disposed after the editor closes on the success path, and after the
            ' error message on the failure path.
            frm_get.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Builds MP_ZPC from iID, opens it in frm_MP_ZPC and returns its ISChanged. Non-positive IDs
    ''' return False without building anything, and errors are shown and leave False.
    ''' </summary>
    Function ShowPromjenaCijene(iID As Integer) As Boolean
        ShowPromjenaCijene = False
        If (iID <= 0) Then Exit Function
        Try

            Dim oObj As New MP_ZPC(iID)
            Dim frm As New frm_MP_ZPC
            frm.LoadData(oObj)
            frm.ShowDialog()
            ShowPromjenaCijene = frm.ISChanged

            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Function
End Module
