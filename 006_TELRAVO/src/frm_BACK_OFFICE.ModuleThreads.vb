' Opens each business module's window on its own single-threaded-apartment thread owned by the
' back-office form, and tears that state down again. Each CallDelegate_* method keeps one Thread
' field per module. If that thread is Nothing or has finished, a new thread runs the matching
' SHOW_* method. If it is alive and a window is recorded, that window is activated and maximized,
' through Invoke when the caller is on another thread. CallDelegate_PRODAJA_Module and
' CallDelegate_ROBNO_Module first check the logged-in user's flags, CloseAllPrograms aborts a
' fixed list of these threads and clears their fields, and ResetGlobalVariables empties the shared
' caches in both global modules.
Imports System.Threading
Imports DRATATO
Partial Class frm_BACK_OFFICE
    Inherits System.Windows.Forms.Form

#Region "ResetGlobalVariables"


    ''' <summary>
    ''' Clears the cached lookup lists and the logged-in user in ELTAREN.mod_Global_FIN and
    ''' DRATATO.mod_Global. It then resets the fiscal and certificate settings to their
    ''' defaults. Until something assigns these fields again, any code reading them sees Nothing,
    ''' and the two flags read False.
    ''' </summary>
    Sub ResetGlobalVariables()
        ' The single Try covers every assignment. If any setter or one of the config calls near
        ' the end throws, the lines after it are skipped and the empty Catch hides the failure,
        ' leaving a partly reset state.
        Try
            ELTAREN.mod_Global_FIN.G_SKLADISTA = Nothing
            ELTAREN.mod_Global_FIN.G_Art_Type = Nothing
            ELTAREN.mod_Global_FIN.G_Account_Status = Nothing
            ELTAREN.mod_Global_FIN.G_SO_Status = Nothing
            ELTAREN.mod_Global_FIN.G_ArticleGroups = Nothing
            ELTAREN.mod_Global_FIN.G_ArticleGroupsMain = Nothing
            ELTAREN.mod_Global_FIN.G_Articles = Nothing
            ELTAREN.mod_Global_FIN.G_Accounts = Nothing
            ELTAREN.mod_Global_FIN.G_BILL_DESCRIPTIONS = Nothing
            ELTAREN.mod_Global_FIN.G_TOUCH_GRUPE = Nothing
            ' G_CERTIFIKAT is cleared here with the lists, then given a new cls_fis_certifikat
            ' built from two Nothing arguments near the end. After a run with no exception it is
            ' therefore not Nothing.
            ELTAREN.mod_Global_FIN.G_CERTIFIKAT = Nothing
            ELTAREN.mod_Global_FIN.G_EQUIPMENT_NAMES_LIST = Nothing
            ELTAREN.mod_Global_FIN.G_EQUIPMENT_TEMPLATES = Nothing
            ELTAREN.mod_Global_FIN.G_POMAGALA = Nothing
            ELTAREN.mod_Global_FIN.G_POSLOVNI_PROSTOR_VP = Nothing
            ELTAREN.mod_Global_FIN.G_NAPLATNI_UREDJAJ_VP = Nothing
            ELTAREN.mod_Global_FIN.G_VP_SKLADISTE = Nothing
            ELTAREN.mod_Global_FIN.ProductsO = Nothing
            ELTAREN.mod_Global_FIN.CodesO = Nothing
            ELTAREN.mod_Global_FIN.BarcodesO = Nothing
            ELTAREN.mod_Global_FIN.TaxesO = Nothing
            ELTAREN.mod_Global_FIN.Materials = Nothing
            ELTAREN.mod_Global_FIN.MaterialCodes = Nothing
            ELTAREN.mod_Global_FIN.G_DOKUMENTI = Nothing
            ELTAREN.mod_Global_FIN.G_MJESTA_TROSKA = Nothing
            ELTAREN.mod_Global_FIN.G_SERVIS_SKLADISTE_TYPE = Nothing
            ELTAREN.mod_Global_FIN.G_PUTNE_ISPRAVE = Nothing
            ELTAREN.mod_Global_FIN.G_TEHNOLOGIJE = Nothing
            ELTAREN.mod_Global_FIN.G_TEHNOLOGIJA_GRUPE = Nothing
            ELTAREN.mod_Global_FIN.G_EVIDENCIJE_VRSTE = Nothing
            ELTAREN.mod_Global_FIN.G_EVIDENCIJE_TIPOVI = Nothing

            DRATATO.mod_Global.G_LICENCE_REPORTED = False
            DRATATO.mod_Global.G_HASH_LANGUAGE = Nothing
            DRATATO.mod_Global.G_KONTA_TELRAVO = Nothing
            DRATATO.mod_Global.G_NOTES_STATUSES = Nothing
            DRATATO.mod_Global.G_ORGANIZATION_UNITS = Nothing
            DRATATO.mod_Global.G_OCUPATIONS = Nothing
            DRATATO.mod_Global.G_IS_LANGUAGE_LOADED = False
            DRATATO.mod_Global.G_QUANTITY_CODES = Nothing
            ' CallDelegate_PRODAJA_Module and CallDelegate_ROBNO_Module read permission flags
            ' straight off G_Korisnik_Logged. If either is called after this reset and before a
            ' new login is assigned, that read throws and the user sees the exception message
            ' instead of the licence notice.
            DRATATO.mod_Global.G_Korisnik_Logged = Nothing
            DRATATO.mod_Global.G_Korisnik_Autentificated = Nothing
            DRATATO.mod_Global.G_Postavke_DB = Nothing
            DRATATO.mod_Global.G_AllContacts = Nothing

            DRATATO.mod_Global.G_AllUsers = Nothing
            DRATATO.mod_Global.G_Companies = Nothing
            DRATATO.mod_Global.G_PersonRole = Nothing
            DRATATO.mod_Global.G_Bussines = Nothing
            DRATATO.mod_Global.G_Valute = Nothing
            DRATATO.mod_Global.G_TaxGroups = Nothing
            DRATATO.mod_Global.G_PAYMENT_TYPES = Nothing
            DRATATO.mod_Global.G_PAYMENT_TYPES_FISKAL = Nothing
            DRATATO.mod_Global.G_PREDLOSCI = Nothing
            DRATATO.mod_Global.G_RESOURCES = Nothing
            ELTAREN.mod_Global_FIN.G_RESOURCES_TYPES = Nothing
            ELTAREN.mod_Global_FIN.G_REZERVATION_STATUSES = Nothing
            ELTAREN.mod_Global_FIN.G_BILL_SPECIFICATIONS = Nothing
            DRATATO.mod_Global.G_MEMBERSHIPS_ALL = Nothing
            DRATATO.mod_Global.G_MEMBERSHIPS_TYPES = Nothing
            DRATATO.mod_Global.G_MEMBERSHIPS_TITLES = Nothing

            DRATATO.mod_Global.G_CRM_CHANELS = Nothing
            DRATATO.mod_Global.G_CRM_TYPES = Nothing
            DRATATO.mod_Global.G_CampaignStatuses = Nothing

            DRATATO.mod_Global.G_ZIP_view = Nothing
            DRATATO.mod_Global.G_acscCity = Nothing
            DRATATO.mod_Global.G_acscZIP = Nothing
            DRATATO.mod_Global.G_acscCountry = Nothing

            DRATATO.mod_Global.G_Jedinica_mjere = Nothing

            DRATATO.mod_Global.G_Materials = Nothing
            DRATATO.mod_Global.G_MaterialCategory = Nothing
            DRATATO.mod_Global.G_PurchareOrderStatus = Nothing


            DRATATO.mod_Global.G_WO_Status = Nothing
            DRATATO.mod_Global.G_PM_HIERARCHY = Nothing
            DRATATO.mod_Global.G_MaintailPlanCiklus = Nothing
            DRATATO.mod_Global.G_PM_ObavjestiList = Nothing
            DRATATO.mod_Global.G_PM_WO_List = Nothing
            DRATATO.mod_Global.G_PM_WO_Status = Nothing

            ' The default fiscal config object is assigned to the global first, so it is already
            ' in place when Save_varConfig_FISKALIZACIJA_Params runs on the next line.
            ELTAREN.mod_Global_FIN.varConfig_FISKALIZACIJA = ELTAREN.mod_CONFIG.Init_Config_Default_FISKALIZACIJA()
            ELTAREN.mod_Functions.Save_varConfig_FISKALIZACIJA_Params()


            ' Runs only if the save call above did not throw. A failure there leaves G_CERTIFIKAT
            ' as Nothing and varConfig_CERTIFIKAT with its earlier value.
            ELTAREN.mod_Global_FIN.G_CERTIFIKAT = New ELTAREN.cls_fis_certifikat(Nothing, Nothing)
            ELTAREN.mod_Global_FIN.varConfig_CERTIFIKAT = ELTAREN.mod_CONFIG.Init_Config_Default_CERTIFIKAT
        Catch ex As Exception

        End Try
    End Sub

#End Region
#Region "PUTNI NALOZI"
    ''' <summary>
    ''' Passes straight to the launcher, so repeated clicks follow its start-or-activate rules
    ''' instead of creating windows here.
    ''' </summary>
    Private Sub btnPutniNalozi_Click(sender As Object, e As EventArgs)
        CallDelegate_PUTNI_NALOZI_Module()
    End Sub
#End Region

#Region "BASE Modul"
    ''' <summary>
    ''' Same hand-off as the other button. The launcher decides whether a new thread starts.
    ''' </summary>
    Private Sub btnBaseModul_Click(sender As Object, e As EventArgs)
        CallDelegate_BaseModule()
    End Sub

#End Region
#Region "CloseAllPrograms"
    ''' <summary>
    ''' Aborts each listed module thread and sets its field to Nothing, so the next CallDelegate_*
    ''' call for that module sees Nothing and starts a fresh thread. Thread.Abort asks the runtime
    ''' to raise ThreadAbortException in the target thread and returns without waiting for that
    ''' thread to end. The window fields such as m_MainBase are left as they are.
    ''' </summary>
    Sub CloseAllPrograms()
        Try
            ' All the aborts share one Try. If one Abort call throws, every thread after it in
            ' this list is neither aborted nor cleared.
            If Not m_Thread_BASE Is Nothing Then
                m_Thread_BASE.Abort()
                m_Thread_BASE = Nothing
            End If
            If Not m_Thread_CRM Is Nothing Then
                m_Thread_CRM.Abort()
                m_Thread_CRM = Nothing
            End If

            If Not m_Thread_CAMPAIGN Is Nothing Then
                m_Thread_CAMPAIGN.Abort()
                m_Thread_CAMPAIGN = Nothing
            End If
            If Not m_Thread_PUTNI_NALOG Is Nothing Then
                m_Thread_PUTNI_NALOG.Abort()
                m_Thread_PUTNI_NALOG = Nothing
            End If

            If Not m_Thread_PRODAJA Is Nothing Then
                m_Thread_PRODAJA.Abort()
                m_Thread_PRODAJA = Nothing
            End If
            If Not m_Thread_PROJEKTI Is Nothing Then
                m_Thread_PROJEKTI.Abort()
                m_Thread_PROJEKTI = Nothing
            End If
            If Not m_Thread_CLANARINE Is Nothing Then
                m_Thread_CLANARINE.Abort()
                m_Thread_CLANARINE = Nothing
            End If
            If Not m_Thread_SERVIS Is Nothing Then
                m_Thread_SERVIS.Abort()
                m_Thread_SERVIS = Nothing
            End If
            If Not m_Thread_BLAGAJNA Is Nothing Then
                m_Thread_BLAGAJNA.Abort()
                m_Thread_BLAGAJNA = Nothing
            End If

            If Not m_Thread_ROBNO Is Nothing Then
                m_Thread_ROBNO.Abort()
                m_Thread_ROBNO = Nothing
            End If

            If Not m_Thread_PROIZVODNJA Is Nothing Then
                m_Thread_PROIZVODNJA.Abort()
                m_Thread_PROIZVODNJA = Nothing
            End If

            If Not m_Thread_POS Is Nothing Then
                m_Thread_POS.Abort()
                m_Thread_POS = Nothing
            End If

        Catch ex As Exception

        End Try
    End Sub
#End Region
#Region "CallDelegate_BaseModule"
    ''' <summary>
    ''' Chooses between starting and reusing the BASE module thread. First call: m_Thread_BASE is
    ''' Nothing, so a new thread runs SHOW_BASE_MODULE. Call while that thread is alive and
    ''' m_MainBase is set: the existing window is brought forward instead. Call after the thread has
    ''' ended: IsAlive is False, so a new thread replaces the old reference.
    ''' </summary>
    Sub CallDelegate_BaseModule()
        Try
            If m_Thread_BASE Is Nothing Then
                m_Thread_BASE = New Thread(AddressOf SHOW_BASE_MODULE)
                ' Windows Forms on a worker thread needs a single-threaded apartment.
                ' SetApartmentState must come before Start, because calling it on a started thread
                ' throws ThreadStateException.
                m_Thread_BASE.SetApartmentState(ApartmentState.STA)
                m_Thread_BASE.Start()
            Else
                ' VB's And evaluates both operands without short-circuiting, which does no harm
                ' here because neither side can throw. The test fails when the thread has ended or
                ' when m_MainBase is Nothing, and either case takes the Else branch and starts a
                ' new thread.
                If m_Thread_BASE.IsAlive And Not m_MainBase Is Nothing Then
                    ' m_MainBase was created on the module's own thread, so InvokeRequired is True
                    ' for calls from any other thread, this form's UI thread included. Invoke then
                    ' blocks until ActivateAndMaximize has run on the module thread.
                    If m_MainBase.InvokeRequired Then
                        m_MainBase.Invoke(New SetActivateForm(AddressOf m_MainBase.ActivateAndMaximize))
                    Else
                        m_MainBase.ActivateAndMaximize()
                    End If

                Else
                    ' A Thread object that has finished cannot be started again, so a new instance
                    ' is created and the old reference is dropped.
                    m_Thread_BASE = New Thread(AddressOf SHOW_BASE_MODULE)
                    m_Thread_BASE.SetApartmentState(ApartmentState.STA)
                    m_Thread_BASE.Start()
                End If
            End If
        Catch ex As Exception
            ' Only the exception's message text reaches the user, not its type or stack trace.
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try


    End Sub
#End Region
#Region "CRM"

#Region "CallDelegate_CRM_Module"
    ''' <summary>
    ''' Same start-or-activate logic as CallDelegate_BaseModule, pairing m_Thread_CRM with the
    ''' m_MainCRM window. The liveness test reads the thread but the action uses the window, so both
    ''' fields must describe the same module run.
    ''' </summary>
    Sub CallDelegate_CRM_Module()
        Try
            If m_Thread_CRM Is Nothing Then
                m_Thread_CRM = New Thread(AddressOf SHOW_CRM_MODULE)
                m_Thread_CRM.SetApartmentState(ApartmentState.STA)
                m_Thread_CRM.Start()
            Else
                If m_Thread_CRM.IsAlive And Not m_MainCRM Is Nothing Then
                    If m_MainCRM.InvokeRequired Then
                        ' If m_MainCRM has been disposed while its thread is still alive, Invoke
                        ' throws, and the Catch below turns that into a message instead of
                        ' starting a new thread.
                        m_MainCRM.Invoke(New SetActivateForm(AddressOf m_MainCRM.ActivateAndMaximize))
                    Else
                        m_MainCRM.ActivateAndMaximize()
                    End If

                Else
                    m_Thread_CRM = New Thread(AddressOf SHOW_CRM_MODULE)
                    m_Thread_CRM.SetApartmentState(ApartmentState.STA)
                    m_Thread_CRM.Start()
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
#End Region

#End Region
#Region "Kampanje"

#Region "CallDelegate_CAMPAIGN_Module"
    ''' <summary>
    ''' Launcher for the campaign module, pairing m_Thread_CAMPAIGN with m_MainKampanje. Example:
    ''' second click while the window is open → IsAlive True, window set → window activated; click
    ''' after it closed and the thread ended → new thread running SHOW_CAMPAIGN_MODULE.
    ''' </summary>
    Sub CallDelegate_CAMPAIGN_Module()
        Try
            If m_Thread_CAMPAIGN Is Nothing Then
                m_Thread_CAMPAIGN = New Thread(AddressOf SHOW_CAMPAIGN_MODULE)
                m_Thread_CAMPAIGN.SetApartmentState(ApartmentState.STA)
                m_Thread_CAMPAIGN.Start()
            Else
                If m_Thread_CAMPAIGN.IsAlive And Not m_MainKampanje Is Nothing Then
                    If m_MainKampanje.InvokeRequired Then
                        m_MainKampanje.Invoke(New SetActivateForm(AddressOf m_MainKampanje.ActivateAndMaximize))
                    Else
                        m_MainKampanje.ActivateAndMaximize()
                    End If
                Else
                    m_Thread_CAMPAIGN = New Thread(AddressOf SHOW_CAMPAIGN_MODULE)
                    m_Thread_CAMPAIGN.SetApartmentState(ApartmentState.STA)
                    m_Thread_CAMPAIGN.Start()
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
#End Region
#End Region
#Region "Prodaja"
#Region "CallDelegate_PRODAJA_Module"


    ''' <summary>
    ''' Adds a permission gate in front of the usual start-or-activate logic for m_Thread_PRODAJA
    ''' and m_MainProdaja.
    ''' </summary>
    Sub CallDelegate_PRODAJA_Module()
        Try
            ' The gate passes when either USR_CAN_VIEW_PRODAJA_MODUL or IsAdmin is True. A user
            ' with both False gets the info box and nothing starts. An admin with the flag False
            ' goes on to the launch logic.
            If DRATATO.mod_Global.G_Korisnik_Logged.USR_CAN_VIEW_PRODAJA_MODUL = False Then
                If DRATATO.mod_Global.G_Korisnik_Logged.IsAdmin = False Then
                    ' The box appears before any thread is touched, so a denied click leaves
                    ' m_Thread_PRODAJA exactly as it was.
                    MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
            End If

            If m_Thread_PRODAJA Is Nothing Then
                m_Thread_PRODAJA = New Thread(AddressOf SHOW_PRODAJA_MODULE)
                m_Thread_PRODAJA.SetApartmentState(ApartmentState.STA)
                m_Thread_PRODAJA.Start()
            Else
                If m_Thread_PRODAJA.IsAlive And Not m_MainProdaja Is Nothing Then
                    If m_MainProdaja.InvokeRequired Then
                        m_MainProdaja.Invoke(New SetActivateForm(AddressOf m_MainProdaja.ActivateAndMaximize))
                    Else
                        m_MainProdaja.ActivateAndMaximize()
                    End If
                Else
                    m_Thread_PRODAJA = New Thread(AddressOf SHOW_PRODAJA_MODULE)
                    m_Thread_PRODAJA.SetApartmentState(ApartmentState.STA)
                    m_Thread_PRODAJA.Start()
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try


    End Sub
#End Region
#End Region
#Region "Projekti"

#Region "CallDelegate_PROJEKTI_Module"


    ''' <summary>
    ''' Start-or-activate logic for m_Thread_PROJEKTI and m_MainProjektModule, with the window test
    ''' nested under the liveness test.
    ''' </summary>
    Sub CallDelegate_PROJEKTI_Module()
        Try
            If m_Thread_PROJEKTI Is Nothing Then
                m_Thread_PROJEKTI = New Thread(AddressOf SHOW_PROJEKTI_MODULE)
                m_Thread_PROJEKTI.SetApartmentState(ApartmentState.STA)
                m_Thread_PROJEKTI.Start()
            Else
                ' Here the decision to reuse the window depends on IsAlive alone. The next lines
                ' test the window for Nothing before reading InvokeRequired.
                If m_Thread_PROJEKTI.IsAlive Then
                    ' While the thread is alive but m_MainProjektModule is still Nothing, this
                    ' empty branch does nothing, so the click is ignored. The And form used for
                    ' BASE starts another thread in that same state.
                    If m_MainProjektModule Is Nothing Then
                    ElseIf m_MainProjektModule.InvokeRequired Then
                        m_MainProjektModule.Invoke(New SetActivateForm(AddressOf m_MainProjektModule.ActivateAndMaximize))
                    Else
                        m_MainProjektModule.ActivateAndMaximize()
                    End If
                Else
                    m_Thread_PROJEKTI = New Thread(AddressOf SHOW_PROJEKTI_MODULE)
                    m_Thread_PROJEKTI.SetApartmentState(ApartmentState.STA)
                    m_Thread_PROJEKTI.Start()
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try


    End Sub
#End Region
#End Region


#Region "PUTNI NALOZI"

#Region "CallDelegate_PUTNI_NALOZI_Module"

    ''' <summary>
    ''' Same start-or-activate logic as CallDelegate_BaseModule, using m_Thread_PUTNI_NALOG,
    ''' SHOW_PUTNI_NALOG_MODULE and the m_MainPutniNalozi window.
    ''' </summary>
    Sub CallDelegate_PUTNI_NALOZI_Module()
        Try
            If m_Thread_PUTNI_NALOG Is Nothing Then
                m_Thread_PUTNI_NALOG = New Thread(AddressOf SHOW_PUTNI_NALOG_MODULE)
                m_Thread_PUTNI_NALOG.SetApartmentState(ApartmentState.STA)
                m_Thread_PUTNI_NALOG.Start()
            Else
                If m_Thread_PUTNI_NALOG.IsAlive And Not m_MainPutniNalozi Is Nothing Then
                    If m_MainPutniNalozi.InvokeRequired Then
                        m_MainPutniNalozi.Invoke(New SetActivateForm(AddressOf m_MainPutniNalozi.ActivateAndMaximize))
                    Else
                        m_MainPutniNalozi.ActivateAndMaximize()
                    End If
                Else
                    m_Thread_PUTNI_NALOG = New Thread(AddressOf SHOW_PUTNI_NALOG_MODULE)
                    m_Thread_PUTNI_NALOG.SetApartmentState(ApartmentState.STA)
                    m_Thread_PUTNI_NALOG.Start()
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

#End Region
#End Region

#Region "FRIZERI"
    ''' <summary>
    ''' Uses the nested form, like the PROJEKTI launcher: liveness decides reuse, and the window is
    ''' checked afterwards.
    ''' </summary>
    Sub CallDelegate_FRIZERI_Module()
        Try
            If m_Thread_FRIZERI Is Nothing Then
                m_Thread_FRIZERI = New Thread(AddressOf SHOW_FRIZERI_MODULE)
                m_Thread_FRIZERI.SetApartmentState(ApartmentState.STA)
                m_Thread_FRIZERI.Start()
            Else
                If m_Thread_FRIZERI.IsAlive Then
                    ' An alive thread with no recorded window falls here and nothing happens. A
                    ' second thread starts only once IsAlive is False.
                    If m_MainFrizerieModule Is Nothing Then
                    ElseIf m_MainFrizerieModule.InvokeRequired Then
                        m_MainFrizerieModule.Invoke(New SetActivateForm(AddressOf m_MainFrizerieModule.ActivateAndMaximize))
                    Else
                        m_MainFrizerieModule.ActivateAndMaximize()
                    End If
                Else
                    m_Thread_FRIZERI = New Thread(AddressOf SHOW_FRIZERI_MODULE)
                    m_Thread_FRIZERI.SetApartmentState(ApartmentState.STA)
                    m_Thread_FRIZERI.Start()
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
#End Region
#Region "Servis"

#Region "CallDelegate_SERVIS_Module"
    ''' <summary>
    ''' Start-or-activate logic for m_Thread_SERVIS and m_MainServiceModule in the nested form, so a
    ''' live thread is never replaced while it runs.
    ''' </summary>
    Sub CallDelegate_SERVIS_Module()
        Try
            If m_Thread_SERVIS Is Nothing Then
                m_Thread_SERVIS = New Thread(AddressOf SHOW_SERVIS_MODULE)
                m_Thread_SERVIS.SetApartmentState(ApartmentState.STA)
                m_Thread_SERVIS.Start()
            Else
                If m_Thread_SERVIS.IsAlive Then
                    ' Empty branch: a live SERVIS thread with m_MainServiceModule still Nothing
                    ' ignores the click.
                    If m_MainServiceModule Is Nothing Then
                    ElseIf m_MainServiceModule.InvokeRequired Then
                        m_MainServiceModule.Invoke(New SetActivateForm(AddressOf m_MainServiceModule.ActivateAndMaximize))
                    Else
                        m_MainServiceModule.ActivateAndMaximize()
                    End If
                Else
                    m_Thread_SERVIS = New Thread(AddressOf SHOW_SERVIS_MODULE)
                    m_Thread_SERVIS.SetApartmentState(ApartmentState.STA)
                    m_Thread_SERVIS.Start()
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try


    End Sub
#End Region
#End Region
#Region "teorija servsia"
#Region "CallDelegate_AUTO_SERVIS_Module"
    ''' <summary>
    ''' Nested-form launcher pairing m_Thread_AUTO_SERVIS with m_MainService_AUTO_Module. The thread
    ''' runs SHOW_AUTOSERVIS_MODULE.
    ''' </summary>
    Sub CallDelegate_AUTO_SERVIS_Module()
        Try
            If m_Thread_AUTO_SERVIS Is Nothing Then
                m_Thread_AUTO_SERVIS = New Thread(AddressOf SHOW_AUTOSERVIS_MODULE)
                m_Thread_AUTO_SERVIS.SetApartmentState(ApartmentState.STA)
                m_Thread_AUTO_SERVIS.Start()
            Else
                If m_Thread_AUTO_SERVIS.IsAlive Then
                    ' Reached when the thread is alive but no window is recorded, and the click
                    ' then has no effect.
                    If m_MainService_AUTO_Module Is Nothing Then
                    ElseIf m_MainService_AUTO_Module.InvokeRequired Then
                        m_MainService_AUTO_Module.Invoke(New SetActivateForm(AddressOf m_MainService_AUTO_Module.ActivateAndMaximize))
                    Else
                        m_MainService_AUTO_Module.ActivateAndMaximize()
                    End If
                Else
                    m_Thread_AUTO_SERVIS = New Thread(AddressOf SHOW_AUTOSERVIS_MODULE)
                    m_Thread_AUTO_SERVIS.SetApartmentState(ApartmentState.STA)
                    m_Thread_AUTO_SERVIS.Start()
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
#End Region
#End Region
#Region "ROBNO"

#Region "CallDelegate_ROBNO_Module"
    ''' <summary>
    ''' Same permission gate as the PRODAJA launcher, but based on USR_CAN_VIEW_WAREHOUSE_MODUL,
    ''' followed by the And-form launch logic for m_Thread_ROBNO.
    ''' </summary>
    Sub CallDelegate_ROBNO_Module()
        Try
            ' If G_Korisnik_Logged is Nothing, as it is right after ResetGlobalVariables, this
            ' line throws NullReferenceException and the Catch shows that message instead of the
            ' licence box.
            If DRATATO.mod_Global.G_Korisnik_Logged.USR_CAN_VIEW_WAREHOUSE_MODUL = False Then
                If DRATATO.mod_Global.G_Korisnik_Logged.IsAdmin = False Then
                    MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
            End If
            If m_Thread_ROBNO Is Nothing Then
                m_Thread_ROBNO = New Thread(AddressOf SHOW_ROBNO_MODUL)
                m_Thread_ROBNO.SetApartmentState(ApartmentState.STA)
                m_Thread_ROBNO.Start()
            Else
                ' False when the thread has ended or m_MainROBNO is Nothing, and both cases start
                ' a new thread that runs SHOW_ROBNO_MODUL.
                If m_Thread_ROBNO.IsAlive And Not m_MainROBNO Is Nothing Then
                    If m_MainROBNO.InvokeRequired Then
                        m_MainROBNO.Invoke(New SetActivateForm(AddressOf m_MainROBNO.ActivateAndMaximize))
                    Else
                        m_MainROBNO.ActivateAndMaximize()
                    End If
                Else
                    m_Thread_ROBNO = New Thread(AddressOf SHOW_ROBNO_MODUL)
                    m_Thread_ROBNO.SetApartmentState(ApartmentState.STA)
                    m_Thread_ROBNO.Start()
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
#End Region


#End Region
#Region "CallDelegate_PROIZVODNJA_Module"
    ''' <summary>
    ''' And-form launcher for m_Thread_PROIZVODNJA and m_MainPROIZVODNJA, with no permission check
    ''' before the thread starts.
    ''' </summary>
    Sub CallDelegate_PROIZVODNJA_Module()
        Try
            If m_Thread_PROIZVODNJA Is Nothing Then
                m_Thread_PROIZVODNJA = New Thread(AddressOf SHOW_PROIZVODNJA_MODUL)
                m_Thread_PROIZVODNJA.SetApartmentState(ApartmentState.STA)
                m_Thread_PROIZVODNJA.Start()
            Else
                ' Example: thread alive, window set → activate. Thread alive, window Nothing → new
                ' thread. Thread ended → new thread.
                If m_Thread_PROIZVODNJA.IsAlive And Not m_MainPROIZVODNJA Is Nothing Then
                    If m_MainPROIZVODNJA.InvokeRequired Then
                        m_MainPROIZVODNJA.Invoke(New SetActivateForm(AddressOf m_MainPROIZVODNJA.ActivateAndMaximize))
                    Else
                        m_MainPROIZVODNJA.ActivateAndMaximize()
                    End If
                Else
                    m_Thread_PROIZVODNJA = New Thread(AddressOf SHOW_PROIZVODNJA_MODUL)
                    m_Thread_PROIZVODNJA.SetApartmentState(ApartmentState.STA)
                    m_Thread_PROIZVODNJA.Start()
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
#End Region
#Region "BLAGAJNA"

#Region "CallDelegate_BLAGAJNA_Module"


    ''' <summary>
    ''' And-form launcher pairing m_Thread_BLAGAJNA with m_MainBLAGAJNA, so a live thread with no
    ''' window is replaced by a new one.
    ''' </summary>
    Sub CallDelegate_BLAGAJNA_Module()
        Try
            If m_Thread_BLAGAJNA Is Nothing Then
                m_Thread_BLAGAJNA = New Thread(AddressOf SHOW_BLAGAJNA_MODUL)
                m_Thread_BLAGAJNA.SetApartmentState(ApartmentState.STA)
                m_Thread_BLAGAJNA.Start()
            Else
                If m_Thread_BLAGAJNA.IsAlive And Not m_MainBLAGAJNA Is Nothing Then
                    If m_MainBLAGAJNA.InvokeRequired Then
                        ' Marshalled onto the window's own thread, because touching a form from a
                        ' thread other than its creator is not allowed in Windows Forms.
                        m_MainBLAGAJNA.Invoke(New SetActivateForm(AddressOf m_MainBLAGAJNA.ActivateAndMaximize))
                    Else
                        m_MainBLAGAJNA.ActivateAndMaximize()
                    End If
                Else
                    m_Thread_BLAGAJNA = New Thread(AddressOf SHOW_BLAGAJNA_MODUL)
                    m_Thread_BLAGAJNA.SetApartmentState(ApartmentState.STA)
                    m_Thread_BLAGAJNA.Start()
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
#End Region
#End Region
#Region "Clanarine"

#Region "CallDelegate_CLANARINE_Module"
    ''' <summary>
    ''' And-form launcher for m_Thread_CLANARINE and m_MainCLANARINE. Failures in Start or Invoke
    ''' end up as a message through SHOW_EXCEPTION_MESSAGE.
    ''' </summary>
    Sub CallDelegate_CLANARINE_Module()
        Try
            If m_Thread_CLANARINE Is Nothing Then
                m_Thread_CLANARINE = New Thread(AddressOf SHOW_CLANARINE_MODUL)
                m_Thread_CLANARINE.SetApartmentState(ApartmentState.STA)
                m_Thread_CLANARINE.Start()
            Else
                If m_Thread_CLANARINE.IsAlive And Not m_MainCLANARINE Is Nothing Then
                    If m_MainCLANARINE.InvokeRequired Then
                        m_MainCLANARINE.Invoke(New SetActivateForm(AddressOf m_MainCLANARINE.ActivateAndMaximize))
                    Else
                        m_MainCLANARINE.ActivateAndMaximize()
                    End If
                Else
                    m_Thread_CLANARINE = New Thread(AddressOf SHOW_CLANARINE_MODUL)
                    m_Thread_CLANARINE.SetApartmentState(ApartmentState.STA)
                    m_Thread_CLANARINE.Start()
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
#End Region
#End Region
#Region "POS"

#Region "CallDelegate_POS_Module"
    ''' <summary>
    ''' Nested-form launcher for m_Thread_POS and m_MainPOSModule. A running POS thread is reused or
    ''' left alone, never replaced.
    ''' </summary>
    Sub CallDelegate_POS_Module()
        Try
            If m_Thread_POS Is Nothing Then
                m_Thread_POS = New Thread(AddressOf SHOW_POS_MODULE)
                m_Thread_POS.SetApartmentState(ApartmentState.STA)
                m_Thread_POS.Start()
            Else
                If m_Thread_POS.IsAlive Then
                    ' While the POS thread is alive with no window recorded yet, this empty branch
                    ' ignores the click.
                    If m_MainPOSModule Is Nothing Then
                    ElseIf m_MainPOSModule.InvokeRequired Then
                        m_MainPOSModule.Invoke(New SetActivateForm(AddressOf m_MainPOSModule.ActivateAndMaximize))
                    Else
                        m_MainPOSModule.ActivateAndMaximize()
                    End If
                Else
                    ' Reached only when IsAlive is False. A finished thread cannot be restarted,
                    ' so a new one is created in an STA before Start.
                    m_Thread_POS = New Thread(AddressOf SHOW_POS_MODULE)
                    m_Thread_POS.SetApartmentState(ApartmentState.STA)
                    m_Thread_POS.Start()
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
#End Region
#End Region

End Class
