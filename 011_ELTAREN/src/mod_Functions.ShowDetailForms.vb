' Opens a detail dialog for one stored record, chosen by an integer ID or a Guid. Each function
' first rejects an empty key, then gets the record in one of two ways: by constructing the entity
' from the ID, or by running frm_BASE_DB_Get with an action code and reading its ResObj. A type
' field on the loaded record selects which form class edits it. The form is shown modally and
' disposed, and its ISChanged flag becomes the return value. Any exception is reported to the user
' and the function returns its initial False or Nothing, so callers never see the exception.
Imports DRATATO.Mod_Main
Imports DRATATO.mod_Global

Partial Public Module mod_Functions

    ''' <summary>
    ''' Loads a FIN_UlazniRacun, shows it in frm_FIN_UlazniRacun and returns True when the form
    ''' reports a change. A zero or negative ID skips all work.
    ''' </summary>
    Public Function ShowUlazniRacunDetail(ByVal iID As Integer) As Boolean
        ' Set first so that a rejected ID, or an exception caught below, leaves the function
        ' returning False.
        ShowUlazniRacunDetail = False
        If (iID > 0) Then
            Try
                Dim m_Ego As New FIN_UlazniRacun(iID)
                Dim FORM As New frm_FIN_UlazniRacun
                FORM.LoadData(m_Ego)
                FORM.ShowDialog()
                ' The flag is read after ShowDialog returns and before Dispose, so it comes from
                ' the closed but still undisposed form.
                ShowUlazniRacunDetail = FORM.ISChanged
                ' Forms shown with ShowDialog are not disposed when the user closes them, so each
                ' function here disposes explicitly.
                FORM.Dispose()
            Catch ex As Exception
                Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
            End Try
        End If
    End Function

    ''' <summary>
    ''' Loads the record through frm_BASE_DB_Get rather than a constructor, then picks the editing
    ''' form by NORM_TYPE.
    ''' </summary>
    Public Function ShowNormativDetail(ByVal iID As Integer) As Boolean
        ShowNormativDetail = False
        If (iID > 0) Then
            Try
                Dim GET_ITEM As New frm_BASE_DB_Get
                ' SetAction must run before ShowDialog. The dialog performs the fetch for this
                ' action code and ID, then exposes isOK, ResObj and m_bw_ErrMess once it closes.
                GET_ITEM.SetAction(671, iID)
                GET_ITEM.ShowDialog()
                If GET_ITEM.isOK Then
                    ' ResObj is converted implicitly to MAT_Nornativ. If it holds another type,
                    ' the conversion throws and the Catch below reports it.
                    Dim tmp As MAT_Nornativ = GET_ITEM.ResObj
                    ' NORM_TYPE 1 and 2 each have their own form. Any other value, for example 3,
                    ' opens nothing and the function returns False.
                    If (tmp.NORM_TYPE = 1) Then
                        Dim FORM As New frm_Normativ_P1(tmp, 2)
                        FORM.ShowDialog()
                        ShowNormativDetail = FORM.ISChanged
                        FORM.Dispose()
                    ElseIf (tmp.NORM_TYPE = 2) Then
                        Dim FORM As New frm_Normativ_P2_Operacije(tmp, 2)
                        FORM.ShowDialog()
                        ShowNormativDetail = FORM.ISChanged
                        FORM.Dispose()
                    End If
                Else
                    ' When the fetch did not succeed, the user sees the dialog's own error text
                    ' and the result stays False.
                    MessageBox.Show(GET_ITEM.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
                ' The fetch dialog is disposed on both the success path and the failure path.
                GET_ITEM.Dispose()

            Catch ex As Exception
                Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
            End Try
        End If
    End Function

    ''' <summary>
    ''' Loads a FIN_UlazniRacunArticalItem by ID into frm_FIN_UlazniRacinStavka_ITEM and returns the
    ''' form's change flag.
    ''' </summary>
    Public Function ShowUlazniRacinStavkaDetail(ByVal iID As Integer) As Boolean
        ShowUlazniRacinStavkaDetail = False
        If (iID > 0) Then
            Try
                Dim m_Ego As New FIN_UlazniRacunArticalItem(iID)
                Dim FORM As New frm_FIN_UlazniRacinStavka_ITEM()
                FORM.LoadData(m_Ego)
                FORM.ShowDialog()
                ShowUlazniRacinStavkaDetail = FORM.ISChanged
                FORM.Dispose()
            Catch ex As Exception
                Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
            End Try
        End If
    End Function

    ''' <summary>
    ''' Returns RES_Resource rather than Boolean. The ID check sits inside the Try, unlike most
    ''' functions here.
    ''' </summary>
    Public Function ShowResourseDetail(ByVal iID As Integer) As RES_Resource
        ShowResourseDetail = Nothing
        Try
            If (iID > 0) Then

                Dim GET_ITEM As New frm_BASE_DB_Get
                GET_ITEM.SetAction(308, iID)
                GET_ITEM.ShowDialog()
                If GET_ITEM.isOK Then
                    ' When ResObj equals a newly constructed RES_Resource, the empty branch runs
                    ' and no form is opened.
                    If GET_ITEM.ResObj.Equals(New RES_Resource) Then
                    Else
                        Dim tmp As RES_Resource = GET_ITEM.ResObj
                        ' TIP_CLASS_ID 1 opens frm_Resource_CAR, and 0 or 2 open frm_Resource.
                        ' Both constructors take TIP_ID, and any other class opens nothing.
                        If (tmp.TIP_CLASS_ID = 1) Then
                            Dim FORM As New frm_Resource_CAR(tmp.TIP_ID)
                            FORM.LoadData(tmp)
                            FORM.ShowDialog()
                            FORM.Dispose()
                        ElseIf (tmp.TIP_CLASS_ID = 2 Or tmp.TIP_CLASS_ID = 0) Then
                            Dim FORM As New frm_Resource(tmp.TIP_ID, "")
                            FORM.LoadData(tmp)
                            FORM.LoadData(tmp)
                            FORM.ShowDialog()
                            FORM.Dispose()
                        End If

                    End If
                Else
                    ' Same failure path as the other fetch-based functions, but shown under the
                    ' "Info" caption.
                    MessageBox.Show(GET_ITEM.m_bw_ErrMess, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
                GET_ITEM.Dispose()

            End If

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Opens a FIN_Bill only for a user allowed to see it, then picks the form by BILL_TYPE_ID.
    ''' </summary>
    Public Function ShowBillDetail(ByVal iID As Integer) As Boolean
        ShowBillDetail = False
        If (iID > 0) Then
            Try
                Dim m_Ego As New FIN_Bill(iID)

                ' Access is granted when any one of three holds: the user may view all bills, is
                ' an admin, or is the user recorded as USR_ID_FACTURED on this bill. The bill is
                ' loaded before this check because the last test needs it.
                If Not (G_Korisnik_Logged.USR_CAN_VIEW_ALL_BILLS Or
                        G_Korisnik_Logged.IsAdmin Or
                        m_Ego.USR_ID_FACTURED = G_Korisnik_Logged.ID) Then
                    MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbCrLf & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ' Leaves before any form is created, so no Dispose is needed on this path.
                    Return False
                End If

                ' The types fall into groups: 2 or 5 open frm_FIN_Avans, 1 or 4 open
                ' frm_FIN_Bill_VP, 9 or 10 open the Otpremnica form, and 7, 8 or 11 open
                ' frm_FIN_Bill_MP. A type such as 3 or 6 matches no group and the function returns
                ' False.
                If (m_Ego.BILL_TYPE_ID = 2 Or m_Ego.BILL_TYPE_ID = 5) Then
                    Dim FORM As New frm_FIN_Avans
                    FORM.LoadData(m_Ego)
                    FORM.ShowDialog()

                    ShowBillDetail = FORM.ISChanged
                    FORM.Dispose()
                ElseIf (m_Ego.BILL_TYPE_ID = 1 Or m_Ego.BILL_TYPE_ID = 4) Then
                    Dim FORM As New frm_FIN_Bill_VP
                    FORM.LoadData(m_Ego)
                    FORM.ShowDialog()
                    ShowBillDetail = FORM.ISChanged
                    FORM.Dispose()
                ElseIf (m_Ego.BILL_TYPE_ID = 9 Or m_Ego.BILL_TYPE_ID = 10) Then
                    Dim FORM As New frm_FIN_Bill_VP_Otpremnica_BS
                    FORM.LoadData(m_Ego)
                    FORM.ShowDialog()
                    ShowBillDetail = FORM.ISChanged
                    FORM.Dispose()
                ElseIf (m_Ego.BILL_TYPE_ID = 7 Or m_Ego.BILL_TYPE_ID = 8 Or m_Ego.BILL_TYPE_ID = 11) Then
                    Dim FORM As New frm_FIN_Bill_MP
                    FORM.LoadData(m_Ego)
                    FORM.ShowDialog()
                    ShowBillDetail = FORM.ISChanged
                    FORM.Dispose()
                End If


            Catch ex As Exception
                Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
            End Try
        End If
    End Function

    ''' <summary>
    ''' Loads a FIN_Transaction and opens one of two forms by TIP_ID. Any type other than 1 or 2
    ''' opens nothing and returns False.
    ''' </summary>
    Public Function ShowTransactionDetail(ByVal iID As Integer) As Boolean
        ShowTransactionDetail = False
        If (iID > 0) Then
            Try
                Dim m_Ego As New FIN_Transaction(iID)
                If (m_Ego.TIP_ID = 1) Then
                    Dim FORM As New frm_FIN_Transaction_Izvod()
                    FORM.LoadData(m_Ego)
                    FORM.ShowDialog()
                    ShowTransactionDetail = FORM.IsChanged
                    FORM.Dispose()
                ElseIf (m_Ego.TIP_ID = 2) Then
                    Dim FORM As New frm_BLG_Transaction_Gotovina
                    FORM.LoadData(m_Ego)
                    FORM.ShowDialog()
                    ShowTransactionDetail = FORM.IsChanged
                    FORM.Dispose()
                End If
            Catch ex As Exception
                Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
            End Try
        End If
    End Function

    ''' <summary>
    ''' Fetches the reservation through frm_BASE_DB_Get. A local setting then decides between two
    ''' reservation forms.
    ''' </summary>
    Public Function ShowRezervationeDetail(ByVal iID As Integer) As Boolean
        ShowRezervationeDetail = False
        ' Declared outside the Try and filled only when the fetch returns a non-empty object.
        Dim REZ As REZ_ResoutceRezervacija = Nothing

        Try
            If iID > 0 Then

                Dim GET_ITEM As New frm_BASE_DB_Get
                GET_ITEM.SetAction(307, iID)
                GET_ITEM.ShowDialog()
                If GET_ITEM.isOK Then
                    ' A fetched object equal to a new empty REZ_ResoutceRezervacija is treated as
                    ' not found: no form opens and the result stays False.
                    If GET_ITEM.ResObj.Equals(New REZ_ResoutceRezervacija) Then

                    Else

                        REZ = GET_ITEM.ResObj
                        ' G_Postavke_LOCAL.REZ_USE_REZERVACIJA_ARTIKALS selects
                        ' frm_REZ_RezervacijaItem2. Otherwise frm_REZ_RezervacijaItem is used, and
                        ' both receive the same arguments.
                        If G_Postavke_LOCAL.REZ_USE_REZERVACIJA_ARTIKALS = True Then
                            Dim FORM As New frm_REZ_RezervacijaItem2(REZ, 2)
                            FORM.ShowDialog()
                            ShowRezervationeDetail = FORM.ISChanged
                            FORM.Dispose()
                        Else
                            Dim FORM As New frm_REZ_RezervacijaItem(REZ, 2)
                            FORM.ShowDialog()
                            ShowRezervationeDetail = FORM.ISChanged
                            FORM.Dispose()
                        End If

                    End If
                Else
                    MessageBox.Show(GET_ITEM.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
                GET_ITEM.Dispose()

            End If
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Fetches an RM_Inventura through frm_BASE_DB_Get and edits it in frm_RM_INVENTURA. There is
    ''' no type-based choice of form here.
    ''' </summary>
    Public Function ShowInventuraDetail(ByVal iID As Integer) As Boolean

        ShowInventuraDetail = False
        If (iID > 0) Then
            Try
                Dim GET_ITEM As New frm_BASE_DB_Get
                GET_ITEM.SetAction(629, iID)
                GET_ITEM.ShowDialog()
                If GET_ITEM.isOK Then
                    Dim tmp As RM_Inventura = GET_ITEM.ResObj
                    Dim FORM As New frm_RM_INVENTURA
                    FORM.LoadData(tmp)
                    FORM.ShowDialog()
                    ShowInventuraDetail = FORM.ISChanged
                    FORM.Dispose()
                Else
                    MessageBox.Show(GET_ITEM.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
                GET_ITEM.Dispose()

            Catch ex As Exception
                Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
            End Try
        End If
    End Function

    ''' <summary>
    ''' Unlike its neighbours, this function sets the form's mode with SetMode(2) before showing it
    ''' and reads bIsChanged instead of ISChanged.
    ''' </summary>
    Public Function ShowRezervacijacontactDetail(ByVal iID As Integer) As Boolean
        ShowRezervacijacontactDetail = False
        If iID > 0 Then
            Try
                Dim REZ As New REZ_ContactItem(iID)

                ' The contact is passed to the constructor instead of through LoadData. The second
                ' argument is Nothing.
                Dim FORM As New frm_REZ_RezervacijaContact(REZ, Nothing)
                FORM.SetMode(2)
                FORM.ShowDialog()
                ShowRezervacijacontactDetail = FORM.bIsChanged
                FORM.Dispose()

            Catch ex As Exception
                Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
            End Try
        End If

    End Function

    ''' <summary>
    ''' Loads a FIN_Recept into frm_Recept. The change flag is read only when the dialog result
    ''' converts to True.
    ''' </summary>
    Public Function ShowReceptDetail(ByVal iID As Integer) As Boolean
        ShowReceptDetail = False
        If iID > 0 Then
            Try
                Dim FIN_RECEPT As New FIN_Recept(iID)
                Dim FORM As New frm_Recept
                FORM.LoadData(FIN_RECEPT)
                ' The DialogResult is converted to Boolean, so any nonzero result reads as True.
                ' Only a result of None (0) skips the ISChanged read.
                If FORM.ShowDialog() Then
                    ShowReceptDetail = FORM.ISChanged
                End If
                FORM.Dispose()
            Catch ex As Exception
                Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
            End Try
        End If
    End Function

    ''' <summary>
    ''' SO_IS_NARUDZBA_DOBAVLJACA decides whether the same FIN_SellerOrder opens in
    ''' frm_RM_PurchaseOrder or in frm_FIN_SellerOrder.
    ''' </summary>
    Public Function ShowSellerOrderDetail(ByVal iID As Integer) As Boolean
        ShowSellerOrderDetail = False
        If iID > 0 Then
            Try
                Dim ORDER As New FIN_SellerOrder(iID)
                If ORDER.SO_IS_NARUDZBA_DOBAVLJACA Then
                    Dim FORM As New frm_RM_PurchaseOrder
                    FORM.LoadData(ORDER)
                    FORM.ShowDialog()
                    ShowSellerOrderDetail = FORM.ISChanged
                    FORM.Dispose()
                Else
                    Dim FORM As New frm_FIN_SellerOrder()
                    FORM.LoadData(ORDER)
                    FORM.ShowDialog()
                    ShowSellerOrderDetail = FORM.ISChanged
                    FORM.Dispose()
                End If

            Catch ex As Exception
                Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
            End Try
        End If
    End Function

    ''' <summary>
    ''' Loads a WO_WorkOrder by ID into frm_WO_WorkOrder2 and returns the form's change flag.
    ''' </summary>
    Public Function ShowWorkOrderDetail(ByVal iID As Integer) As Boolean
        ShowWorkOrderDetail = False
        If iID > 0 Then
            Try
                Dim m_Ego As New WO_WorkOrder(iID)
                Dim FORM As New frm_WO_WorkOrder2
                FORM.LoadData(m_Ego)
                FORM.ShowDialog()
                ShowWorkOrderDetail = FORM.ISChanged
                FORM.Dispose()
            Catch ex As Exception
                Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
            End Try
        End If
    End Function


    ''' <summary>
    ''' Loads a SER_Operacija into frm_SER_OPERACIJA, which is constructed with Nothing.
    ''' </summary>
    Public Function ShowOperacijaDetail(ByVal iID As Integer) As Boolean
        ShowOperacijaDetail = False
        If iID > 0 Then
            Try
                Dim SER_OPICIJA As New SER_Operacija(iID)
                Dim FORM As New frm_SER_OPERACIJA(Nothing)
                FORM.LoadData(SER_OPICIJA)
                FORM.ShowDialog()
                ShowOperacijaDetail = FORM.ISChanged
                FORM.Dispose()
            Catch ex As Exception
                Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
            End Try
        End If
    End Function

    ''' <summary>
    ''' Loads a SER_Tehnologija by ID into frm_SER_Tehnologija and returns the form's change flag.
    ''' </summary>
    Public Function ShowTehnologijaDetail(ByVal iID As Integer) As Boolean
        ShowTehnologijaDetail = False
        If iID > 0 Then
            Try
                Dim SER_TEH As New SER_Tehnologija(iID)
                Dim FORM As New frm_SER_Tehnologija()
                FORM.LoadData(SER_TEH)
                FORM.ShowDialog()
                ShowTehnologijaDetail = FORM.ISChanged
                FORM.Dispose()
            Catch ex As Exception
                Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
            End Try
        End If
    End Function

    ''' <summary>
    ''' Keyed by a Guid instead of an integer. The guard compares the key with Nothing rather than
    ''' testing for a positive value.
    ''' </summary>
    Public Function ShowRadnjaDetail(ByVal gID As Guid) As Boolean
        ShowRadnjaDetail = False
        If Not gID.Equals(Nothing) Then
            Try
                Dim m_Ego As New SER_RADNJA(gID)
                Dim FORM As New frm_RADNJA_DETAIL
                FORM.LoadData(m_Ego)
                FORM.ShowDialog()
                ShowRadnjaDetail = FORM.ISChanged
                FORM.Dispose()
            Catch ex As Exception
                Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
            End Try
        End If
    End Function

    ''' <summary>
    ''' Chooses among six service-order forms, using TIP_ID first and VOZILO_ID second.
    ''' </summary>
    Public Function ShowServisniNalogDetail(ByVal iID As Integer) As Boolean
        ShowServisniNalogDetail = False
        If (iID > 0) Then
            Try
                Dim m_Ego As New SER_Nalog(iID)

                ' The order of the tests matters. TIP_ID 3 to 6 are checked before VOZILO_ID, so
                ' an order with TIP_ID 4 and VOZILO_ID 7 opens the OPERACIJE form, not the AUTO
                ' form.
                If m_Ego.TIP_ID = 3 Then
                    Dim FORM As New frm_FRIZ_Nalog
                    ' The frm_FRIZ_Nalog path works on the form only while it is not yet disposed.
                    ' Otherwise the result stays False.
                    If Not FORM.IsDisposed Then
                        FORM.LoadData(m_Ego)
                        FORM.ShowDialog()
                        ShowServisniNalogDetail = FORM.ISChanged
                        FORM.Dispose()
                    End If
                ElseIf m_Ego.TIP_ID = 4 Then
                    Dim FORM As New frm_SER_ServisniNalog_OPERACIJE
                    FORM.LoadData(m_Ego)
                    FORM.ShowDialog()
                    ShowServisniNalogDetail = FORM.ISChanged
                    FORM.Dispose()
                ElseIf m_Ego.TIP_ID = 5 Then
                    Dim FORM As New frm_SER_EQ_WO
                    FORM.LoadData(m_Ego)
                    FORM.ShowDialog()
                    ShowServisniNalogDetail = FORM.ISChanged
                    FORM.Dispose()
                ElseIf m_Ego.TIP_ID = 6 Then
                    Dim FORM As New frm_SER_ServisniNalog_OPTOMETRIJA
                    FORM.LoadData(m_Ego)
                    FORM.ShowDialog()
                    ShowServisniNalogDetail = FORM.ISChanged
                    FORM.Dispose()
                ElseIf m_Ego.VOZILO_ID > 0 Or m_Ego.TIP_ID = 2 Then
                    Dim FORM As New frm_SER_ServisniNalog_AUTO
                    FORM.LoadData(m_Ego)
                    FORM.ShowDialog()
                    ShowServisniNalogDetail = FORM.ISChanged
                    FORM.Dispose()
                Else
                    ' Every remaining combination, such as TIP_ID 1 with no vehicle, falls back to
                    ' the base form.
                    Dim FORM As New frm_SER_ServisniNalog_BASE
                    FORM.LoadData(m_Ego)
                    FORM.ShowDialog()
                    ShowServisniNalogDetail = FORM.ISChanged
                    FORM.Dispose()
                End If

            Catch ex As Exception
                Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
            End Try
        End If
    End Function


    ''' <summary>
    ''' Loads a cls_Vozilo by ID into frm_SER_Vozilo and returns the form's change flag.
    ''' </summary>
    Public Function ShowVozilo(ByVal iID As Integer) As Boolean
        ShowVozilo = False
        If (iID > 0) Then
            Try
                Dim m_Ego As New cls_Vozilo(iID)

                Dim FORM As New frm_SER_Vozilo
                FORM.LoadData(m_Ego)
                FORM.ShowDialog()
                ShowVozilo = FORM.ISChanged
                FORM.Dispose()

            Catch ex As Exception
                Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
            End Try
        End If
    End Function

    ''' <summary>
    ''' Opens an EQ_Equipment by Guid. A record that points to a part is shown as that part, inside
    ''' the context of the record that references it.
    ''' </summary>
    Public Function ShowEquipmentDetail(ByVal gID As Guid) As Boolean
        ShowEquipmentDetail = False
        If Not gID.Equals(Nothing) Then
            Try
                Dim m_Ego As New EQ_Equipment(gID)

                If Not m_Ego.PART_ID.Equals(Nothing) Then
                    'part
                    Dim FORM As New frm_SER_EQ_EQUIPMENT_PART("", Nothing, Nothing)
                    ' The placement values are captured from the referencing record before m_Ego
                    ' is replaced on the next lines, because the reload would otherwise lose them.
                    Dim sFoolPath As String = m_Ego.FOOL_PATH
                    Dim gMainID As Guid = m_Ego.EQUIPMENT_MAIN_ID
                    Dim sMainName As String = m_Ego.EQUIPMENT_MAIN_NAME
                    Dim gMainPartID As Guid = m_Ego.ID
                    Dim bIsActive As Boolean = m_Ego.IS_ACTIVE
                    Dim iOrder As Integer = m_Ego.ORDER
                    ' Reloads m_Ego as the part itself, then copies the saved path, main
                    ' equipment, active flag and order onto it. The referencing record's own ID
                    ' becomes EQUIPMENT_MAIN_PART_ID.
                    m_Ego = New EQ_Equipment(m_Ego.PART_ID)
                    m_Ego.FOOL_PATH = sFoolPath
                    m_Ego.EQUIPMENT_MAIN_PART_ID = gMainPartID
                    m_Ego.IS_ACTIVE = bIsActive
                    m_Ego.ORDER = iOrder
                    m_Ego.EQUIPMENT_MAIN_ID = gMainID
                    m_Ego.EQUIPMENT_MAIN_NAME = sMainName
                    FORM.LoadData(m_Ego)
                    FORM.ShowDialog()
                    ShowEquipmentDetail = FORM.ISChanged
                    FORM.Dispose()
                Else
                    'No part
                    If m_Ego.TEMPLATE_TYPE = 3 Then
                        Dim FORM As New frm_SER_EQ_VESSEL(0)
                        FORM.LoadData(m_Ego)
                        FORM.ShowDialog()
                        ShowEquipmentDetail = FORM.ISChanged
                        FORM.Dispose()
                    ElseIf m_Ego.TEMPLATE_TYPE = 1 Or m_Ego.TEMPLATE_TYPE = 2 Then
                        Dim FORM As New frm_SER_EQ_EQUIPMENT("", Nothing, Nothing)
                        FORM.LoadData(m_Ego)
                        FORM.ShowDialog()
                        ShowEquipmentDetail = FORM.ISChanged
                        FORM.Dispose()
                    End If
                End If

            Catch ex As Exception
                Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
            End Try
        End If
    End Function

    ''' <summary>
    ''' Loads a SER_STROJEVIOPREMA by ID into frm_SER_Stroj, which is constructed with False.
    ''' </summary>
    Public Function ShowStroj(ByVal iID As Integer) As Boolean
        ShowStroj = False
        If iID > 0 Then
            Try
                Dim _ser As New SER_STROJEVIOPREMA(iID)

                Dim FORM As New frm_SER_Stroj(False)
                FORM.LoadData(_ser)
                FORM.ShowDialog()
                ShowStroj = FORM.ISChanged
                FORM.Dispose()
            Catch ex As Exception
                SHOW_EXCEPTION_MESSAGE(ex.Message)
            End Try
        End If
    End Function

    ''' <summary>
    ''' Loads a FIN_Offer by ID into frm_FIN_Offer, which is constructed with 0.
    ''' </summary>
    Public Function ShowOfferDetail(ByVal iID As Integer) As Boolean
        ShowOfferDetail = False
        If iID > 0 Then
            Try
                Dim offer As New FIN_Offer(iID)
                Dim FORM As New frm_FIN_Offer(0)
                FORM.LoadData(offer)
                FORM.ShowDialog()
                ShowOfferDetail = FORM.ISChanged
                FORM.Dispose()
            Catch ex As Exception
                SHOW_EXCEPTION_MESSAGE(ex.Message)
            End Try
        End If
    End Function

    ''' <summary>
    ''' Only an ID of exactly 0 is rejected here. A negative ID still reaches the FIN_ArticalGrupa
    ''' constructor inside the Try.
    ''' </summary>
    Public Function ShowArticalGroupDetail(ByVal iID As Integer) As Boolean
        ShowArticalGroupDetail = False
        Try
            If iID = 0 Then Exit Function
            Dim GRUPA As New FIN_ArticalGrupa(iID)
            Dim FORM As New frm_FIN_ArtikalGrupa
            FORM.LoadData(GRUPA)
            FORM.ShowDialog()
            If FORM.ISChanged Then ShowArticalGroupDetail = True
            FORM.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Loads a FIN_Zatvaranje and picks one of six forms from ZATVARANJE_ID 1 to 6. Any other value
    ''' opens nothing and returns False.
    ''' </summary>
    Public Function ShowZatvaranjeDetail(ByVal iID As Integer) As Boolean
        ShowZatvaranjeDetail = False
        Try
            ' As in ShowArticalGroupDetail, only 0 exits early. The guard is inside the Try.
            If iID = 0 Then Exit Function
            Dim m_Ego As New FIN_Zatvaranje(iID)
            If m_Ego.ZATVARANJE_ID = 1 Then
                'RN
                Dim FORM As New frm_FIN_Zatvaranje_RN
                FORM.LoadData(m_Ego)
                FORM.ShowDialog()
                If FORM.ISChanged Then ShowZatvaranjeDetail = True
                FORM.Dispose()
            ElseIf m_Ego.ZATVARANJE_ID = 2 Then
                Dim FORM As New frm_FIN_ZatvaranjeKompenzacija
                FORM.LoadData(m_Ego)
                FORM.ShowDialog()
                If FORM.ISChanged Then ShowZatvaranjeDetail = True
                FORM.Dispose()
            ElseIf m_Ego.ZATVARANJE_ID = 3 Then
                Dim FORM As New frm_FIN_ZatvaranjeStorno
                FORM.LoadData(m_Ego)
                FORM.ShowDialog()
                If FORM.ISChanged Then ShowZatvaranjeDetail = True
                FORM.Dispose()
            ElseIf m_Ego.ZATVARANJE_ID = 4 Then
                'RN -QUICK 
                Dim FORM As New frm_FIN_Zatvaranje_QUICK
                FORM.LoadData(m_Ego)
                FORM.ShowDialog()
                If FORM.ISChanged Then ShowZatvaranjeDetail = True
                FORM.Dispose()
            ElseIf m_Ego.ZATVARANJE_ID = 5 Then
                Dim FORM As New frm_FIN_Zatvaranje_ZADUZENJE
                FORM.LoadData(m_Ego)
                FORM.ShowDialog()
                If FORM.ISChanged Then ShowZatvaranjeDetail = True
                FORM.Dispose()
            ElseIf m_Ego.ZATVARANJE_ID = 6 Then
                Dim FORM As New frm_FIN_Zatvaranje_Transakcija
                FORM.LoadData(m_Ego)
                FORM.ShowDialog()
                If FORM.ISChanged Then ShowZatvaranjeDetail = True
                FORM.Dispose()
            End If
        Catch ex As Exception
            ' This function reports errors with its own message box instead of
            ' SHOW_EXCEPTION_MESSAGE, so the text appears with an information icon.
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Function

    ''' <summary>
    ''' Opens an article for editing by a user who may administer articals or is an admin. iSklad_id
    ''' is passed on to the loaded article before the form sees it.
    ''' </summary>
    Public Function ShowArticalDetail(ByVal iID As Integer, Optional iSklad_id As Integer = 0) As Boolean
        ShowArticalDetail = False
        Try
            If iID = 0 Then Exit Function

            If Not (G_Korisnik_Logged.USR_CAN_ADMINISTRATE_ARTICALS Or G_Korisnik_Logged.IsAdmin) Then
                MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbCrLf & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function
            End If

            'retail artical
            Dim fin_artikal As New FIN_Artical(iID)
            ' Set after construction and before LoadData, so the form receives the caller's
            ' warehouse. The default of 0 is copied unchanged.
            fin_artikal.DEF_SKLADISTE_ID_KARTICA = iSklad_id
            'ako ima vrijednost
            If fin_artikal.TAX_PNP_VALUE > 0 Then
                Dim FORM As New frm_FIN_Article_MARZA_PNP_PP
                FORM.LoadData(fin_artikal)
                FORM.ShowDialog()
                If FORM.ISChanged Then
                    ShowArticalDetail = True
                End If
                FORM.Dispose()
            ElseIf fin_artikal.TAX_IS_PP_MARZA Then
                Dim FORM As New frm_FIN_Article_MARZA_PNP_PP()
                FORM.LoadData(fin_artikal)
                FORM.ShowDialog()
                If FORM.ISChanged Then
                    ShowArticalDetail = True
                End If
                FORM.Dispose()
            ElseIf fin_artikal.PP_IZNOS > 0 Then
                Dim FORM As New frm_FIN_Article_MARZA_PNP_PP()
                FORM.LoadData(fin_artikal)
                FORM.ShowDialog()
                If FORM.ISChanged Then
                    ShowArticalDetail = True
                End If
                FORM.Dispose()
            Else
                ' The fallback for articles with no PNP value, no PP margin flag and no positive
                ' PP amount.
                Dim FORM As New frm_FIN_Article_NEW()
                FORM.LoadData(fin_artikal)
                FORM.ShowDialog()
                If FORM.ISChanged Then
                    ShowArticalDetail = True
                End If
                FORM.Dispose()
            End If


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Function

End Module
