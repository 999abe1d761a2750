' Modal wait dialog that runs one fiscalization web-service request, or a batch of them, on a
' BackgroundWorker and closes itself when the work ends. The constructor stores the host,
' certificate, mode and input object and shapes the labels for that mode. Load starts bw_main,
' whose DoWork casts the input by mode and calls one bw_main_DoWork_* method. Each of those builds
' request XML, passes it through the certificate object, wraps it with DodajSoapEnvelope, posts it
' with SendSoapMessage and stores the reply on the object. The batch mode walks a DataView of
' bills, saves each result through DAL_DB_FINANCE and reports progress to the UI thread, where
' Cancel can stop it. Callers read var_ResultObject, Var_ErrorDescription and the counters after
' ShowDialog returns, because DialogResult is set to OK on both the success and the failure path.
Imports DRATATO

Public Class frm_PUBLIC_fiskalizacija_please_wait

    'BG_WORKER ----------------------------------------------------------------------------------

    Dim FormCloseOK As Boolean = False

    Dim Var_WebServiceIndex As mod_Global_FIN.WebService_Info
    ''' <summary>
    ''' Left empty on success; DoWork's catch puts the exception message here, so it is the caller's
    ''' only sign that a single-object request failed.
    ''' </summary>
    Public Var_ErrorDescription As String
    Dim var_SendObject As Object
    ''' <summary>
    ''' Set to the same object that was passed in, after the worker has filled its XML and result
    ''' fields; the batch path never assigns it, so it stays Nothing in that mode.
    ''' </summary>
    Public var_ResultObject As Object

    Dim v_certifikat As cls_fis_certifikat
    Dim v_WEB_SERVICE_HOST As String
    ''' <summary>
    ''' These three counters are reset at the start of DoWork and are only incremented by the batch
    ''' loop, on the worker thread; the UI reads them in ProgressChanged.
    ''' </summary>
    Public count_TOTAL As Integer    'racuni
    Public count_OK As Integer       'racuni
    Public count_ERRORS As Integer   'racuni
    ''' <summary>
    ''' Raised on the UI thread from bw_main_ProgressChanged with each progress snapshot, so only
    ''' the batch mode ever raises it.
    ''' </summary>
    Public Event ProgressChangeEvent(ByVal inObj As cls_fis_progress)
    ''' <summary>
    ''' Set by the Cancel handler on the UI thread and polled by the batch loop before each row;
    ''' once True it stays True.
    ''' </summary>
    Dim ProcessCanceled As Boolean = False
    Dim ThreadWaitMiliSec_Multi As Integer
    Dim ThreadWaitMiliSec_Main As Integer
    'END BG_WORKER ------------------------------------------------------------------------------

    'OBJECT
    '------------------------------------------------------------------------------------------------------------
    Public RandomClass As New Random
    ''' <summary>
    ''' Shared progress state that the batch loop mutates row by row; each report passes a new
    ''' cls_fis_progress built from it instead of this instance itself.
    ''' </summary>
    Public oRes As New cls_fis_progress


    '------------------------------------------------------------------------------------------------------------
    'END OBJECT

    ''' <summary>
    ''' konstruktor za single udar, gde re SENDED object
    ''' </summary>
    Sub New(ByVal WebServiceHost As String,
            ByVal Certifikat As cls_fis_certifikat,
            ByVal WebServiceIndex As mod_Global_FIN.WebService_Info,
            ByVal SendObject As Object)
        ' Fields must be assigned before the Select below, which branches on Var_WebServiceIndex
        ' to decide which controls show.
        Try
            InitializeComponent()

            Var_WebServiceIndex = WebServiceIndex
            var_SendObject = SendObject
            v_certifikat = Certifikat
            v_WEB_SERVICE_HOST = WebServiceHost


            ResetAllData()
            SetAllStaticStrings()

            ' Passed to Thread.Sleep at the end of DoWork, so the worker returns without an added
            ' delay after the request.
            ThreadWaitMiliSec_Main = 0      'ovo je bitno
            ThreadWaitMiliSec_Multi = 100

            ' Only RACUNI_NAKNADNO shows the Cancel button, counters and progress bar and keeps
            ' the designer height; every other listed mode hides them and shrinks the form to 237
            ' pixels.
            Select Case Var_WebServiceIndex
                Case mod_Global_FIN.WebService_Info.ECHO
                    lbl_MESSAGE.Text = mod_Language.str_FiskPleaseWait_MainMsg_ECHO
                    UltraButton_Cancel.Visible = False

                    lbl_br_potp_racuna.Visible = False
                    lbl_br_obradenih_racuna.Visible = False
                    lbl_br_error_racuna.Visible = False

                    lbl_br_potp_racuna_STAT.Visible = False
                    lbl_br_obradenih_racuna_STAT.Visible = False
                    lbl_br_error_racuna_STAT.Visible = False

                    lbl_progress_current_item.Visible = False
                    lbl_progress_counter.Visible = False

                    lbl_progress_current_item.Visible = False
                    lbl_progress_counter.Visible = False
                    ProgressBar_Main.Visible = False

                    Me.Height = 237


                Case mod_Global_FIN.WebService_Info.POSLOVNI_PROSTOR_PODACI
                    lbl_MESSAGE.Text = mod_Language.str_FiskPleaseWait_MainMsg_POSLOVNI_PROSTOR
                    UltraButton_Cancel.Visible = False

                    lbl_br_potp_racuna.Visible = False
                    lbl_br_obradenih_racuna.Visible = False
                    lbl_br_error_racuna.Visible = False

                    lbl_br_potp_racuna_STAT.Visible = False
                    lbl_br_obradenih_racuna_STAT.Visible = False
                    lbl_br_error_racuna_STAT.Visible = False

                    lbl_progress_current_item.Visible = False
                    lbl_progress_counter.Visible = False

                    lbl_progress_current_item.Visible = False
                    lbl_progress_counter.Visible = False
                    ProgressBar_Main.Visible = False

                    Me.Height = 237

                Case mod_Global_FIN.WebService_Info.RACUN_REALTIME
                    lbl_MESSAGE.Text = mod_Language.str_FiskPleaseWait_MainMsg_POTPIS_RACUNA
                    UltraButton_Cancel.Visible = False

                    lbl_br_potp_racuna.Visible = False
                    lbl_br_obradenih_racuna.Visible = False
                    lbl_br_error_racuna.Visible = False

                    lbl_br_potp_racuna_STAT.Visible = False
                    lbl_br_obradenih_racuna_STAT.Visible = False
                    lbl_br_error_racuna_STAT.Visible = False

                    lbl_progress_current_item.Visible = False
                    lbl_progress_counter.Visible = False

                    lbl_progress_current_item.Visible = False
                    lbl_progress_counter.Visible = False
                    ProgressBar_Main.Visible = False

                    Me.Height = 237

                Case mod_Global_FIN.WebService_Info.RACUN_NAKNADNO
                    lbl_MESSAGE.Text = mod_Language.str_FiskPleaseWait_MainMsg_POTPIS_RACUNA
                    UltraButton_Cancel.Visible = False

                    lbl_br_potp_racuna.Visible = False
                    lbl_br_obradenih_racuna.Visible = False
                    lbl_br_error_racuna.Visible = False

                    lbl_br_potp_racuna_STAT.Visible = False
                    lbl_br_obradenih_racuna_STAT.Visible = False
                    lbl_br_error_racuna_STAT.Visible = False

                    lbl_progress_current_item.Visible = False
                    lbl_progress_counter.Visible = False

                    lbl_progress_current_item.Visible = False
                    lbl_progress_counter.Visible = False
                    ProgressBar_Main.Visible = False

                    Me.Height = 237

                ' Batch mode: the height is left as designed so the counter and progress rows fit.
                Case mod_Global_FIN.WebService_Info.RACUNI_NAKNADNO
                    lbl_MESSAGE.Text = mod_Language.str_FiskPleaseWait_MainMsg_NAKNADNI_POTPIS_RACUNA
                    UltraButton_Cancel.Visible = True

                    lbl_br_potp_racuna.Visible = True
                    lbl_br_obradenih_racuna.Visible = True
                    lbl_br_error_racuna.Visible = True

                    lbl_br_potp_racuna_STAT.Visible = True
                    lbl_br_obradenih_racuna_STAT.Visible = True
                    lbl_br_error_racuna_STAT.Visible = True

                    lbl_progress_current_item.Visible = True
                    lbl_progress_counter.Visible = True

                    lbl_progress_current_item.Visible = True
                    lbl_progress_counter.Visible = True
                    ProgressBar_Main.Visible = True


                Case mod_Global_FIN.WebService_Info.RACUN_PROVJERA
                    lbl_MESSAGE.Text = "PROVJERA RAČUNA"
                    UltraButton_Cancel.Visible = False

                    lbl_br_potp_racuna.Visible = False
                    lbl_br_obradenih_racuna.Visible = False
                    lbl_br_error_racuna.Visible = False

                    lbl_br_potp_racuna_STAT.Visible = False
                    lbl_br_obradenih_racuna_STAT.Visible = False
                    lbl_br_error_racuna_STAT.Visible = False

                    lbl_progress_current_item.Visible = False
                    lbl_progress_counter.Visible = False

                    lbl_progress_current_item.Visible = False
                    lbl_progress_counter.Visible = False
                    ProgressBar_Main.Visible = False

                    Me.Height = 237

            End Select

        Catch ex As Exception
            mod_Log.ErrorFileWrite("611090092200" & Chr(13) & Chr(10) & ex.ToString)
        End Try
    End Sub

#Region "GENERIC PART ------------------------------------------------------------------------------------------"


    ''' <summary>
    ''' Assigning a new worker to bw_main rewires the Handles clauses to it, so DoWork,
    ''' ProgressChanged and RunWorkerCompleted fire for this instance; work therefore starts only
    ''' once the form loads.
    ''' </summary>
    Private Sub frm_fiskalizacija_please_wait_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try
            'STARTAJ WORKER
            bw_main = New System.ComponentModel.BackgroundWorker
            bw_main.RunWorkerAsync()

        Catch ex As Exception
            mod_Log.ErrorFileWrite("611090092201" & Chr(13) & Chr(10) & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Blocks the title-bar close button and Alt+F4 while work runs; closing by setting
    ''' DialogResult also passes through here, which is why FormCloseOK is set first.
    ''' </summary>
    Private Sub frm_fiskalizacija_please_wait_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            If Not FormCloseOK Then
                e.Cancel = True
            End If
        Catch ex As Exception
            mod_Log.ErrorFileWrite("611090092202" & Chr(13) & Chr(10) & ex.ToString)
        End Try

    End Sub


    Private Sub frm_fiskalizacija_please_wait_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        Try
            ' Escape is routed to the Cancel handler, so it gets the same mode check and
            ' confirmation prompt as the button.
            If e.KeyCode = Keys.Escape Then
                UltraButton_Cancel_Click(Nothing, Nothing)
            End If
        Catch ex As Exception
            mod_Log.ErrorFileWrite("611090092203" & Chr(13) & Chr(10) & ex.ToString)
        End Try

    End Sub


    ''' <summary>
    ''' Fills captions and the static label texts from mod_Language; counter values are filled
    ''' separately by ProgressChanged.
    ''' </summary>
    Public Sub SetAllStaticStrings()
        Try
            Me.Text = mod_Language.str_FiskPleaseWait_Caption
            lbl_description.Text = mod_Language.str_FiskPleaseWait_DESCRIPTION

            lbl_br_potp_racuna_STAT.Text = mod_Language.str_FiskPleaseWait_BR_POTPISANIH_RACUNA
            lbl_br_obradenih_racuna_STAT.Text = mod_Language.str_FiskPleaseWait_BR_OBRADENIH_RACUNA
            lbl_br_error_racuna_STAT.Text = mod_Language.str_FiskPleaseWait_BR_ERROR_RACUNA

            UltraButton_Cancel.Text = mod_Language.str_FiskPleaseWait_Btn_CANCEL

        Catch ex As Exception
            mod_Log.ErrorFileWrite("611090092204" & Chr(13) & Chr(10) & ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Blanks the value labels and zeroes the bar, so nothing shows before the first progress
    ''' report arrives.
    ''' </summary>
    Private Sub ResetAllData()
        Try

            lbl_br_potp_racuna.Text = ""
            lbl_br_obradenih_racuna.Text = ""
            lbl_br_error_racuna.Text = ""

            lbl_progress_current_item.Text = ""
            lbl_progress_counter.Text = ""
            ProgressBar_Main.Value = 0


        Catch ex As Exception
            mod_Log.ErrorFileWrite("611090092205" & Chr(13) & Chr(10) & ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Does not close the form: it only sets ProcessCanceled, and the batch loop exits at its next
    ''' row check, after which the worker closes the dialog.
    ''' </summary>
    Private Sub UltraButton_Cancel_Click(sender As Object, e As EventArgs) Handles UltraButton_Cancel.Click
        Try

            'Can-cell SAMO ZA FUNKCIJU bw_main_DoWork_RACUNI_NAKNADNO
            If Var_WebServiceIndex <> mod_Global_FIN.WebService_Info.RACUNI_NAKNADNO Then
                Return
            End If

            ' A second click or Escape after a confirmed stop returns here without asking again.
            If ProcessCanceled Then Return


            If MessageBox.Show(mod_Language.str_FiskPleaseWait_MsgBox_Ask_STOP, "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                ProcessCanceled = True
            End If


        Catch ex As Exception
            mod_Log.ErrorFileWrite("611090092206" & Chr(13) & Chr(10) & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Runs on the worker thread; any exception from a cast or a single-object worker method lands
    ''' in the catch below, which records the message and still closes the dialog with OK.
    ''' </summary>
    Public Sub bw_main_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bw_main.DoWork
        Try
            count_TOTAL = 0
            count_OK = 0
            count_ERRORS = 0
            ' Must be True before the batch loop calls ReportProgress, which BackgroundWorker
            ' otherwise rejects with an exception.
            bw_main.WorkerReportsProgress = True
            Var_ErrorDescription = ""
            oRes.ErrorText = ""
            oRes.Curent_Item = ""
            oRes.Counter_Curent = 0
            oRes.Counter_MAX = 0

            ' var_SendObject must match the mode: a bill for the single-bill modes, a DataView of
            ' rows with a BL_ID column for RACUNI_NAKNADNO; a mismatch fails the CType and reaches
            ' the catch.
            Select Case Var_WebServiceIndex
                Case mod_Global_FIN.WebService_Info.ECHO
                    Dim inObj As cls_fis_ws_echo = CType(var_SendObject, cls_fis_ws_echo)
                    bw_main_DoWork_ECHO(inObj)

                Case mod_Global_FIN.WebService_Info.POSLOVNI_PROSTOR_PODACI
                    Dim inObj As FIS_PoslovniProstor = CType(var_SendObject, FIS_PoslovniProstor)
                    bw_main_DoWork_POSLOVNI_PROSTOR(inObj)

                Case mod_Global_FIN.WebService_Info.RACUN_REALTIME
                    Dim inObj As FIN_Bill = CType(var_SendObject, FIN_Bill)
                    bw_main_DoWork_RACUN_REALTIME(inObj)

                Case mod_Global_FIN.WebService_Info.RACUN_NAKNADNO
                    Dim inObj As FIN_Bill = CType(var_SendObject, FIN_Bill)
                    bw_main_DoWork_RACUN_NAKNADNO(inObj)

                Case mod_Global_FIN.WebService_Info.RACUNI_NAKNADNO
                    Dim inDView As DataView = CType(var_SendObject, DataView)
                    bw_main_DoWork_RACUNI_NAKNADNO(inDView)

                Case mod_Global_FIN.WebService_Info.RACUN_PROVJERA
                    Dim inObj As FIN_Bill = CType(var_SendObject, FIN_Bill)
                    bw_main_DoWork_RACUN_PROVIJERA_TEST(inObj)

                Case mod_Global_FIN.WebService_Info.NAPOJNICA
                    Dim inObj As FIN_Bill = CType(var_SendObject, FIN_Bill)
                    bw_main_DoWork_NAPOJNICA_REALTIME(inObj)

            End Select


            ' ThreadWaitMiliSec_Main is 0, set in the constructor, so this sleep adds no wait.
            System.Threading.Thread.Sleep(ThreadWaitMiliSec_Main)

            ' FormCloseOK goes first so the FormClosing handler does not cancel the close that
            ' setting DialogResult triggers.
            FormCloseOK = True
            DialogResult = DialogResult.OK

        Catch ex As Exception
            ' Only the message is kept; the caller tells failure from success by a non-empty
            ' Var_ErrorDescription, not by DialogResult.
            Var_ErrorDescription = ex.Message
            FormCloseOK = True
            DialogResult = DialogResult.OK
        End Try

    End Sub

    ''' <summary>
    ''' Runs on the UI thread for each ReportProgress call; the percentage argument is always 0, so
    ''' everything is taken from the UserState snapshot.
    ''' </summary>
    Private Sub bw_main_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles bw_main.ProgressChanged
        Try
            Dim inObj As cls_fis_progress = CType(e.UserState, cls_fis_progress)

            ' An empty Curent_Item leaves the previous item text on screen instead of blanking it.
            If inObj.Curent_Item <> "" Then
                lbl_progress_current_item.Text = inObj.Curent_Item
            End If

            If inObj.Counter_MAX <> 0 Then
                lbl_progress_counter.Text = inObj.Counter_Curent & "/" & inObj.Counter_MAX
                ' Example: Counter_Curent 3 of Counter_MAX 8 gives 100*3/8 = 37.5, which CInt
                ' rounds to even, 38.
                ProgressBar_Main.Value = CInt(100 * inObj.Counter_Curent / inObj.Counter_MAX)
            Else
                lbl_progress_counter.Text = ""
                ProgressBar_Main.Value = 0

            End If

            ' Counters are read from the fields the worker thread updates, not from the snapshot,
            ' and are assigned to Text through implicit conversion.
            lbl_br_potp_racuna.Text = count_OK
            lbl_br_obradenih_racuna.Text = count_TOTAL
            lbl_br_error_racuna.Text = count_ERRORS

            lbl_progress_current_item.Refresh()
            lbl_progress_counter.Refresh()
            ' Subscribers get the snapshot, including ObjSend, the bill as returned by
            ' BILL_Update_Fiskal, or Nothing when the row failed before that.
            RaiseEvent ProgressChangeEvent(inObj)
        Catch ex As Exception
            mod_Log.ErrorFileWrite("611090092209" & Chr(13) & Chr(10) & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Runs on the UI thread after DoWork returns and sets the same close flags again, keeping the
    ''' order of FormCloseOK before DialogResult.
    ''' </summary>
    Private Sub bw_main_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bw_main.RunWorkerCompleted
        Try

            FormCloseOK = True
            DialogResult = DialogResult.OK
        Catch ex As Exception
            mod_Log.ErrorFileWrite("611090092210" & Chr(13) & Chr(10) & ex.ToString)
        End Try
    End Sub

#End Region

#Region "LOGIKA - WORKER RUN -------------------------------------------------------------------------"


    ''' <summary>
    ''' Echo request: the unsigned XML is reused as the "signed" document and no FillResultData is
    ''' called, so the raw reply sits in XML_result.
    ''' </summary>
    Public Sub bw_main_DoWork_ECHO(ByVal inObj As cls_fis_ws_echo)

        inObj.XML_zahtjev = inObj.GetXML()                                                          'GetXML (gold XML bez potpisa)
        inObj.XML_zahtjev_potpisani = inObj.XML_zahtjev
        ' DodajSoapEnvelope reloads and returns the document it was given, so after this line all
        ' three request properties refer to one document holding the full envelope.
        inObj.XML_zahtjev_with_SOAP = DodajSoapEnvelope(inObj.XML_zahtjev_potpisani)            'dodaj SOAP

        inObj.XML_result = SendSoapMessage(inObj.XML_zahtjev_with_SOAP)

        var_ResultObject = inObj
    End Sub

    ''' <summary>
    ''' Steps run in a fixed order: build XML, pass it with the object's ID to the certificate, wrap
    ''' it, send it, then let FillResultData read XML_result.
    ''' </summary>
    Public Sub bw_main_DoWork_POSLOVNI_PROSTOR(ByVal inObj As FIS_PoslovniProstor)

        inObj.XML_zahtjev = inObj.GetXML()                                                          'GetXML (gold XML bez potpisa)
        ' DodajSoapEnvelope later rewrites this same document in place, so XML_zahtjev_potpisani
        ' ends up holding the envelope too.
        inObj.XML_zahtjev_potpisani = v_certifikat.PotpisiXmlDokument(inObj.XML_zahtjev, inObj.ID)  'potpisi XML
        inObj.XML_zahtjev_with_SOAP = DodajSoapEnvelope(inObj.XML_zahtjev_potpisani)            'dodaj SOAP

        inObj.XML_result = SendSoapMessage(inObj.XML_zahtjev_with_SOAP)
        ' Called after the send returns, even when the reply is a SOAP fault document taken from
        ' an HTTP error response.
        inObj.FillResultData()

        var_ResultObject = inObj
    End Sub


    Public Sub bw_main_DoWork_RACUN_REALTIME(ByVal inObj As FIN_Bill)

        inObj.XML_zahtjev = inObj.GetXML()
        inObj.XML_zahtjev_potpisani = v_certifikat.PotpisiXmlDokument(inObj.XML_zahtjev, inObj.ID)  'potpisi XML
        inObj.XML_zahtjev_with_SOAP = DodajSoapEnvelope(inObj.XML_zahtjev_potpisani)

        inObj.XML_result = SendSoapMessage(inObj.XML_zahtjev_with_SOAP)
        inObj.FillResultData()

        var_ResultObject = inObj
    End Sub


    Public Sub bw_main_DoWork_NAPOJNICA_REALTIME(ByVal inObj As FIN_Bill)

        inObj.XML_zahtjev = inObj.GetXML_NAPOJNICE()
        inObj.XML_zahtjev_potpisani = v_certifikat.PotpisiXmlDokument(inObj.XML_zahtjev, inObj.ID)  'potpisi XML
        inObj.XML_zahtjev_with_SOAP = DodajSoapEnvelope(inObj.XML_zahtjev_potpisani)

        inObj.XML_result = SendSoapMessage(inObj.XML_zahtjev_with_SOAP)
        inObj.FillResultData()

        var_ResultObject = inObj
    End Sub


    ''' <summary>
    ''' Marks the bill as delivered late and stamps the send time before GetXML, so both values are
    ''' in place when the request XML is built.
    ''' </summary>
    Public Sub bw_main_DoWork_RACUN_NAKNADNO(ByVal inObj As FIN_Bill)

        inObj.Fisk_fis_vrijeme_slanja = Now
        inObj.Fisk_naknadna_dostava = True
        inObj.XML_zahtjev = inObj.GetXML()
        inObj.XML_zahtjev_potpisani = v_certifikat.PotpisiXmlDokument(inObj.XML_zahtjev, inObj.ID)  'potpisi XML
        inObj.XML_zahtjev_with_SOAP = DodajSoapEnvelope(inObj.XML_zahtjev_potpisani)

        inObj.XML_result = SendSoapMessage(inObj.XML_zahtjev_with_SOAP)
        inObj.FillResultData()

        var_ResultObject = inObj
    End Sub


    ''' <summary>
    ''' Check request: uses GetXML_Provjera and FillResultData_provjera instead of the normal
    ''' request and result methods; the send time is left as it was.
    ''' </summary>
    Public Sub bw_main_DoWork_RACUN_PROVIJERA_TEST(ByVal inObj As FIN_Bill)

        inObj.Fisk_fis_vrijeme_slanja = inObj.Fisk_fis_vrijeme_slanja
        inObj.XML_zahtjev = inObj.GetXML_Provjera()
        inObj.XML_zahtjev_potpisani = v_certifikat.PotpisiXmlDokument(inObj.XML_zahtjev, inObj.ID)  'potpisi XML
        inObj.XML_zahtjev_with_SOAP = DodajSoapEnvelope(inObj.XML_zahtjev_potpisani)

        inObj.XML_result = SendSoapMessage(inObj.XML_zahtjev_with_SOAP)
        inObj.FillResultData_provjera()

        var_ResultObject = inObj
    End Sub


    ''' <summary>
    ''' Each row is processed on its own: a failure is counted and reported, and the loop moves on
    ''' to the next row.
    ''' </summary>
    Public Sub bw_main_DoWork_RACUNI_NAKNADNO(ByVal inDView As DataView)


        Dim count As Integer
        Dim maxCount As Integer = inDView.Count

        oRes.ErrorText = ""
        oRes.Curent_Item = ""
        oRes.Counter_Curent = 0
        oRes.Counter_MAX = maxCount

        Dim inObj As FIN_Bill
        Dim dalFinance As New DAL_DB_FINANCE(mod_Global.G_ConString)

        ' maxCount is read once at the start, so rows are taken by position 0 to Count-1 as the
        ' view stood then.
        For count = 0 To maxCount - 1
            Try
                ' Checked only at the top of each pass: with 10 rows and a stop confirmed during
                ' row 4, row 4 finishes and is counted, then the loop exits with count_TOTAL at 4.
                If ProcessCanceled Then
                    Exit For
                End If

                oRes.ErrorText = ""
                oRes.Curent_Item = ""
                oRes.ObjSend = Nothing
                oRes.Counter_Curent = count + 1

                Dim rowView As DataRowView = inDView(count)
                ' The bill is rebuilt from its BL_ID, so the view only needs to supply the ID
                ' column.
                Dim billID As Integer = CInt(GetValue(rowView.Row, "BL_ID"))
                inObj = New FIN_Bill(billID)

                inObj.Fisk_fis_vrijeme_slanja = Now
                inObj.Fisk_naknadna_dostava = True
                oRes.Curent_Item = inObj.BROJRACUNA

                inObj.XML_zahtjev = inObj.GetXML()
                inObj.XML_zahtjev_potpisani = v_certifikat.PotpisiXmlDokument(inObj.XML_zahtjev, inObj.ID)  'potpisi XML
                inObj.XML_zahtjev_with_SOAP = DodajSoapEnvelope(inObj.XML_zahtjev_potpisani)

                inObj.XML_result = SendSoapMessage(inObj.XML_zahtjev_with_SOAP)
                inObj.FillResultData()
                ' The object returned by BILL_Update_Fiskal replaces inObj, and its Fisk_greska
                ' decides below whether the row counts as OK or as an error.
                inObj = dalFinance.BILL_Update_Fiskal(inObj)

                oRes.ObjSend = inObj

                ' Example: 5 rows where 2 replies carry a Fisk_greska and 1 throws end as count_OK
                ' 2, count_ERRORS 3, count_TOTAL 5.
                If inObj.Fisk_greska = "" Then
                    count_OK += 1
                Else
                    count_ERRORS += 1
                End If
                count_TOTAL += 1

                ' ReportProgress posts to the UI thread without waiting, so the handler may run
                ' after oRes has changed for the next row.
                bw_main.ReportProgress(0, New cls_fis_progress(oRes))
            Catch ex As Exception
                ' Exceptions count as errors as well; oRes keeps the bill number if it was set
                ' before the failure, and ErrorText carries the message to the UI.
                count_ERRORS += 1
                count_TOTAL += 1
                oRes.ErrorText = ex.Message
                bw_main.ReportProgress(0, New cls_fis_progress(oRes))
            End Try
        Next

    End Sub


    ''' <summary>
    ''' Wraps the root of the given document in a SOAP Envelope/Body, copying the root's name and
    ''' attributes (namespace declarations included) and its inner XML.
    ''' </summary>
    Private Function DodajSoapEnvelope(ByVal dokument As System.Xml.XmlDocument) As System.Xml.XmlDocument
        Try
            ' A missing, empty or rootless document returns Nothing without building an envelope.
            If dokument Is Nothing OrElse String.IsNullOrEmpty(dokument.InnerXml) OrElse dokument.DocumentElement Is Nothing Then
                Return Nothing
            End If

            Dim soapEnv As New System.Text.StringBuilder()
            soapEnv.Append("<soapenv:Envelope xmlns:soapenv=""http://schemas.xmlsoap.org/soap/envelope/"" xmlns:xsd=""http://www.w3.org/2001/XMLSchema"" xmlns:xsi=""http://www.w3.org/2001/XMLSchemainstance"">")
            soapEnv.Append("<soapenv:Body>")
            ' The root start tag is rebuilt by hand from DocumentElement.Name and each attribute's
            ' Name and Value, so any prefix on the root is kept as written.
            soapEnv.Append(String.Format("<{0}", dokument.DocumentElement.Name))
            For i As Integer = 0 To dokument.DocumentElement.Attributes.Count - 1
                soapEnv.Append(String.Format(" {0}=""{1}""", dokument.DocumentElement.Attributes(i).Name, dokument.DocumentElement.Attributes(i).Value))
            Next
            soapEnv.Append(">")
            ' Children are copied as raw inner XML, so their own markup, including any namespace
            ' declarations they repeat, passes through unchanged.
            soapEnv.Append(dokument.DocumentElement.InnerXml)
            soapEnv.Append(String.Format("</{0}>", dokument.DocumentElement.Name))
            soapEnv.Append("</soapenv:Body>")
            soapEnv.Append("</soapenv:Envelope>")

            Dim soapEnvelopeString As String = soapEnv.ToString()

            ' replace zaglavlje...
            ' ovdje namjerno namjestam namespace prvom XML tagu koji nije deklariran u SOAP headeru, jer ce se tada xmldokument fixati
            ' ispravno sa namespace-om u donjem dijelu <xml>
            soapEnvelopeString = soapEnvelopeString.Replace("<tns:Zaglavlje xmlns:tns=""http://www.apis-it.hr/fin/2012/types/f73"">", "<tns:Zaglavlje>")
            ' These replacements match only the exact start-tag text, including attribute order
            ' and quoting; a tag written any other way is left as it is.
            soapEnvelopeString = soapEnvelopeString.Replace("<tns:Racun xmlns:tns=""http://www.apis-it.hr/fin/2012/types/f73"">", "<tns:Racun>")

            ' Loading into the caller's document replaces its content, so the signed document the
            ' caller passed in becomes the envelope.
            dokument.LoadXml(soapEnvelopeString)

            Return dokument
        Catch ex As Exception
            Throw New Exception("Greška kod dodavanja SOAP envelop-a: " & ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Posts the envelope and parses the reply as XML; a WebException that carries a response body
    ''' returns that body parsed as XML, so HTTP error replies with a SOAP fault come back as a
    ''' normal result.
    ''' </summary>
    Private Function SendSoapMessage(ByVal soapMessage As System.Xml.XmlDocument) As System.Xml.XmlDocument
        Dim result As New System.Xml.XmlDocument()
        Try
            Dim uri As New Uri(v_WEB_SERVICE_HOST)
            Dim webReq As System.Net.HttpWebRequest = DirectCast(System.Net.WebRequest.Create(uri), System.Net.HttpWebRequest)
            ' This sets the protocol for every connection in the process; it runs before
            ' GetRequestStream opens the connection, so this request already uses TLS 1.2.
            System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls12

            If webReq IsNot Nothing Then
                webReq.ContentType = "text/xml"
                webReq.Method = "POST"
                ' The body is InnerXml encoded as UTF-8, and ContentLength is set from the byte
                ' count, not the character count, so multi-byte characters are sized correctly.
                Dim bPost As Byte() = System.Text.Encoding.UTF8.GetBytes(soapMessage.InnerXml)

                ' The request is sent as HTTP/1.0.
                webReq.ProtocolVersion = System.Net.HttpVersion.Version10
                webReq.ContentLength = bPost.Length
                Using rs As System.IO.Stream = webReq.GetRequestStream()
                    rs.Write(bPost, 0, bPost.Length)
                End Using


                '------------------------------
                Using webResp As System.Net.WebResponse = webReq.GetResponse()
                If webResp IsNot Nothing Then
                    Dim dataRes As System.IO.Stream = webResp.GetResponseStream()
                    Dim encoding As System.Text.Encoding = System.Text.Encoding.GetEncoding("utf-8")
                    Using sr As System.IO.StreamReader = New System.IO.StreamReader(dataRes, encoding)

                    Dim get_back As String = sr.ReadToEnd()

                    result = New System.Xml.XmlDocument()
                    ' A reply that is not well-formed XML throws XmlException here; it is not a
                    ' WebException, so it leaves this method and reaches the caller's catch.
                    result.LoadXml(get_back)
                    End Using
                Else
                    Throw New Exception("Greška kod primanja odgovora od strane servera.")
                End If
                End Using
            End If
        Catch ex As System.Net.WebException
            ' Without a response (DNS, connect or timeout failures) a new exception with the
            ' status and message is thrown; with one, its body is parsed as XML and returned
            ' instead.
            Dim response As System.Net.WebResponse = ex.Response

            If response Is Nothing Then
                Throw New Exception("Greška kod slanja SOAP poruke. Status:" & ex.Status & "   Opis:" & ex.Message)
            Else
                Using responseStream As System.IO.Stream = response.GetResponseStream()
                    Dim sr As New System.IO.StreamReader(responseStream)
                    Dim xmlFault As New System.Xml.XmlDocument()
                    xmlFault.Load(sr)
                    result = xmlFault
                End Using
            End If
        End Try

        ' Still an empty XmlDocument if webReq was Nothing, since no request was sent in that
        ' case.
        Return result
    End Function


#End Region

End Class
