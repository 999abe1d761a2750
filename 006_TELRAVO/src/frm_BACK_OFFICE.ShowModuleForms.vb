' Opens the back office's feature modules, each gated by a licence or settings flag. Every module
' method follows the same path: check the flag and show an info box and return if it is off;
' create the module's main form once and keep it in a class field; then show it maximized. Most
' modules are modal, so the back office waits until the module is closed. Because WinForms does
' not dispose a form closed from ShowDialog, the same instance and its state are reused on the
' next call. Reservations differ: they open modeless and are rebuilt after being closed. Errors go
' to SHOW_EXCEPTION_MESSAGE.
#Region " IMPORTS"
Imports DRATATO
Imports DRATATO.Mod_Main
Imports DRATATO.mod_Global
Imports DRATATO.mod_PostavkeAPP
#End Region

Partial Public Class frm_BACK_OFFICE

#Region "Declare Modules"

#End Region

#Region "PRODAJA - module"

    ''' <summary>
    ''' Opens the sales module modally. It is the template the other modal methods repeat, with only
    ''' the licence flag and form type changing.
    ''' </summary>
    <STAThread()> _
    Public Sub SHOW_PRODAJA_MODULE()
        Try
            If Not G_LicenceStruct.IS_Prodaja_Registered Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' The form is built only on the first call. Later calls show the kept instance again,
            ' with whatever state it had when it was last closed.
            If m_MainProdaja Is Nothing Then
                m_MainProdaja = New ELTAREN.frm_Main_Prodaja
            End If

            m_MainProdaja.WindowState = FormWindowState.Maximized
            m_MainProdaja.Activate()
            ' Blocks here until the sales form is closed. Nothing after this call runs while the
            ' module is open.
            m_MainProdaja.ShowDialog()
        Catch exT As System.Threading.ThreadAbortException
        Catch ex As Exception
            ' Any other failure, including one thrown while the module form runs, ends up here as
            ' a message box instead of reaching the caller.
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the reservations screen without blocking, so the back office stays usable beside it.
    ''' Repeated calls bring the one existing window to the front instead of opening a second one.
    ''' </summary>
    Public Sub CallDelegate_REZERVACIJE_RESURSA()
        Try
            ' Unlike the other modules, this gate reads a local settings flag rather than the
            ' licence structure, though it shows the same unlicensed message.
            If Not G_Postavke_LOCAL.HAVE_RESERVATIONS Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim F As New DRATATO.BASE_FILTER

            ' The filter is built on every call but is used only when a new form is constructed.
            ' An already open window keeps the filter it was created with.
            F.KorisnikID = 0
            F.Korisnik = mod_Global.G_Korisnik_Logged.FIRST_NAME & " " & mod_Global.G_Korisnik_Logged.LAST_NAME
            ' The initial window is relative to the moment of the call. For example, called on day
            ' D it covers D minus 7 days through D plus 3 months.
            F.DateFrom = Now.AddDays(-7)
            F.DateTo = Now.AddMonths(3)

            ' This null check must stay before the IsDisposed check below; reading IsDisposed on
            ' Nothing would throw on the first call.
            If m_Rezervacije Is Nothing Then
                m_Rezervacije = New ELTAREN.frm_REZERVACIJE(F)
                m_Rezervacije.WindowState = FormWindowState.Maximized
                m_Rezervacije.Show()
            End If

            ' A modeless form is disposed when the user closes it, so the kept reference becomes
            ' unusable. A fresh instance with the current filter replaces it. Right after the
            ' block above creates a form, this check is false.
            If m_Rezervacije.IsDisposed Then
                m_Rezervacije = New ELTAREN.frm_REZERVACIJE(F)
                m_Rezervacije.WindowState = FormWindowState.Maximized
                m_Rezervacije.Show()
            End If

            ' This is reached for both new and existing windows, so an already open reservations
            ' window is brought to the front.
            m_Rezervacije.Activate()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the project module modally, gated by the project-management licence flag. It reuses
    ''' one kept form instance across calls.
    ''' </summary>
    Public Sub SHOW_PROJEKTI_MODULE()
        Try
            If Not G_LicenceStruct.IS_ProjectManagment_Registered Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If m_MainProjektModule Is Nothing Then
                m_MainProjektModule = New ELTAREN.frm_Main_ProjektniModul
            End If
            m_MainProjektModule.WindowState = FormWindowState.Maximized
            m_MainProjektModule.Activate()
            m_MainProjektModule.ShowDialog()
        Catch exT As System.Threading.ThreadAbortException
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the auto-service module modally. It is gated by the same service flag as the
    ''' hairdresser and service modules, so that one licence enables all three.
    ''' </summary>
    Public Sub SHOW_AUTOSERVIS_MODULE()
        Try
            If Not G_LicenceStruct.IS_Servis_Registered Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If m_MainService_AUTO_Module Is Nothing Then
                m_MainService_AUTO_Module = New ELTAREN.frm_Main_AUTO_SERVIS
            End If
            m_MainService_AUTO_Module.WindowState = FormWindowState.Maximized
            m_MainService_AUTO_Module.Activate()
            m_MainService_AUTO_Module.ShowDialog()
        Catch exT As System.Threading.ThreadAbortException
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the retail point-of-sale module modally, gated by the retail licence flag.
    ''' </summary>
    Public Sub SHOW_POS_MODULE()
        Try
            If Not G_LicenceStruct.IS_Maloprodaja_Registered Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If m_MainPOSModule Is Nothing Then
                m_MainPOSModule = New ELTAREN.frm_Main_Maloprodaja
            End If
            m_MainPOSModule.WindowState = FormWindowState.Maximized
            m_MainPOSModule.Activate()
            m_MainPOSModule.ShowDialog()
        Catch exT As System.Threading.ThreadAbortException
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the hairdresser module modally. Its instance is kept separately from the other
    ''' service-gated modules, so each keeps its own state.
    ''' </summary>
    Public Sub SHOW_FRIZERI_MODULE()
        Try
            If Not G_LicenceStruct.IS_Servis_Registered Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If


            If m_MainFrizerieModule Is Nothing Then
                m_MainFrizerieModule = New ELTAREN.frm_Main_FRIZER
            End If
            m_MainFrizerieModule.WindowState = FormWindowState.Maximized
            m_MainFrizerieModule.Activate()
            m_MainFrizerieModule.ShowDialog()
        Catch exT As System.Threading.ThreadAbortException
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the general service module modally, gated by the service licence flag.
    ''' </summary>
    Public Sub SHOW_SERVIS_MODULE()
        Try
            If Not G_LicenceStruct.IS_Servis_Registered Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If m_MainServiceModule Is Nothing Then
                m_MainServiceModule = New ELTAREN.frm_Main_SERVIS
            End If
            m_MainServiceModule.WindowState = FormWindowState.Maximized
            m_MainServiceModule.Activate()
            m_MainServiceModule.ShowDialog()
        Catch exT As System.Threading.ThreadAbortException
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the travel-order module modally with its own licence flag and kept form.
    ''' </summary>
    Public Sub SHOW_PUTNI_NALOG_MODULE()
        Try
            If Not G_LicenceStruct.IS_PutniNalozi_Registered Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If m_MainPutniNalozi Is Nothing Then
                m_MainPutniNalozi = New ELTAREN.frm_Main_PutniNalozi
            End If
            m_MainPutniNalozi.WindowState = FormWindowState.Maximized
            m_MainPutniNalozi.Activate()
            m_MainPutniNalozi.ShowDialog()
        Catch exT As System.Threading.ThreadAbortException
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

#End Region

#Region "OBRTNI MODULi"

    ''' <summary>
    ''' Opens the cash-register module modally. Like the other trade modules below, it reuses one
    ''' form instance.
    ''' </summary>
    Public Sub SHOW_BLAGAJNA_MODUL()
        Try
            If Not G_LicenceStruct.IS_Blagajna_Registered Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If m_MainBLAGAJNA Is Nothing Then
                m_MainBLAGAJNA = New ELTAREN.frm_Main_Blagajna
            End If

            m_MainBLAGAJNA.WindowState = FormWindowState.Maximized
            m_MainBLAGAJNA.Activate()
            m_MainBLAGAJNA.ShowDialog()
        Catch exT As System.Threading.ThreadAbortException
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the production module modally, gated by its own licence flag.
    ''' </summary>
    Public Sub SHOW_PROIZVODNJA_MODUL()
        Try
            If Not G_LicenceStruct.IS_Proizvodnja_Registered Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If m_MainPROIZVODNJA Is Nothing Then
                m_MainPROIZVODNJA = New ELTAREN.frm_Main_Proizvodnja
            End If

            m_MainPROIZVODNJA.WindowState = FormWindowState.Maximized
            m_MainPROIZVODNJA.Activate()
            m_MainPROIZVODNJA.ShowDialog()
        Catch exT As System.Threading.ThreadAbortException
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the goods module modally. The form is created on first use and reused afterwards.
    ''' </summary>
    Public Sub SHOW_ROBNO_MODUL()
        Try
            If Not G_LicenceStruct.IS_Robno_Registered Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If m_MainROBNO Is Nothing Then
                m_MainROBNO = New ELTAREN.frm_Main_Robno
            End If

            m_MainROBNO.WindowState = FormWindowState.Maximized
            m_MainROBNO.Activate()
            m_MainROBNO.ShowDialog()
        Catch exT As System.Threading.ThreadAbortException
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the membership module modally, gated by the membership licence flag.
    ''' </summary>
    Public Sub SHOW_CLANARINE_MODUL()
        Try
            If Not G_LicenceStruct.IS_Clanarine_Registered Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If m_MainCLANARINE Is Nothing Then
                m_MainCLANARINE = New ELTAREN.frm_Main_Clanarine
            End If

            m_MainCLANARINE.WindowState = FormWindowState.Maximized
            m_MainCLANARINE.Activate()
            m_MainCLANARINE.ShowDialog()
        Catch exT As System.Threading.ThreadAbortException
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

#End Region

#Region "CRM - module"

    ''' <summary>
    ''' Opens the CRM module modally. Its form comes from the GALTAREN namespace rather than
    ''' ELTAREN, but it is handled the same way.
    ''' </summary>
    Public Sub SHOW_CRM_MODULE()
        Try
            If Not G_LicenceStruct.IS_CRM_Registered Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If m_MainCRM Is Nothing Then
                m_MainCRM = New GALTAREN.frm_Main_CRM
            End If
            m_MainCRM.WindowState = FormWindowState.Maximized
            m_MainCRM.Activate()
            m_MainCRM.ShowDialog()
        Catch exT As System.Threading.ThreadAbortException
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

#End Region

#Region "BAZA - module"

    ''' <summary>
    ''' Opens the base module, gated by the main-package flag instead of a per-module flag. Its form
    ''' type lives in DRATATO, the same namespace imported at the top.
    ''' </summary>
    Public Sub SHOW_BASE_MODULE()
        Try
            If Not G_LicenceStruct.IS_MAIN_PACKAGE_Registered Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If m_MainBase Is Nothing Then
                m_MainBase = New DRATATO.frm_Main_Base
            End If
            m_MainBase.WindowState = FormWindowState.Maximized
            m_MainBase.Activate()
            m_MainBase.ShowDialog()
        Catch exT As System.Threading.ThreadAbortException
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

#End Region

#Region "KAMPANJE- module"

    ''' <summary>
    ''' Opens the campaign module modally. Its form comes from SOLROMEX and is kept and reused like
    ''' the other modules.
    ''' </summary>
    Public Sub SHOW_CAMPAIGN_MODULE()
        Try
            If Not G_LicenceStruct.IS_Campaigns_Registered Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If m_MainKampanje Is Nothing Then
                m_MainKampanje = New SOLROMEX.frm_Main_Campaign
            End If
            m_MainKampanje.WindowState = FormWindowState.Maximized
            m_MainKampanje.Activate()
            m_MainKampanje.ShowDialog()
        Catch exT As System.Threading.ThreadAbortException
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

#End Region

End Class
