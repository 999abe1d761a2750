' Runs one numbered database action on a BackgroundWorker while a modal wait dialog is on screen,
' and then closes the dialog so the caller can read the outcome. The caller chooses the action and
' its argument with SetAction and shows the form, and Load then starts the worker; SetAction2
' instead starts the worker at the moment it is called. DoWork maps DBaseActionIndex to a single
' data-layer call and puts the result in ResObj, in a shared global, or in both. It records
' success in isOK, or the processed error text in m_bw_ErrMess. The form refuses every close until
' isCloseOK is set, which happens on worker completion, in myClose, or after the user confirms the
' cancel prompt.
Imports DRATATO

Public Class frm_BASE_DB_Get
    ''' <summary>
    ''' Gate read by FormClosing: while it is False every close request is cancelled, including the
    ''' title-bar button, Alt+F4 and Me.Close. Every path that ends the dialog sets it to True
    ''' before assigning DialogResult, because assigning DialogResult starts a close that this gate
    ''' would otherwise cancel.
    ''' </summary>
    Dim isCloseOK As Boolean = False
    Dim m_bw_Name As Integer
    ''' <summary>
    ''' Written only in DoWork's Catch, from GetErrorMessage applied to the exception text. Nothing
    ''' here clears it on success, so it is meaningful only when isOK is False after the dialog
    ''' returns.
    ''' </summary>
    Public m_bw_ErrMess As String
    ''' <summary>
    ''' Chooses the Case in DoWork. DoWork reads this field directly on the worker thread, so it
    ''' must hold its final value before the worker starts. The copy passed to RunWorkerAsync is not
    ''' read by DoWork. An index that matches no Case runs nothing and still ends with isOK True.
    ''' </summary>
    Public DBaseActionIndex As Integer
    ''' <summary>
    ''' Typed Object, so each Case converts it implicitly to what its call needs: an Integer ID, an
    ''' entity such as APP_DB_ITEM or WO_WorkOrder, a BASE_FILTER, or a value passed through
    ''' unchanged. A value of the wrong kind throws InvalidCastException inside DoWork's Try, and
    ''' the run then ends with isOK False.
    ''' </summary>
    Public ArgumentObj As Object
    ''' <summary>
    ''' The real success flag. Completion sets DialogResult to OK whether or not the work threw, so
    ''' callers must test this field. It becomes True only after the selected Case returns, and
    ''' False when any exception reaches DoWork's Catch.
    ''' </summary>
    Public isOK As Boolean
    ''' <summary>
    ''' Receives whatever the chosen Case produces: a DataTable, an entity built from an ID, a bare
    ''' new ID (action 333), or a reference to a list that was also stored in a global. It is not
    ''' reset at the start of a run. Actions that never assign it leave it Nothing on a freshly
    ''' created form.
    ''' </summary>
    Public ResObj As Object
    ''' <summary>
    ''' Constructor for a caller-supplied wait message. The default text is loaded first and then
    ''' replaced, so a non-blank sDisplayString always wins over the static text.
    ''' </summary>
    Sub New(ByVal sDisplayString As String)

        ' This call is required by the designer.
        InitializeComponent()

        ' Must run after InitializeComponent because it writes to lblMessage, which only exists
        ' once the designer code has created it.
        LoadStaticStrings()

        ' Add any initialization after the InitializeComponent() call.
        If sDisplayString.Trim = "" Then
            lblMessage.Text = ""
        Else
            lblMessage.Text = sDisplayString
        End If
    End Sub
    ''' <summary>
    ''' Fills lblMessage through SetControlStaticText using the BASE_MESSAGE_DB_IN_PROGRES key. Any
    ''' exception is shown in a message box and then swallowed, so building the form still completes
    ''' when the text lookup fails.
    ''' </summary>
    Sub LoadStaticStrings()
        Try
            ' The trailing True is passed through to SetControlStaticText unchanged. Both
            ' constructors rely on this single call for the label's default wording.
            Call SetControlStaticText(lblMessage, "BASE_MESSAGE_DB_IN_PROGRES", True)

        Catch ex As Exception
            ' The caption also comes from a lookup, SetControlStatic, with "Greška" as its first
            ' argument, so the error box can show even when the first lookup failed.
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    ''' <summary>
    ''' Parameterless constructor. The label keeps exactly the text LoadStaticStrings loaded, with
    ''' no override step.
    ''' </summary>
    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        LoadStaticStrings()

        ' Add any initialization after the InitializeComponent() call.
    End Sub
    ''' <summary>
    ''' Blocks closing while work is running. Cancelling here means a user close during DoWork
    ''' leaves the dialog on screen. Only completion, myClose or the confirmed cancel click can end
    ''' it, because each sets isCloseOK first.
    ''' </summary>
    Private Sub frmDBcon_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Not isCloseOK Then
            e.Cancel = True
        End If
    End Sub
    ''' <summary>
    ''' Starts the work once the form is loading, so the modal loop already exists when
    ''' RunWorkerCompleted sets DialogResult. That assignment is what ends ShowDialog.
    ''' </summary>
    Private Sub frm_BASE_DB_Get_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' bwMain carries Handles clauses, so it is a WithEvents field. Assigning a new
        ' BackgroundWorker to it attaches DoWork and RunWorkerCompleted to that instance
        ' automatically, and each run therefore gets a fresh worker wired to the same handlers.
        bwMain = New System.ComponentModel.BackgroundWorker
        ' Returns at once. DoWork then runs on a thread-pool thread while this form keeps pumping
        ' messages and displaying lblMessage.
        bwMain.RunWorkerAsync(DBaseActionIndex)
    End Sub
    ''' <summary>
    ''' Lets outside code end the dialog the same way a finished worker does. The gate is opened
    ''' first so the close that DialogResult triggers is not cancelled in FormClosing. It does not
    ''' touch isOK, ResObj or the worker.
    ''' </summary>
    Public Sub myClose()
        isCloseOK = True
        Me.DialogResult = DialogResult.OK
    End Sub
    Public Sub FrmMsgbox_SetAllStaticStrings()

    End Sub
    ''' <summary>
    ''' Only stores the action and its argument; it starts nothing. It must be called before the
    ''' form is shown, because Load starts the worker and DoWork reads both fields. The argument
    ''' defaults to Nothing for actions that take no input, such as 309 or 602.
    ''' </summary>
    Public Sub SetAction(ByVal ActionIndex As Integer, Optional ByVal argument As Object = Nothing)
        DBaseActionIndex = ActionIndex
        ArgumentObj = argument
    End Sub
    ''' <summary>
    ''' Unlike SetAction, this starts the worker immediately instead of waiting for Load. Both
    ''' fields are assigned before RunWorkerAsync so the worker thread sees them already set. Its
    ''' completion still sets DialogResult and isCloseOK on this form.
    ''' </summary>
    Public Sub SetAction2(ByVal ActionIndex As Integer, ByVal argument As Object)
        DBaseActionIndex = ActionIndex
        ArgumentObj = argument
        bwMain = New System.ComponentModel.BackgroundWorker
        bwMain.RunWorkerAsync(DBaseActionIndex)
    End Sub

    ''' <summary>
    ''' Runs on the worker thread and talks to no controls. Every result goes out through ResObj,
    ''' isOK, m_bw_ErrMess or program-wide globals. Each Case builds its own data-layer object,
    ''' almost always from G_ConString, so no connection object is shared between runs.
    ''' </summary>
    Private Sub bwMain_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bwMain.DoWork
        Try
            ' Only the first matching Case runs, and there is no Case Else. An unknown index falls
            ' straight through to isOK = True with ResObj untouched. Case values are spread across
            ' unrelated ranges, for example 2, 322, 6851 and 9905, so a new action needs a number
            ' not already used anywhere in this list.
            Select Case DBaseActionIndex

                Case 322 'insert APP_ACTION_INDEX_INSERT_DB
                    ' Insert pattern, repeated for normatives, work orders and reservations: the
                    ' new ID returned by the data layer is written back into the caller's object,
                    ' and then a fresh item is built from that ID for ResObj.
                    Dim DataLayer As New DAL_DB_BASE_MODUL(G_ConString)
                    Dim argum As APP_DB_ITEM = ArgumentObj
                    ' If the insert throws, argum.ID keeps its old value and ResObj is not
                    ' assigned. If the insert succeeds but the APP_DB_ITEM constructor on the next
                    ' line throws, the row has been written even though isOK ends False.
                    argum.ID = DataLayer.APP_DATABASES_Insert(argum)
                    Me.ResObj = New APP_DB_ITEM(argum.ID)

                Case 323 'update APP_ACTION_INDEX_UPDATE_DB
                    Dim DataLayer As New DAL_DB_BASE_MODUL(G_ConString)
                    Dim argum As APP_DB_ITEM = ArgumentObj
                    ' Update pattern: the update's return value is not used. ResObj is rebuilt
                    ' from argum.ID, which the update leaves as it was passed in.
                    DataLayer.APP_DATABASES_Update(argum)
                    Me.ResObj = New APP_DB_ITEM(argum.ID)

                Case 324 'delete APP_ACTION_INDEX_DELETE_DB
                    Dim DataLayer As New DAL_DB_BASE_MODUL(G_ConString)
                    ' Delete actions such as 324, 674, 684, 306 and 335 never assign ResObj.
                    ' Success is signalled only through isOK.
                    DataLayer.APP_DATABASES_Delete(ArgumentObj)

                Case 679 ''ARTIKLI_LOKACIJE_GetBy_ART_ID 
                    Dim DLFin As New DAL_DB_FINANCE(G_ConString)
                    Me.ResObj = DLFin.ARTIKLI_LOKACIJE_GetBy_ART_ID(ArgumentObj)

                Case 732 ''RECEPTI_Get_By_Filter 
                    Dim DLFin As New DAL_DB_FINANCE(G_ConString)
                    Me.ResObj = DLFin.RECEPTI_Get_By_Filter(ArgumentObj)


                Case 731 ''RECEPT_POMAGALA_GetAll 
                    Dim DLFin As New DAL_DB_FINANCE(G_ConString)
                    ' Refreshes the shared G_POMAGALA list from the worker thread and then hands
                    ' that same reference to ResObj. Callers can therefore read either one, and
                    ' both see the list just loaded.
                    G_POMAGALA = DLFin.RECEPT_POMAGALA_GetAll
                    Me.ResObj = G_POMAGALA

                Case 733 ''BILLS_HZZO
                    Dim DLFin As New DAL_DB_FINANCE(G_ConString)
                    Me.ResObj = DLFin.BILLS_HZZO(ArgumentObj)

                Case 675 ''NORMATIVS_GetByID
                    Dim idID As Integer
                    Dim DLFin As New DAL_DB_NORMATIV(G_ConString)
                    ' Implicit Object-to-Integer conversion. A numeric argument such as 15 passes,
                    ' while something like a BASE_FILTER throws InvalidCastException and sends the
                    ' run to the Catch. MAT_Nornativ is then built from that ID.
                    idID = ArgumentObj
                    Me.ResObj = New MAT_Nornativ(idID)

                Case 672 ''NORMATIVS_Insert
                    Dim DLFin As New DAL_DB_NORMATIV(G_ConString)
                    Dim argument As MAT_Nornativ = ArgumentObj
                    argument.ID = DLFin.NORMATIVS_Insert(argument)
                    Me.ResObj = New MAT_Nornativ(argument.ID)

                Case 673 ''NORMATIVS_Update
                    Dim DLFin As New DAL_DB_NORMATIV(G_ConString)
                    Dim argument As MAT_Nornativ = ArgumentObj
                    DLFin.NORMATIVS_Update(argument)
                    Me.ResObj = New MAT_Nornativ(argument.ID)

                Case 674 ''NORMATIVS_Delete
                    Dim DLFin As New DAL_DB_NORMATIV(G_ConString)
                    DLFin.NORMATIVS_Delete(ArgumentObj)

                Case 671 ''NORMATIV_GetByID
                    Dim idID As Integer
                    ' Same ID-to-entity load as action 675, without creating a DAL_DB_NORMATIV.
                    ' The MAT_Nornativ constructor alone produces the result.
                    idID = ArgumentObj
                    Me.ResObj = New MAT_Nornativ(idID)

                Case 676 ''NORMATIV_KALKULACIJA
                    Dim DLFin As New DAL_DB_NORMATIV(G_ConString)
                    Me.ResObj = DLFin.NORMATIV_KALKULACIJA(ArgumentObj)

                Case 677 ''NORMATIVS_GetByFilter
                    Dim DLFin As New DAL_DB_NORMATIV(G_ConString)
                    Me.ResObj = DLFin.NORMATIVS_GetByFilter(ArgumentObj)

                Case 678 ''NORMATIVS_GetARTIKLI_WITH_NORMATIV_T2()
                    Dim DLFin As New DAL_DB_NORMATIV(G_ConString)
                    ' Takes no argument, so this action works with ArgumentObj left at Nothing.
                    Me.ResObj = DLFin.NORMATIVS_GetARTIKLI_WITH_NORMATIV_T2()

                    'DAL_DB_WORK_ORDER
                Case 685 ''WORKORDER_GetByID
                    Dim iID As Integer
                    Dim DLFin As New DAL_DB_WORK_ORDER(G_ConString)
                    ' The WO_WorkOrder constructor receives the converted Integer. A non-numeric
                    ' ArgumentObj fails here before any work order is touched.
                    iID = ArgumentObj
                    Me.ResObj = New WO_WorkOrder(iID)

                Case 6851 ''WORKORDER_GET_PRINT
                    Dim iID As Integer
                    Dim DLFin As New DAL_DB_WORK_ORDER(G_ConString)
                    ' The conversion into iID still runs and still throws for a non-numeric
                    ' argument, although WORKORDER_GET_PRINT is then passed the original
                    ' ArgumentObj, not iID.
                    iID = ArgumentObj
                    Me.ResObj = DLFin.WORKORDER_GET_PRINT(ArgumentObj)

                Case 682 ''WORKORDER_Insert
                    Dim DLFin As New DAL_DB_WORK_ORDER(G_ConString)
                    Dim argument As WO_WorkOrder = ArgumentObj
                    ' Same write-back-then-reload order as action 322, here for WO_WorkOrder.
                    ' argument and ArgumentObj name the same object, so the caller's work order
                    ' picks up the new ID.
                    argument.ID = DLFin.WORKORDER_Insert(argument)
                    Me.ResObj = New WO_WorkOrder(argument.ID)

                Case 683 ''WORKORDER_Update
                    Dim DLFin As New DAL_DB_WORK_ORDER(G_ConString)
                    Dim argument As WO_WorkOrder = ArgumentObj
                    DLFin.WORKORDER_Update(argument)
                    Me.ResObj = New WO_WorkOrder(argument.ID)

                Case 684 ''WORKORDER_Delete
                    Dim DLFin As New DAL_DB_WORK_ORDER(G_ConString)
                    DLFin.WORKORDER_Delete(ArgumentObj)

                Case 686 ''WORKORDERS_Get_By_Filter
                    Dim DLFin As New DAL_DB_WORK_ORDER(G_ConString)
                    Me.ResObj = DLFin.WORKORDERS_Get_By_Filter(ArgumentObj)

                Case 687 ''WO_PROVJERA_DOSTUPNOSTI
                    Dim DLFin As New DAL_DB_WORK_ORDER(G_ConString)
                    Me.ResObj = DLFin.WO_PROVJERA_DOSTUPNOSTI(ArgumentObj)

                Case 688 ''WO_MATERIALS_BY_NORMATIVS_GetBy_WO_ID
                    Dim DLFin As New DAL_DB_WORK_ORDER(G_ConString)

                    Me.ResObj = DLFin.WO_MATERIALS_BY_NORMATIVS_GetBy_WO_ID(ArgumentObj)

                Case 689 ''WORKORDER_Get_By_NORM_ID
                    Dim DLFin As New DAL_DB_WORK_ORDER(G_ConString)
                    Me.ResObj = DLFin.WORKORDER_Get_By_NORM_ID(ArgumentObj)

                Case 690 ''WORKORDER_REFRESH_WO_SKLAD_DOK
                    Dim DLFin As New DAL_DB_WORK_ORDER(G_ConString)
                    Me.ResObj = DLFin.WORKORDER_REFRESH_WO_SKLAD_DOK(ArgumentObj)

                Case 691 ''WORKORDER_REFRESH_WO_PRM_NC
                    Dim DLFin As New DAL_DB_WORK_ORDER(G_ConString)
                    Me.ResObj = DLFin.WORKORDER_REFRESH_WO_PRM_NC(ArgumentObj)

                    'FINANCE
                Case 320 ''BILL_DESCRIPTIONS_GetAll()
                    Dim DLFin As New DAL_DB_FINANCE(G_ConString)
                    ' Refreshes G_BILL_DESCRIPTIONS and returns that same list. Other screens
                    ' reading the global see the new data once this action has run.
                    G_BILL_DESCRIPTIONS = DLFin.BILL_DESCRIPTIONS_GetAll
                    Me.ResObj = G_BILL_DESCRIPTIONS

                Case 325 ''FIN_BillDescription by ID
                    Dim DLFin As New DAL_DB_FINANCE(G_ConString)
                    ' Integer conversion followed by an entity load, as in the other GetByID
                    ' actions. ResObj is a FIN_BillDescription, not a table.
                    Dim pid As Integer = ArgumentObj
                    Me.ResObj = New FIN_BillDescription(pid)

                Case 2 ''EXPORT_BILL_By_Filter
                    Dim DLFin As New DAL_DB_FINANCE(G_ConString)
                    Me.ResObj = DLFin.EXPORT_BILL_By_Filter(ArgumentObj)

                Case 3 ''EXPORT_SKLAD_DOC_By_Filter
                    Dim DLFin As New DAL_DB_SKLADISTA(G_ConString)
                    ' Export actions 2, 3 and 510 to 516 only forward the filter to the data layer
                    ' and return its result unchanged. They differ solely in which DAL class and
                    ' method they call.
                    Me.ResObj = DLFin.EXPORT_SKLAD_DOC_By_Filter(ArgumentObj)

                Case 510 ''EXPORT_PRODUX_SKLDOC_By_Filter 
                    Dim DLFin As New DAL_DB_SKLADISTA(G_ConString)
                    ' Actions 510, 512, 513, 514, 515 and 516 all use DAL_DB_SKLADISTA on
                    ' G_ConString and call its EXPORT_TELRAVO_ methods.
                    Me.ResObj = DLFin.EXPORT_TELRAVO_SKLDOC_By_Filter(ArgumentObj)

                Case 516 ''EXPORT_PRODUX_TO_SWING
                    Dim DLFin As New DAL_DB_SKLADISTA(G_ConString)
                    Me.ResObj = DLFin.EXPORT_TELRAVO_TO_SWING(ArgumentObj)

                Case 512
                    Dim DLFin As New DAL_DB_SKLADISTA(G_ConString)
                    Me.ResObj = DLFin.EXPORT_TELRAVO_OFFER_By_Filter(ArgumentObj)


                Case 514'EXPORT_PRODUX_SO_By_Filter
                    Dim DLFin As New DAL_DB_SKLADISTA(G_ConString)
                    Me.ResObj = DLFin.EXPORT_TELRAVO_SO_By_Filter(ArgumentObj)


                Case 513'EXPORT_PRODUX_IVENTURA
                    Dim DLFin As New DAL_DB_SKLADISTA(G_ConString)
                    Me.ResObj = DLFin.EXPORT_TELRAVO_IVENTURA(ArgumentObj)

                Case 515'EXPORT_PRODUX_SN
                    Dim DLFin As New DAL_DB_SKLADISTA(G_ConString)
                    Me.ResObj = DLFin.EXPORT_TELRAVO_SN(ArgumentObj)

                    'DAL_DB_REZERVACIJA
                Case 301'RESOURCES_REZERVACIJE_Get_By_Filter
                    Dim DLFin As New DAL_DB_REZERVACIJA(G_ConString)
                    Me.ResObj = DLFin.RESOURCES_REZERVACIJE_Get_By_Filter(ArgumentObj)

                Case 302'RESOURCES_REZERVACIJE_Get_By_Filter_WITH_ARTICALS
                    Dim DLFin As New DAL_DB_REZERVACIJA(G_ConString)
                    Me.ResObj = DLFin.RESOURCES_REZERVACIJE_Get_By_Filter_WITH_ARTICALS(ArgumentObj)

                Case 307'RESOURCES_REZERVACIJE_GetByID
                    Dim idID As Integer
                    Dim DLFin As New DAL_DB_REZERVACIJA(G_ConString)
                    idID = ArgumentObj
                    ' Reservation GetByID. Actions 307 and 303 both build a
                    ' REZ_ResoutceRezervacija from the converted ID, and only 307 also creates a
                    ' DAL_DB_REZERVACIJA.
                    Me.ResObj = New REZ_ResoutceRezervacija(idID)

                Case 304'RESOURCES_REZERVACIJE_Insert
                    Dim DLFin As New DAL_DB_REZERVACIJA(G_ConString)
                    Dim argument As REZ_ResoutceRezervacija = ArgumentObj
                    ' Write-back-then-reload insert for reservations: the caller's
                    ' REZ_ResoutceRezervacija receives the new ID, and ResObj is a freshly built
                    ' copy from that ID.
                    argument.ID = DLFin.RESOURCES_REZERVACIJE_Insert(argument)
                    Me.ResObj = New REZ_ResoutceRezervacija(argument.ID)

                Case 305'RESOURCES_REZERVACIJE_Update
                    Dim DLFin As New DAL_DB_REZERVACIJA(G_ConString)
                    Dim argument As REZ_ResoutceRezervacija = ArgumentObj
                    DLFin.RESOURCES_REZERVACIJE_Update(argument)
                    Me.ResObj = New REZ_ResoutceRezervacija(argument.ID)

                Case 306'RESOURCES_REZERVACIJE_Delete
                    Dim DLFin As New DAL_DB_REZERVACIJA(G_ConString)
                    DLFin.RESOURCES_REZERVACIJE_Delete(ArgumentObj)

                Case 303'RESOURCES_REZERVACIJE_GetByID
                    Dim idID As Integer
                    idID = ArgumentObj
                    Dim r As New REZ_ResoutceRezervacija(idID)
                    Me.ResObj = r

                Case 308'RES_Resource
                    Dim idID As Integer
                    idID = ArgumentObj
                    ' Builds a RES_Resource from the converted ID. A value that cannot become an
                    ' Integer ends the run with isOK False.
                    Me.ResObj = New RES_Resource(idID)

                Case 309'RES_RESOURCES_GetAll
                    Dim DL As New DAL_DB_RESOURCE(G_ConString)
                    ' Actions 309, 311, 312 and 310 fill globals only (G_RESOURCES,
                    ' G_RESOURCES_TYPES, G_RESOURCE_LOCATIONS, G_REZERVATION_STATUSES). ResObj is
                    ' left as it was, so the caller must read the global after the dialog returns.
                    G_RESOURCES = DL.RES_ResourceS_GetAll

                Case 311'RES_RESOURCETYPES_GetAll
                    Dim DL As New DAL_DB_RESOURCE(G_ConString)
                    ' Nothing is passed as the argument here, whatever ArgumentObj holds, so this
                    ' call ignores the caller's argument.
                    G_RESOURCES_TYPES = DL.RES_RESOURCETYPES_GetAll(Nothing)

                Case 312'RES_RESOURCELOCATIONS_GetALL
                    Dim DL As New DAL_DB_RESOURCE(G_ConString)
                    G_RESOURCE_LOCATIONS = DL.RES_RESOURCELOCATIONS_GetALL()

                Case 310'RESOURCES_REZERVACIJE_STATUSI_GetAll
                    Dim DL As New DAL_DB_RESOURCE(G_ConString)
                    G_REZERVATION_STATUSES = DL.RESOURCES_REZERVACIJE_STATUSI_GetAll()

                Case 330 'REZERVACIJE_CONTACTS_GET_BY_FILTER()
                    Dim DL As New DAL_DB_REZERVACIJA(G_ConString)
                    Me.ResObj = DL.REZERVACIJE_CONTACTS_GET_BY_FILTER(ArgumentObj)

                Case 331 'REZERVACIJE_FIND_FREE_RESOURCE()
                    Dim DL As New DAL_DB_REZERVACIJA(G_ConString)
                    Me.ResObj = DL.REZERVACIJE_FIND_FREE_RESOURCE(ArgumentObj)

                Case 332 'REZERVACIJE_CONTACTS_GetByID
                    Dim idID As Integer
                    Dim DL As New DAL_DB_REZERVACIJA(G_ConString)
                    idID = ArgumentObj
                    Me.ResObj = New REZ_ContactItem(idID)

                Case 333 'REZERVACIJE_CONTACTS_Insert
                    Dim DL As New DAL_DB_REZERVACIJA(G_ConString)
                    Dim argument As REZ_ContactItem = ArgumentObj
                    ' The new ID goes both into the caller's REZ_ContactItem and into ResObj. For
                    ' this action ResObj is a bare Integer, not an entity, unlike the insert
                    ' actions above.
                    argument.ID = DL.REZERVACIJE_CONTACTS_Insert(argument)
                    Me.ResObj = argument.ID

                Case 334 'REZERVACIJE_CONTACTS_Update
                    Dim DL As New DAL_DB_REZERVACIJA(G_ConString)
                    Dim argument As REZ_ContactItem = ArgumentObj
                    ' The update's outcome is not captured. ResObj keeps its previous value, and
                    ' only isOK reports whether the update threw.
                    DL.REZERVACIJE_CONTACTS_Update(argument)

                Case 335 'REZERVACIJE_CONTACTS_Delete
                    Dim DL As New DAL_DB_REZERVACIJA(G_ConString)
                    DL.REZERVACIJE_CONTACTS_Delete(ArgumentObj)

                Case 740
                    Dim DLFin As New DAL_DB_FINANCE(G_ConString)
                    Me.ResObj = DLFin.ULAZNIRACUN_Get_By_Filter(ArgumentObj)

                    'DAL_DB_BASE_MODUL
                Case 1

                    Dim DLBase As New DAL_DB_BASE_MODUL(G_ConString)

                    Me.ResObj = New DataTable
                    Me.ResObj = DLBase.TISKACI_GetAll()(ArgumentObj)

                Case 736
                    Dim DL As New DAL_DB_MONRI(G_ConString)
                    ' Stores the payments for the given argument in G_MONRI_PAYMENTS and returns
                    ' the same reference. A later call with a different argument replaces the
                    ' global.
                    G_MONRI_PAYMENTS = DL.FIN_PAYMENT_MONRI_GetAll(ArgumentObj)
                    Me.ResObj = G_MONRI_PAYMENTS

                Case 737
                    Dim DL As New DAL_DB_MONRI(G_ConString)
                    Me.ResObj = DL.FIN_TRANSACTIONS_MONRI_Get_By_Filter(ArgumentObj)

                Case 810
                    Dim DL As New DAL_DB_FIS(G_ConString)
                    ' The catalogue for the passed argument becomes G_FIS_KATALOG, which replaces
                    ' any earlier one, and is also returned.
                    G_FIS_KATALOG = DL.FIS_GET_KATALOG(ArgumentObj)
                    Me.ResObj = G_FIS_KATALOG


                Case 202
                    Dim DB As New DAL_DB_FINANCE(G_ConString)
                    Me.ResObj = DB.BILLS_GetUnsignedBills(ArgumentObj)

                Case 203
                    Dim DB As New DAL_DB_FINANCE(G_ConString)
                    Me.ResObj = DB.BILLS_GetUNSendBills_FISKAL2(ArgumentObj)

                Case 200
                    Dim DB As New DAL_DB_FINANCE(G_ConString)
                    Me.ResObj = DB.FIN_POSLOVNIPROSTOR_HISTORY_GetByID(ArgumentObj)

                Case 201
                    ' The FIS_PoslovniProstor constructor receives ArgumentObj unconverted, so
                    ' whatever type it expects must already be what the caller passed.
                    Me.ResObj = New FIS_PoslovniProstor(ArgumentObj)


                    'FINANCE
                    'DAL_DB_SKLADISTA
                Case 611 'MAT_SKLADISTE_GetAll
                    Dim DLBase As New DAL_DB_SKLADISTA(G_ConString)
                    ' Actions 611, 602, 105, 704 and 807 refresh a global only and leave ResObj
                    ' untouched. Callers read G_SKLADISTA, G_SKLADISNI_DOKUMENTI, G_SER_RADNJE,
                    ' G_Articles or G_PRO_LISTS instead.
                    G_SKLADISTA = DLBase.MAT_SKLADISTE_GetAll()

                Case 631 'SKLADISTALOKACIJE_GetALL
                    Dim DLBase As New DAL_DB_SKLADISTA(G_ConString)
                    ' Action 631 differs from 611: it both refreshes G_SKLADISTA_LOKACIJE and
                    ' returns the same reference through ResObj.
                    G_SKLADISTA_LOKACIJE = DLBase.SKLADISTALOKACIJE_GetALL()
                    Me.ResObj = G_SKLADISTA_LOKACIJE

                Case 612 'RM_KarticaMaterijala
                    Dim DLBase As New DAL_DB_SKLADISTA(G_ConString)
                    Me.ResObj = DLBase.RM_KarticaMaterijala(ArgumentObj)

                Case 628 'RM_IVENTURA_Get_By_Filter
                    Dim DLBase As New DAL_DB_IVENTURA(G_ConString)
                    Me.ResObj = DLBase.RM_IVENTURA_Get_By_Filter(ArgumentObj)

                Case 629 'RM_IVENTURA_GetByID
                    Dim DLBase As New DAL_DB_IVENTURA(G_ConString)
                    ' The inventory entity is built straight from ArgumentObj. The DAL_DB_IVENTURA
                    ' created on the line above takes no part in the result.
                    Me.ResObj = New RM_Inventura(ArgumentObj)

                Case 610 'RM_Document
                    ' RM_Document is built directly from ArgumentObj with no data-layer object
                    ' created for this action.
                    Me.ResObj = New RM_Document(ArgumentObj)

                Case 608 'RM_ArtikliDostupnost_Rezervacije
                    Dim DLBase As New DAL_DB_SKL_DOC(G_ConString)
                    Me.ResObj = DLBase.RM_ArtikliDostupnost_Rezervacije(ArgumentObj)


                Case 6118 'RM_SKL_DOK_ARTIKLI_GET_BY_EXTERNAL_DOC
                    Dim DLBase As New DAL_DB_SKL_DOC(G_ConString)
                    Me.ResObj = DLBase.RM_SKL_DOK_ARTIKLI_GET_BY_EXTERNAL_DOC(ArgumentObj)

                Case 609 'RM_OTPREMLJENO_FACTURIRANO_GetBy_FILTER
                    Dim DLBase As New DAL_DB_SKL_DOC(G_ConString)
                    Me.ResObj = DLBase.RM_OTPREMLJENO_FACTURIRANO_GetBy_FILTER(ArgumentObj)

                Case 607 'RM_SKL_DOK_GetBy_FILTER
                    Dim DLBase As New DAL_DB_SKL_DOC(G_ConString)
                    Me.ResObj = DLBase.RM_SKL_DOK_GetBy_FILTER(ArgumentObj)

                Case 615 'RM_NEFAKTURIRANO_GetBy_SO_ID
                    Dim DLBase As New DAL_DB_SKL_DOC(G_ConString)
                    Me.ResObj = DLBase.RM_NEFAKTURIRANO_GetBy_SO_ID(ArgumentObj)

                Case 605 'RM_KarticaMaterijala
                    Dim DLBase As New DAL_DB_SKLADISTA(G_ConString)
                    ' Actions 605 and 612 make the same RM_KarticaMaterijala call, so either index
                    ' gives the same result for the same argument.
                    Me.ResObj = DLBase.RM_KarticaMaterijala(ArgumentObj)

                Case 606 'RM_StanjeSkladista
                    Dim DLBase As New DAL_DB_SKLADISTA(G_ConString)
                    Me.ResObj = DLBase.RM_StanjeSkladista(ArgumentObj)

                Case 624 'RM_STANJE_BY_FILTER_NO_NABAVA
                    Dim DLBase As New DAL_DB_SKLADISTA(G_ConString)
                    Me.ResObj = DLBase.RM_STANJE_BY_FILTER_NO_NABAVA(ArgumentObj)

                Case 626 'RM_STANJE_BY_FILTER_NO_OPEN_NALOG_ARTIKLI
                    Dim DLBase As New DAL_DB_SKLADISTA(G_ConString)
                    Me.ResObj = DLBase.RM_STANJE_BY_FILTER_NO_OPEN_NALOG_ARTIKLI(ArgumentObj)

                Case 625 'RM_STANJE_BY_FILTER_NO_NABAVA_ALL_ART
                    Dim DLBase As New DAL_DB_SKLADISTA(G_ConString)
                    Me.ResObj = DLBase.RM_STANJE_BY_FILTER_NO_NABAVA_ALL_ART(ArgumentObj)

                Case 627 'RM_STANJE_INCLUDE_NORMATIVS
                    Dim DLBase As New DAL_DB_SKLADISTA(G_ConString)
                    Me.ResObj = DLBase.RM_STANJE_INCLUDE_NORMATIVS(ArgumentObj)

                Case 614 'RM_RekapitulacijaArtikala
                    Dim DLBase As New DAL_DB_SKLADISTA(G_ConString)
                    Me.ResObj = DLBase.RM_RekapitulacijaArtikala(ArgumentObj)

                Case 601 'RM_DNEVNIK_SKLADISTA_Get_By_Filter
                    Dim DLBase As New DAL_DB_SKLADISTA(G_ConString)
                    Me.ResObj = DLBase.RM_DNEVNIK_SKLADISTA_Get_By_Filter(ArgumentObj)

                Case 618 'RM_SWING_GetDocumentsToTransfer
                    Dim DLBase As New DAL_DB_SKLADISTA(G_ConString)
                    Me.ResObj = DLBase.RM_SWING_GetDocumentsToTransfer(ArgumentObj)

                Case 602 'DOKUMENTI_GetAll
                    Dim DLBase As New DAL_DB_SKLADISTA(G_ConString)
                    G_SKLADISNI_DOKUMENTI = DLBase.DOKUMENTI_GetAll()

                Case 613 'MR_IZV_REKAKLULACIJA_SKL_DOC
                    Dim DLBase As New DAL_DB_SKLADISTA(G_ConString)
                    Me.ResObj = DLBase.MR_IZV_REKAKLULACIJA_SKL_DOC(ArgumentObj)


                Case 6119 'RM_IZV_ARTIKLI_NOT_0
                    Dim DLBase As New DAL_DB_SKLADISTA(G_ConString)
                    Me.ResObj = DLBase.RM_IZV_ARTIKLI_NOT_0(ArgumentObj)

                Case 620 'RM_IZV_REKAP_IZDATNICA_PO_MJESTU_TROSKA
                    Dim DLBase As New DAL_DB_SKLADISTA(G_ConString)
                    Me.ResObj = DLBase.RM_IZV_REKAP_IZDATNICA_PO_MJESTU_TROSKA(ArgumentObj)

                Case 634 'RM_IZV_OBLIGATORY_FILD_INSERT
                    Dim DLBase As New DAL_DB_SKLADISTA(G_ConString)
                    Me.ResObj = DLBase.RM_IZV_OBLIGATORY_FILD_INSERT(ArgumentObj)

                Case 603 'RM_Postavke
                    Dim DLBase As New DAL_DB_SKL_POSTAVKE(G_ConString)
                    ' Rebuilds G_RM_POSTAVKE by constructing a new RM_Postavke. ResObj is not
                    ' assigned, so the caller reads the global.
                    G_RM_POSTAVKE = New RM_Postavke

                Case 604 'SKL_POSTAVKE_Update
                    Dim DLBase As New DAL_DB_SKL_POSTAVKE(G_ConString)
                    ' The settings are saved first and G_RM_POSTAVKE is rebuilt afterwards, so the
                    ' global reflects the values just written. If the update throws, the rebuild
                    ' is skipped and the old global stays.
                    Me.ResObj = DLBase.SKL_POSTAVKE_Update(ArgumentObj)
                    G_RM_POSTAVKE = New RM_Postavke

                Case 616 'MR_IZV_REKAKLULACIJA_SKL_DOC_ARTIKLI
                    Dim DLBase As New DAL_DB_SKLADISTA(G_ConString)
                    Me.ResObj = DLBase.MR_IZV_REKAKLULACIJA_SKL_DOC_ARTIKLI(ArgumentObj)

                Case 617 'MR_IZV_REKAKLULACIJA_GROUP_ARTIKLI
                    Dim DLBase As New DAL_DB_SKLADISTA(G_ConString)
                    Me.ResObj = DLBase.MR_IZV_REKAKLULACIJA_GROUP_ARTIKLI(ArgumentObj)

                Case 6116 'FIX_SKLAD_DOK_DATA
                    Dim DLBase As New DAL_DB_FIX(G_ConString)
                    ' Takes no argument and runs through DAL_DB_FIX. Whatever it returns is handed
                    ' back unchanged in ResObj.
                    Me.ResObj = DLBase.FIX_SKLAD_DOK_DATA()

                Case 630 ' MJESTA_TROSKA_GetALL
                    Dim DLBase As New DAL_DB_SKLADISTA(G_ConString)
                    G_MJESTA_TROSKA = DLBase.MJESTA_TROSKA_GetAll()
                    Me.ResObj = G_MJESTA_TROSKA

                Case 621
                    Dim DLBase As New DAL_DB_SKLADISTA(G_ConString)
                    Me.ResObj = DLBase.MR_IZV_REKAKLULACIJA_PP_MARZA_NABAVA(ArgumentObj)

                Case 622
                    Dim DLBase As New DAL_DB_SKLADISTA(G_ConString)
                    Me.ResObj = DLBase.MR_IZV_REKAKLULACIJA_PP_MARZA_PRODAJA(ArgumentObj)

                Case 623 'RM_IZV_REKAP_PRIMKA_UR
                    Dim DLBase As New DAL_DB_SKLADISTA(G_ConString)
                    Me.ResObj = DLBase.RM_IZV_REKAP_PRIMKA_UR(ArgumentObj)

                Case 6114 'RM_IZV_GET_NOT_FACTURED_OTPREMNICE
                    Dim DLBase As New DAL_DB_SKLADISTA(G_ConString)
                    Me.ResObj = DLBase.RM_IZV_GET_NOT_FACTURED_OTPREMNICE()

                Case 6115  'RM_RECALCULATE_INVENTURA_PRICES_AND_COUNTS_ON_NEW_DATE
                    Dim DLBase As New DAL_DB_SKLADISTA(G_ConString)
                    ' Returns nothing to the caller. Only isOK shows whether the recalculation
                    ' finished without an exception.
                    DLBase.RM_RECALCULATE_INVENTURA_PRICES_AND_COUNTS_ON_NEW_DATE(ArgumentObj)

                Case 6117  'RM_ASSIGN_NOT_FACTURED_OTPREMNICE_TO_SO
                    Dim DLBase As New DAL_DB_SKLADISTA(G_ConString)
                    Me.ResObj = DLBase.RM_ASSIGN_NOT_FACTURED_OTPREMNICE_TO_SO(ArgumentObj)

                Case 632 'RM_IZV_REKAP_UI_GROUP_DOC
                    Dim DLBase As New DAL_DB_SKLADISTA(G_ConString)
                    Me.ResObj = DLBase.RM_IZV_REKAP_UI_GROUP_DOC(ArgumentObj)

                Case 633 'RM_IZV_REKAP_UI
                    Dim DLBase As New DAL_DB_SKLADISTA(G_ConString)
                    Me.ResObj = DLBase.RM_IZV_REKAP_UI(ArgumentObj)


                    'DAL_DB_BLAGAJNA
                Case 500 'BLG_BLAGAJNICKI_IZVJESTAJ_Get_By_Filter
                    Dim DB As New DAL_DB_BLAGAJNA(G_ConString)
                    Me.ResObj = DB.BLG_BLAGAJNICKI_IZVJESTAJ_Get_By_Filter(ArgumentObj)

                Case 501 'BLG_UPLATE_ISPLATE_Get_By_Filter
                    Dim DB As New DAL_DB_BLAGAJNA(G_ConString)
                    Me.ResObj = DB.BLG_UPLATE_ISPLATE_Get_By_Filter(ArgumentObj)


                    'DAL_DB_BASE_MODUL
                Case 900 'PUTNE_ISPRAVE_GetAll
                    Dim DLBase As New DAL_DB_BASE_MODUL(G_ConString)
                    ' ResObj is assigned first and then copied into G_PUTNE_ISPRAVE, so both refer
                    ' to the same list.
                    Me.ResObj = DLBase.PUTNE_ISPRAVE_GetAll()
                    G_PUTNE_ISPRAVE = Me.ResObj

                Case 901 ''REZERVACIJE_CONTACTS_GET_BY_FILTER
                    Dim DL As New DAL_DB_REZERVACIJA(G_ConString)
                    Me.ResObj = DL.REZERVACIJE_CONTACTS_GET_BY_FILTER(ArgumentObj)
                    Me.ResObj = Me.ResObj

                Case 453 'ULAZI_IZLAZI_GetByID
                    Dim nID As Integer
                    Dim DataLayer As New DAL_DB_ULAZI_IZLAZI(G_ConString)
                    ' Explicit Integer step before the call. A non-numeric argument fails here and
                    ' never reaches ULAZI_IZLAZI_GetByID.
                    nID = Me.ArgumentObj
                    Me.ResObj = DataLayer.ULAZI_IZLAZI_GetByID(nID)

                Case 450 'ULAZI_IZLAZI_Insert
                    Dim dazn As New DAL_DB_ULAZI_IZLAZI(G_ConString)
                    Me.ResObj = dazn.ULAZI_IZLAZI_Insert(Me.ArgumentObj)

                Case 451 'ULAZI_IZLAZI_Update
                    Dim dazn As New DAL_DB_ULAZI_IZLAZI(G_ConString)
                    Me.ResObj = dazn.ULAZI_IZLAZI_Update(Me.ArgumentObj)

                Case 452 'ULAZI_IZLAZI_Delete
                    Dim dazn As New DAL_DB_ULAZI_IZLAZI(G_ConString)
                    Me.ResObj = dazn.ULAZI_IZLAZI_Delete(Me.ArgumentObj)

                Case 454 'ULAZI_IZLAZI_GetFILTER
                    Dim DL As New DAL_DB_ULAZI_IZLAZI(G_ConString)
                    Me.ResObj = DL.ULAZI_IZLAZI_GetFILTER(Me.ArgumentObj)

                Case 455 'ULAZI_IZLAZI_GET_COUNT_BY_FILTER
                    Dim DL As New DAL_DB_ULAZI_IZLAZI(G_ConString)
                    Me.ResObj = DL.ULAZI_IZLAZI_GET_COUNT_BY_FILTER(Me.ArgumentObj)

                Case 456 'ULAZI_QUICK()
                    Dim dazn As New DAL_DB_ULAZI_IZLAZI(G_ConString)
                    ' Result rule: a positive ID is loaded into a UI_Item, and any ID of 0 or
                    ' below gives ResObj = Nothing. For example, a return of 42 yields
                    ' UI_Item(42), while 0 yields Nothing with isOK still True.
                    Dim iLastInserID As Integer = dazn.ULAZI_QUICK(ArgumentObj)
                    If iLastInserID > 0 Then
                        Me.ResObj = New UI_Item(iLastInserID)
                    Else
                        Me.ResObj = Nothing
                    End If

                Case 421 ''MEM_Zaduzenja_GetByID
                    Dim iID As Integer
                    iID = ArgumentObj
                    ' Charge loaded by ID. The MEM_Zaduzenja constructor is the only work, and no
                    ' DAL_DB_CLANARINE object is created.
                    Me.ResObj = New MEM_Zaduzenja(iID)

                Case 422 ''MEM_ZADUZENJA_GetFILTER
                    Dim DL As New DAL_DB_CLANARINE(G_ConString)
                    Me.ResObj = DL.MEM_ZADUZENJA_GetFILTER(ArgumentObj)

                Case 425 ''MEM_ZADUZENJA_UPLATNICE_GetFILTER
                    Dim DL As New DAL_DB_CLANARINE(G_ConString)
                    Me.ResObj = DL.MEM_ZADUZENJA_UPLATNICE_GetFILTER(ArgumentObj)

                Case 423 ''MEM_ZADUZENJA_Insert
                    Dim DL As New DAL_DB_CLANARINE(G_ConString)
                    Dim argument As MEM_Zaduzenja = ArgumentObj
                    ' Unlike the earlier insert actions, ResObj here is whatever
                    ' MEM_ZADUZENJA_Insert returns, and the argument object is not updated with a
                    ' new ID.
                    Me.ResObj = DL.MEM_ZADUZENJA_Insert(argument)

                Case 424 ''MEM_ZADUZENJA_Update
                    Dim DL As New DAL_DB_CLANARINE(G_ConString)
                    Dim argument As MEM_Zaduzenja = ArgumentObj
                    Me.ResObj = DL.MEM_ZADUZENJA_Update(argument)

                Case 430 ''MEM_ZADUZENJATIP_GetAll
                    Dim DL As New DAL_DB_CLANARINE(G_ConString)
                    ' Refreshes G_ZADUZENJA_TIPOVI and returns the same reference. Action 432 does
                    ' the same for G_MJERENJA_VRSTE.
                    G_ZADUZENJA_TIPOVI = DL.MEM_ZADUZENJATIP_GetAll()
                    Me.ResObj = G_ZADUZENJA_TIPOVI

                Case 432 ''MEM_MEMBERSHIP_MEASUREMENT_TYPES_GetAll
                    Dim DL As New DAL_DB_CLANARINE(G_ConString)
                    G_MJERENJA_VRSTE = DL.MEM_MEMBERSHIP_MEASUREMENT_TYPES_GetAll()
                    Me.ResObj = G_MJERENJA_VRSTE

                Case 415 ''MEM_MembershipCard_GetByID
                    Dim iID As Integer
                    iID = ArgumentObj
                    Me.ResObj = New MEM_MembershipCard(iID)

                Case 416 ''MEM_Get_MembershipCard_Log_ByID
                    Dim DL As New DAL_DB_CLANARINE(G_ConString)
                    Me.ResObj = DL.MEM_Get_MembershipCard_Log_ByID(ArgumentObj)

                Case 417 '''MEM_MEMBERSHIP_GetFILTER + broj opomena
                    Dim DL As New DAL_DB_CLANARINE(G_ConString)
                    Me.ResObj = DL.MEM_MEMBERSHIP_GetFILTER(ArgumentObj)

                Case 431 ''MEM_MEMBERSHIPLOG_GetByFilter
                    Dim DL As New DAL_DB_CLANARINE(G_ConString)
                    Me.ResObj = DL.MEM_MEMBERSHIPLOG_GetByFilter(ArgumentObj)

                Case 414 ''MEM_Get_MembershipCardsAll
                    Dim DL As New DAL_DB_CLANARINE(G_ConString)
                    ' The cache is reloaded before b_MEMBERSHIPS_CHANGED is cleared. If the load
                    ' throws, the assignment below is skipped and the flag keeps its old value, so
                    ' a later check still sees the change pending.
                    G_MEMBERSHIPS_ALL = DL.MEM_Get_MembershipCardsAll()
                    b_MEMBERSHIPS_CHANGED = False
                    Me.ResObj = G_MEMBERSHIPS_ALL

                Case 418 ''MEM_MEMBERSHIPPOSTAVKE_Update
                    Dim DL As New DAL_DB_CLANARINE(G_ConString)
                    ' Saves the membership settings, then rebuilds G_POSTAVKE_MEMBERSHIP from a
                    ' new MEM_Postavke_System so the global follows the saved values. Action 413
                    ' performs only the rebuild.
                    DL.MEM_MEMBERSHIPPOSTAVKE_Update(ArgumentObj)
                    G_POSTAVKE_MEMBERSHIP = New MEM_Postavke_System

                Case 413 ''MEM_MEMBERSHIP_GetPostavke
                    Dim DL As New DAL_DB_CLANARINE(G_ConString)
                    G_POSTAVKE_MEMBERSHIP = New MEM_Postavke_System

                Case 410 ''MEM_Insert_MEMBERSHIP
                    Dim DL As New DAL_DB_CLANARINE(G_ConString)
                    Me.ResObj = DL.MEM_Insert_MEMBERSHIP(ArgumentObj)

                Case 411 ''MEM_Update_MEMBERSHIP
                    Dim DL As New DAL_DB_CLANARINE(G_ConString)
                    Me.ResObj = DL.MEM_Update_MEMBERSHIP(ArgumentObj)

                Case 412 ''MEM_Delete_MEMBERSHIP
                    Dim DL As New DAL_DB_CLANARINE(G_ConString)
                    Me.ResObj = DL.MEM_Delete_MEMBERSHIP(ArgumentObj)

                Case 429 '''MEM_MEMBERSHIP_GetFILTER_CK + broj opomena
                    Dim DL As New DAL_DB_CLANARINE(G_ConString)
                    Me.ResObj = DL.MEM_MEMBERSHIP_GetFILTER_CK(ArgumentObj)


                Case 419 ''IZV_POSJETE_PO_DANIMA
                    Dim DL As New DAL_DB_ULAZI_IZLAZI(G_ConString)
                    Me.ResObj = DL.IZV_POSJETE_PO_DANIMA(ArgumentObj)

                Case 420 ''IZV_POSJETE_PO_CLANOVIMA
                    Dim DL As New DAL_DB_ULAZI_IZLAZI(G_ConString)
                    Me.ResObj = DL.IZV_POSJETE_PO_CLANOVIMA(ArgumentObj)

                Case 426 ''MEM_IZV_ZADUZENJA_GetDuznici
                    Dim DL As New DAL_DB_ULAZI_IZLAZI(G_ConString)
                    Me.ResObj = DL.IZV_MEM_ZADUZENJA_GetDuznici(ArgumentObj)

                Case 427 ''MEM_IZV_CLANOVI_ZADUZENJA_DETAIL
                    Dim DL As New DAL_DB_ULAZI_IZLAZI(G_ConString)
                    Me.ResObj = DL.MEM_IZV_CLANOVI_ZADUZENJA_DETAIL(ArgumentObj)

                Case 428 ''MEM_IZV_CLANOVI_ZADUZENJA_GROUP
                    Dim DL As New DAL_DB_ULAZI_IZLAZI(G_ConString)
                    Me.ResObj = DL.MEM_IZV_CLANOVI_ZADUZENJA_GROUP(ArgumentObj)

                    'Loyality points
                Case 440 'LOYALTY_SETTINGS_UPDATE
                    Dim DL As New DAL_DB_CLANARINE(G_ConString)
                    ' The settings update result goes to ResObj, and G_Postavke_DB is then
                    ' replaced with a new BASE_Postavke_System so the global matches the values
                    ' just saved.
                    Me.ResObj = DL.LOYALTY_SETTINGS_UPDATE(ArgumentObj)
                    G_Postavke_DB = New BASE_Postavke_System

                Case 442 ' LOYALTY_LIST_POINTS_DETAIL_FILTER
                    Dim DL As New DAL_DB_CLANARINE(G_ConString)
                    Me.ResObj = DL.LOYALTY_LIST_POINTS_DETAIL_FILTER(ArgumentObj)


                Case 441 ' LOYALTY_LIST_POINTS_TOTAL_FILTER
                    Dim DL As New DAL_DB_CLANARINE(G_ConString)
                    Me.ResObj = DL.LOYALTY_LIST_POINTS_TOTAL_FILTER(ArgumentObj)

                    'Measurement

                Case 433 ' MEM_MEMBERSHIP_MEASUREMENTS_Insert
                    Dim DL As New DAL_DB_CLANARINE(G_ConString)
                    Me.ResObj = DL.MEM_MEMBERSHIP_MEASUREMENTS_Insert(ArgumentObj)

                Case 434 '  MEM_MEMBERSHIP_MEASUREMENTS_Update
                    Dim DL As New DAL_DB_CLANARINE(G_ConString)
                    Me.ResObj = DL.MEM_MEMBERSHIP_MEASUREMENTS_Update(ArgumentObj)


                Case 435 ' MEM_MEMBERSHIP_MEASUREMENTS_GetByFilter
                    Dim DL As New DAL_DB_CLANARINE(G_ConString)
                    Me.ResObj = DL.MEM_MEMBERSHIP_MEASUREMENTS_GetByFilter(ArgumentObj)

                Case 436 'MEM_MEASUREMENT_RANKING
                    Dim DL As New DAL_DB_CLANARINE(G_ConString)
                    Me.ResObj = DL.MEM_MEASUREMENT_RANKING(ArgumentObj)


                Case 437 'MEM_Measurement_GetByID
                    Dim iID As Integer
                    iID = ArgumentObj
                    ' Measurement loaded by ID through the MEM_Measurement constructor after
                    ' Integer conversion of the argument.
                    Me.ResObj = New MEM_Measurement(iID)

                    'ServisniNalozi

                    'DAL_DB_SERVIS
                Case 127 ''SRV_RADNJE_GetByFilter()
                    Dim DL As New DAL_DB_SERVIS(G_ConString)
                    Me.ResObj = DL.SRV_RADNJE_GetByFilter(ArgumentObj)

                Case 132
                    'EquipmentsParts  
                    Dim dsDS As DataSet
                    Dim DL As New DAL_DB_SERVIS(G_ConString)
                    ' CType narrows ArgumentObj to BASE_FILTER for the call, but the ID_G test on
                    ' the next line is late-bound on the Object itself. It resolves at run time
                    ' and throws into the Catch if ID_G is missing.
                    dsDS = DL.EQUIPMENT_GetParts(CType(ArgumentObj, BASE_FILTER))
                    ' Branch on ID_G: when it equals New Guid, table 0 is returned as the data
                    ' layer produced it. Otherwise LoadPropertiesToPartList first adds one column
                    ' per property to table 0 and fills it, and then the same table is returned.
                    If ArgumentObj.ID_G.Equals(New Guid) Then
                        Me.ResObj = dsDS.Tables(0)
                    Else
                        LoadPropertiesToPartList(dsDS)
                        Me.ResObj = dsDS.Tables(0)
                    End If

                Case 131 'EQUIPMENT_GetRootEquipments
                    Dim DL As New DAL_DB_SERVIS(G_ConString)
                    ' Takes no argument and returns the data-layer result unchanged.
                    Me.ResObj = DL.EQUIPMENT_GetRootEquipments()

                Case 125 'EQUIPMENT_NAMES_LIST_GetAll
                    Dim DL As New DAL_DB_SERVIS(G_ConString)
                    ' Refreshes G_EQUIPMENT_NAMES_LIST and returns it. Action 128 does the same
                    ' for G_EQUIPMENT_TEMPLATES.
                    G_EQUIPMENT_NAMES_LIST = DL.EQUIPMENT_NAMES_LIST_GetAll()
                    Me.ResObj = G_EQUIPMENT_NAMES_LIST

                Case 128 'EQUIPMENT_TEMPLATES_GetAll
                    Dim DL As New DAL_DB_SERVIS(G_ConString)
                    G_EQUIPMENT_TEMPLATES = DL.EQUIPMENT_TEMPLATES_GetAll()
                    Me.ResObj = G_EQUIPMENT_TEMPLATES

                Case 129 ''EQUIPMENT_TEMPLATE_PROPERTIES_VALUES_GetByPropertyID()
                    Dim DL As New DAL_DB_SERVIS(G_ConString)
                    ' Only ID_G of the argument is passed on, read late-bound from the Object. An
                    ' argument lacking ID_G fails at run time rather than at compile time, and
                    ' action 130 works the same way.
                    ResObj = DL.EQUIPMENT_TEMPLATE_PROPERTIES_VALUES_GetByPropertyID(ArgumentObj.ID_G)

                Case 130 ''EQUIPMENT_TEMPLATE_PROPERTIES_GetByTemplate_ID
                    Dim DL As New DAL_DB_SERVIS(G_ConString)
                    ResObj = DL.EQUIPMENT_TEMPLATE_PROPERTIES_GetByTemplate_ID(ArgumentObj.ID_G)

                Case 126 ''EQUIPMENTS_GeByFilter
                    Dim DL As New DAL_DB_SERVIS(G_ConString)
                    Me.ResObj = DL.EQUIPMENTS_GeByFilter(ArgumentObj)

                Case 133 ''EQUIPMENT_GeByPartID
                    Dim DL As New DAL_DB_SERVIS(G_ConString)
                    ResObj = DL.EQUIPMENT_GeByPartID(ArgumentObj)

                Case 103 ''EQUIPMENTS_GetDocumentCountsByEquipmentID
                    Dim DL As New DAL_DB_SERVIS(G_ConString)
                    ResObj = DL.EQUIPMENTS_GetDocumentCountsByEquipmentID(ArgumentObj)

                Case 134 ''SYNC_TABLE_GetAll
                    Dim DL As New DAL_DB_SERVIS(G_ConString)
                    Me.ResObj = DL.SYNC_TABLE_GetAll(ArgumentObj)

                Case 102 ''SER_VOZILO_GetByFilter
                    Dim DL As New DAL_DB_SERVIS(G_ConString)
                    Me.ResObj = DL.SER_VOZILO_GetByFilter(ArgumentObj)

                Case 101 'SRV_VOZILO_GetDocumentCountsByVoziloID
                    Dim DL As New DAL_DB_SERVIS(G_ConString)
                    Me.ResObj = DL.SRV_VOZILO_GetDocumentCountsByVoziloID(ArgumentObj)

                Case 1010 'HISTORY_SERVISNI_NALOZI_GetByID
                    Dim DL As New DAL_DB_SERVIS(G_ConString)
                    Me.ResObj = DL.HISTORY_SERVISNI_NALOZI_GetByID(ArgumentObj)

                Case 1000
                    Dim DL As New DAL_DB_SERVIS(G_ConString)
                    Me.ResObj = DL.SERVISNI_NALOZI_Get_By_Filter(ArgumentObj)

                Case 1001
                    Dim DL As New DAL_DB_SERVIS(G_ConString)
                    Me.ResObj = DL.SERVISNI_NALOZI_Get_By_Filter_T5(ArgumentObj)

                Case 1008
                    Dim DL As New DAL_DB_SERVIS(G_ConString)
                    Me.ResObj = DL.SERVISNI_NALOZI_IZV_PLACANJA(ArgumentObj)


                Case 1007
                    Dim DL As New DAL_DB_SERVIS(G_ConString)
                    Me.ResObj = DL.SERVISNI_NALOZI_STROJEVI_Get_By_Filter(ArgumentObj)

                Case 105
                    Dim DL As New DAL_DB_SERVIS(G_ConString)
                    G_SER_RADNJE = DL.SERVISNINALOZI_RADNJE_GetAll()

                Case 1002
                    Dim DL As New DAL_DB_SERVIS(G_ConString)
                    Me.ResObj = DL.SERVISNINALOZI_ARTICALS_Get_By_Filter(ArgumentObj)

                Case 1004
                    Dim DL As New DAL_DB_SERVIS(G_ConString)
                    Me.ResObj = DL.SRV_SERVISNI_NALOZI_ARTGROUP_BY_KORISNIK(ArgumentObj)

                Case 1003
                    Dim DL As New DAL_DB_SERVIS(G_ConString)
                    Me.ResObj = DL.SER_IZV_Artikli_GetBy_FILTER(ArgumentObj)

                Case 106
                    Dim DL As New DAL_DB_SERVIS(G_ConString)
                    Me.ResObj = DL.SERVISNINALOZI_IZV_RANG_LISTA_KUPACA(ArgumentObj)

                Case 107
                    Dim DL As New DAL_DB_SERVIS(G_ConString)
                    Me.ResObj = DL.SRV_MATERIALS_BY_NORMATIVS_GetBy_SN_ID(ArgumentObj)

                Case 108
                    Dim DL As New DAL_DB_SERVIS(G_ConString)
                    ' ResObj is filled first and then copied to G_TEHNOLOGIJE. Action 109 does the
                    ' same for G_TEHNOLOGIJA_GRUPE.
                    Me.ResObj = DL.TEHNOLOGIJE_GetAll()
                    G_TEHNOLOGIJE = Me.ResObj

                Case 109
                    Dim DL As New DAL_DB_SERVIS(G_ConString)
                    Me.ResObj = DL.TEHNOLOGIJA_GRUPE_GetAll()
                    G_TEHNOLOGIJA_GRUPE = Me.ResObj

                Case 111 '.TEHNOLOGIJE_USERS_GetByTehID
                    Dim oData As BASE_FILTER
                    Dim DL As New DAL_DB_SERVIS(G_ConString)
                    ' Assignment to a BASE_FILTER variable converts the argument. Only its ID
                    ' field reaches TEHNOLOGIJE_USERS_GetByTehID, and action 110 does the same for
                    ' machines.
                    oData = ArgumentObj
                    Me.ResObj = DL.TEHNOLOGIJE_USERS_GetByTehID(oData.ID)

                Case 110 ''TEHNOLOGIJE_STROJEVI_GetByTehID
                    Dim oData As BASE_FILTER
                    Dim DL As New DAL_DB_SERVIS(G_ConString)
                    oData = ArgumentObj
                    Me.ResObj = DL.TEHNOLOGIJE_STROJEVI_GetByTehID(oData.ID)


                Case 112 'SRV_SERVISNINALOZI_OPERACIJE_GetBy_Filter
                    Dim DL As New DAL_DB_SERVIS(G_ConString)
                    Me.ResObj = DL.SRV_SERVISNINALOZI_OPERACIJE_GetBy_Filter(ArgumentObj)

                Case 113
                    Dim DL As New DAL_DB_SERVIS(G_ConString)
                    Me.ResObj = DL.SRV_SERVISNINALOZI_OPERACIJE_GetBy_Filter_V2(ArgumentObj)

                    'SERVISNINALOZI_OPERACIJE_JOURNALS_GetBy_FILTER
                Case 114
                    Dim DL As New DAL_DB_SERVIS(G_ConString)
                    Me.ResObj = DL.SERVISNINALOZI_OPERACIJE_JOURNALS_GetBy_FILTER(ArgumentObj)

                Case 124
                    Dim DL As New DAL_DB_SERVIS(G_ConString)
                    Me.ResObj = DL.SERVISNINALOZI_JOURNALS_GroupAndGetByFilter(ArgumentObj)

                Case 115
                    Dim DL As New DAL_DB_SERVIS(G_ConString)
                    Me.ResObj = DL.SERVISNINALOZI_OPERACIJE_JOURNALS_GetOpened_ByKorisnikID(ArgumentObj)

                Case 116'SERVISNINALOZI_OPERACIJE_GetRadniListData
                    Dim DL As New DAL_DB_SERVIS(G_ConString)
                    Me.ResObj = DL.SERVISNINALOZI_OPERACIJE_GetRadniListData(ArgumentObj)

                Case 117'SRV_SERVISNINALOZI_OPERACIJE_UpdateStatus
                    Dim DL As New DAL_DB_SERVIS(G_ConString)
                    Me.ResObj = DL.SRV_SERVISNINALOZI_OPERACIJE_UpdateStatus(ArgumentObj)

                Case 118'SRV_SERVISNINALOZI_OPERACIJE_GetBy_KorisnikID()
                    Dim DL As New DAL_DB_SERVIS(G_ConString)
                    Me.ResObj = DL.SRV_SERVISNINALOZI_OPERACIJE_GetBy_KorisnikID(ArgumentObj)


                Case 119 'SRV_REKAPITULACIJA_NALOGA_GetByFilter
                    Dim DL As New DAL_DB_SERVIS(G_ConString)
                    Me.ResObj = DL.SRV_REKAPITULACIJA_NALOGA_GetByFilter(ArgumentObj)


                Case 135
                    Dim DL As New DAL_DB_SERVIS(G_ConString)
                    Me.ResObj = DL.SER_Artikli_SKLADISTE_FILTER(ArgumentObj)

                Case 123
                    Dim DL As New DAL_DB_SERVIS(G_ConString)
                    Me.ResObj = DL.SRV_REKAPITULACIJA_ZATVARANJA_NALOGA_GetByFilter(ArgumentObj)


                Case 1005
                    Dim DL As New DAL_DB_SERVIS(G_ConString)
                    Me.ResObj = DL.SERVISNI_NALOZG_RASPOLOZIVOST_ARTIKALA(ArgumentObj)

                Case 1006 ''SERVISNI_NALOZI_GetDocumentCountsByNalogID
                    Dim DL As New DAL_DB_SERVIS(G_ConString)
                    Me.ResObj = DL.SERVISNI_NALOZI_GetDocumentCountsByNalogID(ArgumentObj)

                Case 1009 ''SRV_OTPREMLJENO_GetBy_FILTER
                    Dim DL As New DAL_DB_SERVIS(G_ConString)
                    Me.ResObj = DL.SRV_OTPREMLJENO_GetBy_FILTER(ArgumentObj)


                Case 120 ' STROJEVIOPREMA_GetByFilter
                    Dim DL As New DAL_DB_SERVIS(G_ConString)
                    Me.ResObj = DL.STROJEVIOPREMA_GetByFilter(ArgumentObj)

                Case 121 ' STROJEVIOPREMA_LOKACIJE_GetAll
                    Dim DL As New DAL_DB_SERVIS(G_ConString)
                    Me.ResObj = DL.STROJEVIOPREMA_LOKACIJE_GetAll

                Case 122 ''STROJEVIOPREMA_TIP_GetAll
                    Dim DL As New DAL_DB_SERVIS(G_ConString)
                    Me.ResObj = DL.STROJEVIOPREMA_TIP_GetAll

                Case 9902
                    Dim DL As New DAL_DB_SERVIS(G_ConString)
                    ' Returns the record kinds and stores the same reference in
                    ' G_EVIDENCIJE_VRSTE. Action 9903 does the same for G_EVIDENCIJE_TIPOVI.
                    Me.ResObj = DL.EVIDENCIJE_VRSTE_GetAll
                    G_EVIDENCIJE_VRSTE = Me.ResObj

                Case 9903
                    Dim DL As New DAL_DB_SERVIS(G_ConString)
                    Me.ResObj = DL.EVIDENCIJE_TIPOVI_GetAll
                    G_EVIDENCIJE_TIPOVI = Me.ResObj

                Case 9904
                    Dim DL As New DAL_DB_SERVIS(G_ConString)
                    Me.ResObj = DL.EVIDENCIJE_TIPOVI_GetForUsersRights

                Case 9905
                    Dim DL As New DAL_DB_SERVIS(G_ConString)
                    Me.ResObj = DL.EVIDENCIJE_TIPOVI_USERS_GetByEvidType_ID(ArgumentObj)

                Case 9901
                    Dim DL As New DAL_DB_SERVIS(G_ConString)
                    Me.ResObj = DL.EVIDENCIJE_GetByFilter(ArgumentObj)

                Case 700
                    Dim DL As New DAL_DB_FINANCE(G_ConString)
                    Me.ResObj = DL.OFFERS_Get_By_Filter(ArgumentObj)

                Case 741
                    Dim DL As New DAL_DB_FINANCE(G_ConString)
                    Me.ResObj = DL.CJENICI_GetByFilter(ArgumentObj)

                Case 782
                    ' Action 782 goes through DAL_DB_SERVIS although it sits among the
                    ' DAL_DB_FINANCE actions. The argument is passed through unchanged.
                    Dim DL As New DAL_DB_SERVIS(G_ConString)
                    Me.ResObj = DL.FIN_SO_IZV_REKAPITULACIJA(ArgumentObj)

                Case 702 ''SELLERORDERS_Get_By_Filter
                    Dim DL As New DAL_DB_FINANCE(G_ConString)
                    Me.ResObj = DL.SELLERORDERS_Get_By_Filter(ArgumentObj)

                Case 725 ''SELLERORDERARTICALS_Get_By_Filter
                    Dim DL As New DAL_DB_FINANCE(G_ConString)
                    Me.ResObj = DL.SELLERORDERARTICALS_Get_By_Filter(ArgumentObj)

                Case 728 ''PURCHASEORDERARTICALS_Get_By_Filter
                    Dim DL As New DAL_DB_FINANCE(G_ConString)
                    Me.ResObj = DL.PURCHASEORDERARTICALS_Get_By_Filter(ArgumentObj)

                Case 781 ''SO_GetDocumentCountsBy_SO_ID
                    Dim DL As New DAL_DB_FINANCE(G_ConString)
                    Me.ResObj = DL.SO_GetDocumentCountsBy_SO_ID(ArgumentObj)

                Case 703 'TRANSACTIONS_Get_By_Filter
                    Dim DL As New DAL_DB_FINANCE(G_ConString)
                    Me.ResObj = DL.TRANSACTIONS_Get_By_Filter(ArgumentObj)

                Case 729 'TRANSACTIONS_GetAutoZatvaranja
                    Dim DL As New DAL_DB_FINANCE(G_ConString)
                    Me.ResObj = DL.TRANSACTIONS_GetAutoZatvaranja(ArgumentObj)

                Case 710
                    Dim DL As New DAL_DB_FINANCE(G_ConString)
                    Me.ResObj = DL.FIN_BILL_GET_OPEN_AVANSI(ArgumentObj)

                Case 708 ''FIN_FIN_ARTIKLI_GetByID
                    Dim filter As BASE_FILTER
                    filter = ArgumentObj
                    ' The article is built from two fields of the filter, ARTIKL_ID and
                    ' SKLADISTE_ID. An argument that is not a BASE_FILTER throws when assigned to
                    ' filter above.
                    Me.ResObj = New FIN_Artical(filter.ARTIKL_ID, filter.SKLADISTE_ID)

                Case 704 'FIN_ARTIKLI_GetALL
                    Dim dtTable As DataTable
                    Dim DLBase As New DAL_DB_FINANCE(G_ConString)
                    dtTable = DLBase.FIN_ARTIKLI_GetAll()
                    ' The table goes only into G_Articles. ResObj stays as it was, so callers read
                    ' the global.
                    G_Articles = dtTable

                Case 705 'FIN_ARTIKLI_STANJE_REZERVACIJA_GetALL
                    Dim dtTable As DataTable
                    Dim DLBase As New DAL_DB_FINANCE(G_ConString)
                    dtTable = DLBase.FIN_ARTIKLI_STANJE_REZERVACIJA_GetALL()
                    Me.ResObj = dtTable(ArgumentObj)

                Case 706 'FIN_ARTIKLI_STANJE_REZERVACIJA_GeForWEB
                    Dim DLBase As New DAL_DB_FINANCE(G_ConString)

                    Me.ResObj = DLBase.FIN_ARTIKLI_STANJE_REZERVACIJA_GeForWEB()

                Case 714 'ARTIKLI_GetByFilter
                    Dim DLBase As New DAL_DB_FINANCE(G_ConString)
                    Me.ResObj = DLBase.ARTIKLI_GetByFilter(ArgumentObj)

                Case 701 'BILLS_Get_By_Filter
                    Dim dbFin As New DAL_DB_FINANCE(G_ConString)
                    Me.ResObj = dbFin.BILLS_Get_By_Filter(ArgumentObj)

                Case 1200 'IZV_FIN_KUPCI
                    Dim DB As New DAL_DB_FINANCE(G_ConString)
                    Me.ResObj = DB.IZV_FIN_KUPCI(ArgumentObj)


                Case 1201 'IZV_FIN_DUZNICI
                    Dim DB As New DAL_DB_FINANCE(G_ConString)
                    Me.ResObj = DB.IZV_FIN_DUZNICI(ArgumentObj)

                Case 1211 'IZV_FIN_DUG_DOBAVLJACIMA
                    Dim DB As New DAL_DB_FINANCE(G_ConString)
                    Me.ResObj = DB.IZV_FIN_DUG_DOBAVLJACIMA(ArgumentObj)

                Case 1205 'IZV_ZBIRNO_KORISNIK
                    Dim DB As New DAL_DB_FINANCE(G_ConString)
                    Me.ResObj = DB.IZV_ZBIRNO_KORISNIK(ArgumentObj)

                Case 1202 'IZV_ZBIRNO_NACINIPLACANJA
                    Dim DB As New DAL_DB_FINANCE(G_ConString)
                    Me.ResObj = DB.IZV_ZBIRNO_NACINIPLACANJA(ArgumentObj)

                Case 1203 'IZV_ZBIRNO_NACINIPLACANJA_PO_DANIMA
                    Dim DB As New DAL_DB_FINANCE(G_ConString)
                    Me.ResObj = DB.IZV_ZBIRNO_NACINIPLACANJA_PO_DANIMA(ArgumentObj)

                Case 1204 'IZV_ZBIRNO_TAX_PO_DANIMA
                    Dim DB As New DAL_DB_FINANCE(G_ConString)
                    Me.ResObj = DB.IZV_ZBIRNO_TAX_PO_DANIMA(ArgumentObj)

                Case 1210 'IZV_IRA_BILLS_Get_By_Filter_GROUP
                    Dim DB As New DAL_DB_FINANCE(G_ConString)
                    Me.ResObj = DB.IZV_IRA_BILLS_Get_By_Filter_GROUP(ArgumentObj)

                Case 742 ''BILL_TYPES_GetAll
                    Dim DAL As New DAL_DB_FINANCE(G_ConString)
                    ' Refreshes G_BILL_TYPES and returns it. Actions 743, 707 and 717 follow the
                    ' same global-then-ResObj pattern for their own lists.
                    G_BILL_TYPES = DAL.BILL_TYPES_GetAll()
                    Me.ResObj = G_BILL_TYPES

                Case 743 ''BILLSPECIFICATIONS_GetAll
                    Dim DL As New DAL_DB_FINANCE(G_ConString)
                    G_BILL_SPECIFICATIONS = DL.BILLSPECIFICATIONS_GetAll()
                    Me.ResObj = G_BILL_SPECIFICATIONS

                Case 707 'ARTIKALGRUPEMAIN_GetAll
                    Dim DL As New DAL_DB_FINANCE(G_ConString)
                    G_ArticleGroupsMain = DL.ARTIKALGRUPEMAIN_GetAll()
                    Me.ResObj = G_ArticleGroupsMain

                Case 717 'ARTIKALGRUPETOUCH_GetAll
                    Dim DL As New DAL_DB_FINANCE(G_ConString)
                    G_TOUCH_GRUPE = DL.ARTIKALGRUPETOUCH_GetAll()
                    Me.ResObj = G_TOUCH_GRUPE

                Case 718 'ARTIKALGRUPETOUCHARTICAL_GetByGroupID
                    Dim DL As New DAL_DB_FINANCE(G_ConString)
                    Me.ResObj = DL.ARTIKALGRUPETOUCHARTICAL_GetByGroupID(ArgumentObj)

                Case 719 ''INITIALIZE_TOUCH_SETTINGS()
                    Dim DL As New DAL_DB_FINANCE(G_ConString)
                    ' Takes no argument. The return value of INITIALIZE_TOUCH_SETTINGS is handed
                    ' back as ResObj.
                    Me.ResObj = DL.INITIALIZE_TOUCH_SETTINGS()

                Case 1206
                    Dim DB As New DAL_DB_FINANCE(G_ConString)
                    Me.ResObj = DB.IZV_RUC_Get_By_Filter(ArgumentObj)

                Case 1207
                    Dim DB As New DAL_DB_FINANCE(G_ConString)
                    Me.ResObj = DB.IZV_RUC_ARTIKLI(ArgumentObj)

                Case 1208
                    Dim DB As New DAL_DB_FINANCE(G_ConString)
                    Me.ResObj = DB.IZV_FIN_IOS(ArgumentObj)

                Case 1209
                    Dim DB As New DAL_DB_FINANCE(G_ConString)
                    Me.ResObj = DB.IZV_FIN_KARTICA_KUPCA(ArgumentObj)

                Case 715
                    Dim DB As New DAL_DB_FINANCE(G_ConString)
                    Me.ResObj = DB.IZV_REKAPITULACIJA_AVANSI(ArgumentObj)

                Case 765
                    Dim DB As New DAL_DB_FINANCE(G_ConString)
                    Me.ResObj = DB.IZV_REKAKLULACIJA_RACUNA_Get_By_Filter(ArgumentObj)

                Case 766
                    Dim DB As New DAL_DB_FINANCE(G_ConString)
                    Me.ResObj = DB.MP_KNJIGA_PROMETA(ArgumentObj)

                Case 1215
                    Dim DB As New DAL_DB_FINANCE(G_ConString)
                    Me.ResObj = DB.IZV_NAPOJNICE(ArgumentObj)

                Case 711
                    Dim DB As New DAL_DB_FINANCE(G_ConString)
                    Me.ResObj = DB.IZV_FIN_PRODAJE_GRUPNI_PERIOD(ArgumentObj)

                Case 712
                    Dim DB As New DAL_DB_FINANCE(G_ConString)
                    Me.ResObj = DB.IZV_FIN_PRODAJE_GRUPNI_PERIOD_MJESEC(ArgumentObj)

                Case 713
                    Dim DB As New DAL_DB_FINANCE(G_ConString)
                    Me.ResObj = DB.IZV_FIN_REKAPITULACIJA_PRODAJE_PO_GRUPI_ARTIKALA(ArgumentObj)

                Case 7691
                    Dim DB As New DAL_DB_FINANCE(G_ConString)
                    Me.ResObj = DB.IZV_REKAKLULACIJA_POPUSTA_Get_By_Filter(ArgumentObj)

                Case 7692
                    Dim DB As New DAL_DB_FINANCE(G_ConString)
                    Me.ResObj = DB.IZV_REKAKLULACIJA_POPUSTA_Get_By_FilterGroupByDate(ArgumentObj)

                Case 7694
                    Dim DB As New DAL_DB_FINANCE(G_ConString)
                    Me.ResObj = DB.MP_IZV_PROMJENA_CIJENA(ArgumentObj)

                Case 716
                    Dim DL As New DAL_DB_FINANCE(G_ConString)
                    Me.ResObj = DL.FIN_DNEVNI_UTRZAK_REKAPITULACIJA(ArgumentObj)

                Case 720
                    Dim DL As New DAL_DB_FINANCE(G_ConString)
                    Me.ResObj = DL.FIN_DNEVNI_UTRZAK(ArgumentObj)

                Case 1214
                    Dim DL As New DAL_DB_FINANCE(G_ConString)
                    Me.ResObj = DL.FIN_FINANCIJSKA_REKAPITULACIJA_PRODAJE(ArgumentObj)

                Case 721
                    Dim DL As New DAL_DB_FINANCE(G_ConString)
                    Me.ResObj = DL.FIN_MATERIALS_BY_NORMATIVS_GetBy_SOLED_ARTICALS(ArgumentObj)

                Case 730
                    Dim DL As New DAL_DB_FINANCE(G_ConString)
                    Me.ResObj = DL.FIN_MATERIALS_BY_NORMATIVS_GetBy_OTPREMNICE(ArgumentObj)

                Case 722 ''FIN_BILLS_GetUplatnicaData
                    Dim DL As New DAL_DB_FINANCE(G_ConString)
                    Me.ResObj = DL.FIN_BILLS_GetUplatnicaData(ArgumentObj)

                Case 734
                    Dim DL As New DAL_DB_FINANCE(G_ConString)
                    Me.ResObj = DL.FIN_SELLERORDER_GetUplatnicaData(ArgumentObj)

                Case 772
                    Dim DL As New DAL_DB_FINANCE(G_ConString)
                    Me.ResObj = DL.IZV_PROMJENA_CIJENA(ArgumentObj)

                Case 1212 'COMPANY_GetAllBlockedCompanies()
                    Dim DL As New DAL_DB_BASE_MODUL(G_ConString)
                    Me.ResObj = DL.COMPANY_GetAllBlockedCompanies()

                Case 1213
                    Dim DB As New DAL_DB_FINANCE(G_ConString)
                    Me.ResObj = DB.IZV_FIN_OTVORENI_RACUNI_ZADUZENJA(ArgumentObj)

                Case 726 'ARTIKLI_AMBALAZA_GetBy_ART_ID
                    Dim DL As New DAL_DB_FINANCE(G_ConString)
                    Me.ResObj = DL.ARTIKLI_AMBALAZA_GetBy_ART_ID(ArgumentObj)

                Case 735
                    ' Connects with G_Postavke_LOCAL.EXTERN_DELTA_OMEGA instead of G_ConString, so
                    ' this action works against whatever database that setting names.
                    Dim DL As New DAL_DB_FINANCE(G_Postavke_LOCAL.EXTERN_DELTA_OMEGA)
                    Me.ResObj = DL.TELRAVO_UvozPodataka_DELETE_DAY(ArgumentObj)

                Case 9801
                    ' Actions 9801 and 9802 use G_Postavke_LOCAL.EXTERN_PRODUX as their
                    ' connection, with DAL_DB_PROJECT and DAL_DB_FINANCE respectively.
                    Dim DL As New DAL_DB_PROJECT(G_Postavke_LOCAL.EXTERN_PRODUX)
                    Me.ResObj = DL.EXTERNAL_LISTA_PROJEKATA(ArgumentObj)

                Case 9802
                    Dim DL As New DAL_DB_FINANCE(G_Postavke_LOCAL.EXTERN_PRODUX)
                    Me.ResObj = DL.EXTERNAL_PRODUX_GET_OFFER(ArgumentObj)

                Case 764
                    Dim DL As New DAL_DB_FINANCE(G_ConString)
                    Me.ResObj = DL.MP_NEUSKLADJENI_ARTIKLI(ArgumentObj)

                Case 763
                    Dim DL As New DAL_DB_FINANCE(G_ConString)
                    Me.ResObj = DL.MP_KARTICA_ARTIKLA(ArgumentObj)

                Case 738
                    Dim DL As New DAL_DB_FINANCE(G_ConString)
                    Me.ResObj = DL.FIN_ARTIKLI_GET_NO_FIS_DATA(ArgumentObj)

                Case 757
                    Dim DL As New DAL_DB_FINANCE(G_ConString)
                    Me.ResObj = DL.MP_KNJIGA_POPISA(ArgumentObj)

                Case 761
                    Dim DL As New DAL_DB_FINANCE(G_ConString)
                    Me.ResObj = DL.MP_KNJIGA_POPISA_GROUPED(ArgumentObj)

                Case 767
                    Dim DL As New DAL_DB_FINANCE(G_ConString)
                    Me.ResObj = DL.MP_REKAPITULACIJA_PRODAJE_ARTIKALA(ArgumentObj)

                Case 768
                    Dim DL As New DAL_DB_FINANCE(G_ConString)
                    Me.ResObj = DL.MP_REKAPITULACIJA_PRODAJE_ARTIKALA_PP(ArgumentObj)

                Case 769
                    Dim DL As New DAL_DB_FINANCE(G_ConString)
                    Me.ResObj = DL.MP_REKAPITULACIJA_PRODAJE_ARTIKALA_PP_GROUP_ARTIKAL(ArgumentObj)

                Case 7693
                    Dim DL As New DAL_DB_FINANCE(G_ConString)
                    Me.ResObj = DL.FIN_IZV_REKAPITULACIJA_PRODAJE_ARTIKALA_FILTER(ArgumentObj)

                Case 723
                    Dim DL As New DAL_DB_FINANCE(G_ConString)
                    Me.ResObj = DL.FIN_IZV_REKAPITULACIJA_PRODAJE_ARTIKALA_PP_WITHOUT_NC(ArgumentObj)

                Case 758
                    Dim DL As New DAL_DB_FINANCE(G_ConString)
                    Me.ResObj = DL.MP_PROMJENE_CIJENA_ZAGLAVLJE_GetByFilter(ArgumentObj)


                Case 759
                    Dim DL As New DAL_DB_Maloprodaja(G_ConString)
                    ' Action 759 reads through DAL_DB_Maloprodaja, while its neighbours 758 and
                    ' 760 use DAL_DB_FINANCE for the same header family.
                    Me.ResObj = DL.MP_PROMJENE_CIJENA_ZAGLAVLJE_GetByID(ArgumentObj)

                Case 760
                    Dim DL As New DAL_DB_FINANCE(G_ConString)
                    Me.ResObj = DL.MP_PROMJENE_CIJENA_ZAGLAVLJE_RENUMERIRANJE(ArgumentObj)

                Case 754
                    Dim dbFin As New DAL_DB_FINANCE(G_ConString)
                    Me.ResObj = dbFin.BILLS_Get_MP_By_Filter(ArgumentObj)

                Case 756
                    Dim DB As New DAL_DB_FINANCE(G_ConString)
                    Me.ResObj = DB.MP_ZBIRNO_KORISNIK(ArgumentObj)

                Case 755
                    Dim DB As New DAL_DB_FINANCE(G_ConString)
                    Me.ResObj = DB.MP_ZBIRNO_NACINIPLACANJA(ArgumentObj)

                Case 724
                    Dim DL As New DAL_DB_FINANCE(G_ConString)
                    Me.ResObj = DL.IZV_REKAPITULACIJA_OTPREMLJENE_FAKTURIRANE_ROBE(ArgumentObj)

                Case 773
                    Dim DL As New DAL_DB_FINANCE(G_ConString)
                    Me.ResObj = DL.RACUNI_NAPOJNICE_By_Filter(ArgumentObj)

                Case 770 'MP_POLOZI_GetByID
                    Dim DL As New DAL_DB_Maloprodaja(G_ConString)
                    Dim iID As Integer
                    iID = ArgumentObj
                    ' Integer conversion, then an MP_Polog load by that ID. The DAL_DB_Maloprodaja
                    ' created above is not used for this action.
                    Me.ResObj = New MP_Polog(iID)

                Case 771 'MP_POLOZI_GetByFilter
                    Dim DL As New DAL_DB_Maloprodaja(G_ConString)
                    Me.ResObj = DL.MP_POLOZI_GetByFilter(ArgumentObj)

                Case 800
                    Dim DL As New DAL_DB_PROJECT(G_ConString)
                    Me.ResObj = DL.PROJECTS_GetByFILTER(ArgumentObj)

                Case 801
                    Dim DL As New DAL_DB_PROJECT(G_ConString)
                    Me.ResObj = DL.PROJECTS_EXPENSE_INCOM_FILTER(ArgumentObj)

                Case 802
                    Dim DL As New DAL_DB_PROJECT(G_ConString)
                    ' PROJ_Project is constructed from the raw ArgumentObj, so the caller must
                    ' pass whatever that constructor accepts.
                    Me.ResObj = New PROJ_Project(ArgumentObj)

                Case 803
                    Dim DL As New DAL_DB_PROJECT(G_ConString)
                    Me.ResObj = DL.PROJECT_PRINT_GetByProjectID(ArgumentObj)

                Case 804
                    Dim DL As New DAL_DB_PROJECT(G_ConString)
                    Me.ResObj = DL.PROJEKT_REKAPITULACIJA_GetByID(ArgumentObj)

                Case 805
                    Dim DL As New DAL_DB_PROJECT(G_ConString)
                    Me.ResObj = DL.PROJECTJOURNAL_GetByFilter_GroupNarucitelj(ArgumentObj)

                Case 806
                    Dim DL As New DAL_DB_PROJECT(G_ConString)
                    Me.ResObj = DL.PROJECTJOURNAL_GetByFilter_GroupProject(ArgumentObj)

                Case 807 'PROJECTLISTDATA_GetALL
                    Dim DL As New DAL_DB_PROJECT(G_ConString)
                    ' Fills G_PRO_LISTS only. ResObj is not set for this action.
                    G_PRO_LISTS = DL.PROJECTLISTDATA_GetALL()

                Case 808 '.PM_GetUsersByLoad_T2
                    Dim DL As New DAL_DB_PROJECT(G_ConString)
                    Me.ResObj = DL.PM_GetUsersByLoad_T2(ArgumentObj)

                Case 809 'PM_PROJECTTASKS_GetByFilter
                    Dim DL As New DAL_DB_PROJECT(G_ConString)
                    Me.ResObj = DL.PM_PROJECTTASKS_GetByFilter(ArgumentObj)

                Case 727
                    Dim DL As New DAL_DB_FINANCE(G_ConString)
                    ' Takes no argument and returns the fiscal print settings as given by the data
                    ' layer.
                    Me.ResObj = DL.GetFiskalSettingsForPrint()
            End Select
            ' Reached only when the chosen Case, or no Case at all, finishes without throwing. It
            ' runs after every global and ResObj write, so a True value means all of that Case's
            ' work returned normally.
            isOK = True
        Catch ex As Exception
            ' Any exception from any Case, whether a bad cast, a data-layer failure or a
            ' constructor failure, lands here. Writes already made to globals or to the caller's
            ' argument object are not undone.
            isOK = False
            ' The raw exception text goes through GetErrorMessage before being stored. Callers
            ' show m_bw_ErrMess, not the exception itself, which is not kept anywhere.
            m_bw_ErrMess = GetErrorMessage(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Turns equipment property rows into columns of the parts table. Table 1 supplies property
    ''' names, table 2 supplies (property, value, EQ_ID) triples, and table 0 is the parts list
    ''' keyed by EQ_ID. The DataSet is changed in place.
    ''' </summary>
    Sub LoadPropertiesToPartList(ByRef oDS As DataSet)
        Try
            Dim i, j As Integer
            ' Adds one column per row of table 1. Columns.Add with only a name creates a String
            ' column, so every property value is stored as text. A repeated ETP_NAME throws here,
            ' and the outer Catch then silently ends the whole method.
            For i = 0 To oDS.Tables(1).Rows.Count - 1
                Dim ETP_NAME As String = CType(GetStringValue(oDS.Tables(1).Rows(i), "ETP_NAME"), String)
                oDS.Tables(0).Columns.Add(ETP_NAME)

            Next
            ' For each value row, every part row with the same EQ_ID receives the value in that
            ' property's column. For example, a table 2 row ("Colour", "Red", G) sets Colour =
            ' "Red" on each table 0 row whose EQ_ID is G. Cost grows as table 2 rows times table 0
            ' rows.
            For i = 0 To oDS.Tables(2).Rows.Count - 1
                Dim ETP_NAME As String = GetStringValue(oDS.Tables(2).Rows(i), "ETP_NAME")
                Dim EPV_VALUE As String = GetStringValue(oDS.Tables(2).Rows(i), "EPV_VALUE")
                Dim EQ_ID As Guid = GetValue(oDS.Tables(2).Rows(i), "EQ_ID")
                j = 0
                For j = 0 To oDS.Tables(0).Rows.Count - 1
                    ' EQ_ID is read through GetValue and assigned to a Guid, so table 0 must
                    ' expose an EQ_ID value convertible to Guid. A failure here escapes to the
                    ' outer Catch and stops all remaining rows.
                    Dim EQ_ID_PRT As Guid = GetValue(oDS.Tables(0).Rows(j), "EQ_ID")
                    ' Rows are matched only by equal Guid, and a value row whose EQ_ID matches no
                    ' part changes nothing.
                    If EQ_ID_PRT = EQ_ID Then
                        ' The inner Try lets one bad cell be skipped without stopping the rest.
                        ' One case is a property named in table 2 but never added from table 1,
                        ' where Item(ETP_NAME) has no such column.
                        Try
                            oDS.Tables(0).Rows(j).Item(ETP_NAME) = EPV_VALUE
                        Catch ex2 As Exception

                        End Try
                    End If
                Next
            Next


        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Sets OK on any finish, success or failure, since DoWork catches every exception. The caller
    ''' must read isOK to know which. This runs back on the dialog's thread: under Mono a worker's completion comes to
    ''' the program's first window thread, also for a dialog of a launcher module's own thread, and is handed on.
    ''' </summary>
    Private Sub bwMain_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bwMain.RunWorkerCompleted
        If InvokeRequired Then BeginInvoke(New System.ComponentModel.RunWorkerCompletedEventHandler(AddressOf bwMain_RunWorkerCompleted), sender, e) : Exit Sub
        Try
            ' Opened before DialogResult is set, because setting DialogResult starts a close that
            ' FormClosing would cancel while the gate is shut.
            isCloseOK = True
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            ' If setting OK throws, the gate is shut again and the result is switched to Abort.
            isCloseOK = False
            Me.DialogResult = Windows.Forms.DialogResult.Abort

        End Try
    End Sub

    ''' <summary>
    ''' Me.Close passes through FormClosing, so a double click closes the dialog only if isCloseOK
    ''' is already True. While work is running it does nothing visible.
    ''' </summary>
    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.DoubleClick

        Me.Close()
    End Sub

    ''' <summary>
    ''' Lets the user leave the wait dialog early after confirming. Answering No returns without
    ''' changing anything. Answering Yes ends the dialog with Abort, which callers can tell apart
    ''' from the OK set on completion.
    ''' </summary>
    Private Sub PictureBox1_Click_1(sender As Object, e As EventArgs) Handles PictureBox1.Click
        Try
            If MessageBox.Show("Jeste li sigurni da želite prekinuti izvršavanje?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
                Exit Sub
            End If
            ' Only the dialog ends here. bwMain is not signalled, so DoWork runs on to its own end
            ' and may still write ResObj, isOK and globals after the caller has seen Abort.
            isCloseOK = True
            Me.DialogResult = Windows.Forms.DialogResult.Abort
        Catch ex As Exception
            isCloseOK = False
            Me.DialogResult = Windows.Forms.DialogResult.Abort
        End Try

    End Sub
End Class
