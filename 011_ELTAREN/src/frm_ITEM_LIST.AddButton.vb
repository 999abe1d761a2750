' Adds a new entry to the list shown in this frm_ITEM_LIST by branching on m_ListaTip, the list
' type the form was opened with. Most branches open a modal editor with SetMode(3) and ShowDialog.
' Only when that editor reports ISChanged do they mark this form as changed, reload the grid
' through btnRefresh_Click and select the new record with GridRowSelect on a column chosen per
' list type. Other branches use a second list form or an article list as a picker and insert the
' link records themselves. Any exception ends in one message box, and a list type without a branch
' does nothing.
Imports DRATATO
Imports DRATATO.mod_Global
Imports DRATATO.mod_Const
Imports Infragistics.Win.UltraWinTree
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors
Imports System.Data.SqlClient
Imports Infragistics.Win

Partial Public Class frm_ITEM_LIST

    ''' <summary>
    ''' In every branch the refresh must come before GridRowSelect, because the new record only
    ''' exists in grdItems after the reload. Selection looks up the given ID in a named key column
    ''' that differs per list type. When an editor's ISChanged is False, the grid is neither
    ''' reloaded nor reselected and this form's ISChanged is left as it was.
    ''' </summary>
    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        ' One Try covers every branch. An exception part-way through a branch skips that branch's
        ' remaining steps, so a failing refresh, for example, leaves the new row unselected and
        ' the message is shown instead.
        Try

            ' List type 60 uses the generic name editor with 0 and Nothing as its extra arguments,
            ' and the new row is located through RT_ID.
            If m_ListaTip = 60 Then

                Dim F As New frm_ITEM_NAZIV(60, 0, Nothing)
                F.SetMode(3)
                F.ShowDialog()

                If F.ISChanged Then
                    ISChanged = True
                    ' btnRefresh_Click is called directly with Nothing for both sender and e, so
                    ' the refresh handler must keep working without those arguments.
                    btnRefresh_Click(Nothing, Nothing)
                    GridRowSelect(Me.grdItems, F.m_ImputObject.ID, "RT_ID")
                End If

            ElseIf m_ListaTip = 56 Then
                ' List type 56 has no add action: an information message is shown and the method
                ' returns before anything is created.
                MessageBox.Show("Nedostupna opcija!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            ElseIf m_ListaTip = 40 Then
                ' List type 40 uses its own editor and reads the new ID from that editor's
                ' m_Pomagalo object; the editor is disposed after use.
                Dim F As New frm_Recept_Pomagalo
                F.SetMode(3)
                F.ShowDialog()

                If F.ISChanged Then
                    ISChanged = True
                    btnRefresh_Click(Nothing, Nothing)
                    GridRowSelect(Me.grdItems, F.m_Pomagalo.ID, "PMG_ID")
                End If
                F.Dispose()

            ElseIf m_ListaTip = 53 Then

                ' Types 53 and 61 pass m_ListaOptions to the name editor as its second argument
                ' instead of 0. They select by SL_ID and RL_ID respectively.
                Dim F As New frm_ITEM_NAZIV(53, m_ListaOptions, Nothing)
                F.SetMode(3)
                F.ShowDialog()

                If F.ISChanged Then
                    ISChanged = True
                    btnRefresh_Click(Nothing, Nothing)
                    GridRowSelect(Me.grdItems, F.m_ImputObject.ID, "SL_ID")
                End If

            ElseIf m_ListaTip = 61 Then

                Dim F As New frm_ITEM_NAZIV(61, m_ListaOptions, Nothing)
                F.SetMode(3)
                F.ShowDialog()

                If F.ISChanged Then
                    ISChanged = True
                    btnRefresh_Click(Nothing, Nothing)
                    GridRowSelect(Me.grdItems, F.m_ImputObject.ID, "RL_ID")
                End If

            ElseIf m_ListaTip = 54 Then

                ' List type 54 opens another frm_ITEM_LIST as a picker over list type 53 and
                ' creates the link record itself instead of using an editor. Only a
                ' DialogResult.OK close continues; any other close just disposes the picker.
                Dim FL As New frm_ITEM_LIST(True, 53, False, 550, 0, 0, False, False, Nothing, Nothing, "", False, "", False, False)
                If FL.ShowDialog = Windows.Forms.DialogResult.OK Then
                    ' The new link pairs m_ListaOptions, stored as ART_ID, with the picked
                    ' CHOSED_ID, stored as AL_SL_ID. After Insert, the row is selected by the ID
                    ' the object then holds, under AL_ID.
                    Dim m_LOK As New FIN_ArticalLokacija
                    m_LOK.ART_ID = Me.m_ListaOptions
                    m_LOK.AL_SL_ID = FL.CHOSED_ID
                    m_LOK.Insert()
                    ISChanged = True
                    btnRefresh_Click(Nothing, Nothing)
                    GridRowSelect(Me.grdItems, m_LOK.ID, "AL_ID")

                End If
                FL.Dispose()


            ElseIf m_ListaTip = 50 Then

                ' List type 50 uses the name-and-amount editor, with both field captions passed
                ' in, and selects by ZT_ID.
                Dim F As New frm_ITEM_NAZIV_IZNOS(50, "Naziv:", "Iznos:")
                F.SetMode(3)
                F.ShowDialog()

                If F.ISChanged Then
                    ISChanged = True
                    btnRefresh_Click(Nothing, Nothing)
                    GridRowSelect(Me.grdItems, F.m_ImputObject.ID, "ZT_ID")
                End If

            ElseIf m_ListaTip = 63 Then

                ' Type 63 follows the same name-editor steps as type 60, selecting by MMT_ID.
                Dim F As New frm_ITEM_NAZIV(63, 0, Nothing)
                F.SetMode(3)
                F.ShowDialog()

                If F.ISChanged Then
                    ISChanged = True
                    btnRefresh_Click(Nothing, Nothing)
                    GridRowSelect(Me.grdItems, F.m_ImputObject.ID, "MMT_ID")
                End If


            ElseIf m_ListaTip = 35 Then

                ' List type 35 is a two-step add. It first opens a frm_ITEM_LIST picker over list
                ' type 32, filtered by the string SetControlStatic builds. Only on OK does it open
                ' the equipment part editor, seeded with the picked CHOSED_ID_G and CHOSED_NAME;
                ' any other close creates nothing.
                Dim Fl As New frm_ITEM_LIST(True, 32, True, 550, 2, 0, False, False, Nothing, Nothing,
                                          SetControlStatic("Grupa djelova", "SER_EQUIPMENT_PART_GROUP", True), False, "", False, False)
                If Fl.ShowDialog = Windows.Forms.DialogResult.OK Then
                    Dim F As New frm_SER_EQ_EQUIPMENT_PART("", Fl.CHOSED_ID_G, Fl.CHOSED_NAME)
                    F.SetMode(3)
                    F.ShowDialog()
                    If F.ISChanged Then
                        ISChanged = True
                        btnRefresh_Click(Nothing, Nothing)
                        GridRowSelect(Me.grdItems, F.m_Equipment.ID, "EQ_ID")
                    End If
                End If
                ' The picker is disposed whether or not the part editor was opened.
                Fl.Dispose()

            ElseIf m_ListaTip = 2 Then

                ' Types 2 and 3 both open the name editor and both select the new row through the
                ' SNR_ID column.
                Dim F As New frm_ITEM_NAZIV(2, 0, Nothing)
                F.SetMode(3)
                F.ShowDialog()

                If F.ISChanged Then
                    ISChanged = True
                    btnRefresh_Click(Nothing, Nothing)
                    GridRowSelect(Me.grdItems, F.m_ImputObject.ID, "SNR_ID")
                End If

            ElseIf m_ListaTip = 14 Then

                ' List type 14 links a picked user to the record this list belongs to (m_ID). The
                ' picker must return OK, and CHOSED_USER_ID must then be positive; zero or less
                ' skips the insert entirely.
                Dim F As New frm_BASE_UserList_1(True, True, False)
                If F.ShowDialog = Windows.Forms.DialogResult.OK Then
                    If F.CHOSED_USER_ID > 0 Then
                        ' ISChanged is set before the insert. If TEHNOLOGIJE_USERS_Insert throws,
                        ' the form still reports a change, while the outer Catch shows the error
                        ' and the grid is not reloaded.
                        ISChanged = True
                        Dim _USER_ID As Integer = F.CHOSED_USER_ID
                        Dim DBS = New DAL_DB_SERVIS(G_ConString)
                        DBS.TEHNOLOGIJE_USERS_Insert(Me.m_ID, _USER_ID)
                        btnRefresh_Click(Nothing, Nothing)
                        ' Because no ID from the insert is kept, the row is found by the user ID
                        ' in the TU_USER_ID column rather than by a new row ID.
                        mod_Functions.GridRowSelect(Me.grdItems, _USER_ID, "TU_USER_ID")
                    End If
                End If

            ElseIf m_ListaTip = 4 Then

                ' Type 4 is gated on the logged-in user's IsAdmin flag. Non-admins get a message,
                ' and the method exits before any form opens.
                If G_Korisnik_Logged.IsAdmin = False Then
                    MessageBox.Show("Korisnik nije administrator!" & vbNewLine & " Za dodavanje nove stavke obratite se administratoru.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
                Dim F As New frm_ITEM_NAZIV(4, 0, Nothing)
                F.SetMode(3)
                F.ShowDialog()
                If F.ISChanged Then
                    ISChanged = True
                    btnRefresh_Click(Nothing, Nothing)
                    GridRowSelect(Me.grdItems, F.m_ImputObject.ID, "AGM_ID")
                End If

            ElseIf m_ListaTip = 3 Then

                Dim F As New frm_ITEM_NAZIV(3, 0, Nothing)
                F.SetMode(3)
                F.ShowDialog()

                If F.ISChanged Then
                    ISChanged = True
                    btnRefresh_Click(Nothing, Nothing)
                    GridRowSelect(Me.grdItems, F.m_ImputObject.ID, "SNR_ID")
                End If

            ElseIf m_ListaTip = 5 Then
                ' Type 5 picks one of three membership card editors from local settings.
                ' MEM_CARD_TYPE = 1 takes precedence; otherwise MEM_HAVE_ZADUZENJA selects the
                ' second editor; otherwise the plain editor is used. Each path does the same
                ' follow-up when IsChanged is set.
                If G_Postavke_LOCAL.MEM_CARD_TYPE = 1 Then
                    Dim _F As New frm_MEM_ClanskaIskaznica_TELRETRA
                    _F.SetMode(3)
                    _F.ShowDialog()
                    If _F.IsChanged Then
                        Me.ISChanged = True
                        btnRefresh_Click(Nothing, Nothing)
                        ' b_MEMBERSHIPS_CHANGED lives in the mod_Global_FIN module, so the change
                        ' stays visible to other code after this form closes, not only to this
                        ' list.
                        mod_Global_FIN.b_MEMBERSHIPS_CHANGED = True
                        GridRowSelect(Me.grdItems, _F.m_ClanskaIskaznica.ID, "MEM_ID")
                    End If
                ElseIf G_Postavke_LOCAL.MEM_HAVE_ZADUZENJA Then
                    Dim _F As New frm_MEM_ClanskaIskaznicaZaduzenja
                    _F.SetMode(3)
                    _F.ShowDialog()
                    If _F.IsChanged Then
                        Me.ISChanged = True
                        btnRefresh_Click(Nothing, Nothing)
                        mod_Global_FIN.b_MEMBERSHIPS_CHANGED = True
                        GridRowSelect(Me.grdItems, _F.m_ClanskaIskaznica.ID, "MEM_ID")
                    End If
                Else
                    Dim _F As New frm_MEM_ClanskaIskaznica
                    _F.SetMode(3)
                    _F.ShowDialog()
                    If _F.IsChanged Then
                        Me.ISChanged = True
                        btnRefresh_Click(Nothing, Nothing)
                        mod_Global_FIN.b_MEMBERSHIPS_CHANGED = True
                        GridRowSelect(Me.grdItems, _F.m_ClanskaIskaznica.ID, "MEM_ID")
                    End If
                End If


            ElseIf m_ListaTip = 6 Then

                ' Types 6, 15, 51 and 62 use name-and-description editors and all select by BD_ID;
                ' type 62 uses the _USER variant of that editor.
                Dim F As New frm_ITEM_NAZIV_OPIS(6, "Naziv:", "Opis:")
                F.SetMode(3)
                F.ShowDialog()

                If F.ISChanged Then
                    ISChanged = True
                    btnRefresh_Click(Nothing, Nothing)
                    GridRowSelect(Me.grdItems, F.m_ImputObject.ID, "BD_ID")
                End If

            ElseIf m_ListaTip = 15 Then

                Dim F As New frm_ITEM_NAZIV_OPIS(15, "Naziv:", "Opis:")
                F.SetMode(3)
                F.ShowDialog()

                If F.ISChanged Then
                    ISChanged = True
                    btnRefresh_Click(Nothing, Nothing)
                    GridRowSelect(Me.grdItems, F.m_ImputObject.ID, "BD_ID")
                End If

            ElseIf m_ListaTip = 51 Then

                Dim F As New frm_ITEM_NAZIV_OPIS(51, "Naziv:", "Opis:")
                F.SetMode(3)
                F.ShowDialog()

                If F.ISChanged Then
                    ISChanged = True
                    btnRefresh_Click(Nothing, Nothing)
                    GridRowSelect(Me.grdItems, F.m_ImputObject.ID, "BD_ID")
                End If

            ElseIf m_ListaTip = 62 Then

                Dim F As New frm_ITEM_NAZIV_OPIS_USER(62, "Naziv:", "Opis:")
                F.SetMode(3)
                F.ShowDialog()

                If F.ISChanged Then
                    ISChanged = True
                    btnRefresh_Click(Nothing, Nothing)
                    GridRowSelect(Me.grdItems, F.m_ImputObject.ID, "BD_ID")
                End If

            ElseIf m_ListaTip = 7 Then

                ' Type 7 caps the grid at 35 rows. With 35 rows already shown, Count 35 > 34
                ' refuses the add; with 34 rows it proceeds and produces the 35th.
                If Me.grdItems.Rows.Count > 34 Then
                    MessageBox.Show("Maksimalni broj tabova je 35!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If

                Dim F As New frm_FIN_ArtikalTouchGrupa
                F.SetMode(3)
                F.ShowDialog()

                If F.ISChanged Then
                    ISChanged = True
                    btnRefresh_Click(Nothing, Nothing)
                    GridRowSelect(Me.grdItems, F.m_Grupa.ID, "AGT_ID")
                End If
            ElseIf m_ListaTip = 8 Then

                ' Type 8 adds articles to a touch group in bulk. The article list is kept in the
                ' m_FRM_LIST_ARTICALS field, and its DialogResult is ignored: only whether
                ' CHOSED_ROWS is Nothing decides if anything happens.
                m_FRM_LIST_ARTICALS = New frm_FIN_ArticleList(7, True, False, -1, True, True, False, 3, False, "", True, "", False, 2, False)
                m_FRM_LIST_ARTICALS.ShowDialog()

                If m_FRM_LIST_ARTICALS.CHOSED_ROWS IsNot Nothing Then
                    Dim iID As Integer
                    For X As Integer = 0 To m_FRM_LIST_ARTICALS.CHOSED_ROWS.Count - 1 Step 1
                        ' Rows whose ART_ID is zero or less are skipped. Each insert has its own
                        ' Try with an empty Catch, so a failing article is passed over without
                        ' notice and the loop continues with the rest.
                        iID = CInt(mod_Global.GetValue(m_FRM_LIST_ARTICALS.CHOSED_ROWS(X), "ART_ID"))
                        If iID > 0 Then
                            Try
                                Dim m_Item As New FIN_ArticalGrupaTOUCH_ARTICAL_ITEM
                                m_Item.ARTIKAL_ID = iID
                                m_Item.TOUCH_GROUP_ID = Me.m_ID
                                m_Item.Insert()
                            Catch ex As Exception

                            End Try
                        End If
                    Next
                    ' ISChanged is set and the grid reloaded whenever rows came back, even if
                    ' every insert failed. No row is selected afterwards, since several may have
                    ' been added.
                    ISChanged = True
                    btnRefresh_Click(Nothing, Nothing)
                End If
            ElseIf m_ListaTip = 12 Then

                ' Type 12 uses the frm_MJESTO_TROSKA editor with two captions passed in and
                ' selects by MT_ID.
                Dim F As New frm_MJESTO_TROSKA(12, "Naziv:", "Šifra:")
                F.SetMode(3)
                F.ShowDialog()

                If F.ISChanged Then
                    ISChanged = True
                    btnRefresh_Click(Nothing, Nothing)
                    GridRowSelect(Me.grdItems, F.m_ImputObject.ID, "MT_ID")
                End If

            ElseIf m_ListaTip = 11 Then

                Dim F As New frm_ITEM_NAZIV(11, 0, Nothing)
                F.SetMode(3)
                F.ShowDialog()

                If F.ISChanged Then
                    ISChanged = True
                    btnRefresh_Click(Nothing, Nothing)
                    GridRowSelect(Me.grdItems, F.m_ImputObject.ID, "TG_ID")
                End If

            ElseIf m_ListaTip = 10 Then
                ' Type 10 opens the technology editor and reads the new key from m_Tehnlogija.ID,
                ' selecting under TEH_ID.
                Dim F As New frm_SER_Tehnologija()
                F.SetMode(3)
                F.ShowDialog()
                If F.ISChanged Then
                    ISChanged = True
                    btnRefresh_Click(Nothing, Nothing)
                    GridRowSelect(Me.grdItems, F.m_Tehnlogija.ID, "TEH_ID")
                End If

            ElseIf m_ListaTip = 17 Then


                Dim F As New frm_ITEM_NAZIV(17, 0, Nothing)
                F.SetMode(3)
                F.ShowDialog()

                If F.ISChanged Then
                    ISChanged = True
                    btnRefresh_Click(Nothing, Nothing)
                    GridRowSelect(Me.grdItems, F.m_ImputObject.ID, "SOL_ID")
                End If


            ElseIf m_ListaTip = 18 Then


                Dim F As New frm_ITEM_NAZIV(18, 0, Nothing)
                F.SetMode(3)
                F.ShowDialog()

                If F.ISChanged Then
                    ISChanged = True
                    btnRefresh_Click(Nothing, Nothing)
                    GridRowSelect(Me.grdItems, F.m_ImputObject.ID, "SOT_ID")
                End If

            ElseIf m_ListaTip = 16 Then


                ' Type 16 passes True to the machine editor and reads the key from M_Stroj.SO_ID
                ' rather than from an ID property.
                Dim F As New frm_SER_Stroj(True)
                F.SetMode(3)
                F.ShowDialog()

                If F.ISChanged Then
                    ISChanged = True
                    btnRefresh_Click(Nothing, Nothing)
                    GridRowSelect(Me.grdItems, F.M_Stroj.SO_ID, "SO_ID")
                End If


            ElseIf m_ListaTip = 13 Then


                ' Type 13 works like type 14. It uses a frm_ITEM_LIST picker over list type 16 and
                ' requires a positive CHOSED_ID. It inserts the link through DAL_DB_SERVIS with
                ' m_ID and finds the row by the machine ID in TS_STROJ_ID. ISChanged is likewise
                ' set before the insert.
                Dim F As New frm_ITEM_LIST(True, 16, True, 550, 0, 0, False, False, Nothing, Nothing, "", False, "", False, False)
                If F.ShowDialog = Windows.Forms.DialogResult.OK Then
                    If F.CHOSED_ID > 0 Then
                        ISChanged = True
                        Dim _STR_ID As Integer = F.CHOSED_ID
                        Dim DBS = New DAL_DB_SERVIS(G_ConString)
                        DBS.TEHNOLOGIJE_STROJEVI_Insert(Me.m_ID, _STR_ID)
                        btnRefresh_Click(Nothing, Nothing)
                        GridRowSelect(Me.grdItems, _STR_ID, "TS_STROJ_ID")

                    End If
                End If

            ElseIf m_ListaTip = 20 Then


                ' Type 20 hands m_ID to the packaging editor's constructor and selects by AA_ID.
                Dim F As New frm_FIN_ArtikalAmbalaza(Me.m_ID)
                F.SetMode(3)
                F.ShowDialog()

                If F.ISChanged Then
                    ISChanged = True
                    btnRefresh_Click(Nothing, Nothing)
                    GridRowSelect(Me.grdItems, F.m_ArticalAmbalaza.ID, "AA_ID")
                End If


            ElseIf m_ListaTip = 21 Then
                ' Types 21, 22 and 23 are gated on m_CAN_ADMINISTRATE and open the same editor
                ' with exactly one of its three constructor arguments filled from m_ID. That is
                ' the third argument (cls_Vozilo) for type 21, the first (BASE_User) for type 23
                ' and the second (SER_STROJEVIOPREMA) for type 22. These branches never call
                ' SetMode, and all select by EVID_ID.
                If m_CAN_ADMINISTRATE Then
                    Dim F As New frm_EVIDENCIJA_CL2_OBJEKT(Nothing, Nothing, New cls_Vozilo(Me.m_ID))
                    F.ShowDialog()

                    If F.ISChanged Then
                        ISChanged = True
                        btnRefresh_Click(Nothing, Nothing)
                        GridRowSelect(Me.grdItems, F.m_EVIDENCIJA.ID, "EVID_ID")
                    End If
                Else
                    MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If


            ElseIf m_ListaTip = 23 Then
                If m_CAN_ADMINISTRATE Then
                    Dim F As New frm_EVIDENCIJA_CL2_OBJEKT(New BASE_User((Me.m_ID)), Nothing, Nothing)
                    F.ShowDialog()

                    If F.ISChanged Then
                        ISChanged = True
                        btnRefresh_Click(Nothing, Nothing)
                        GridRowSelect(Me.grdItems, F.m_EVIDENCIJA.ID, "EVID_ID")
                    End If
                Else
                    MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
            ElseIf m_ListaTip = 22 Then
                If m_CAN_ADMINISTRATE Then
                    Dim F As New frm_EVIDENCIJA_CL2_OBJEKT(Nothing, New SER_STROJEVIOPREMA(Me.m_ID), Nothing)
                    F.ShowDialog()

                    If F.ISChanged Then
                        ISChanged = True
                        btnRefresh_Click(Nothing, Nothing)
                        GridRowSelect(Me.grdItems, F.m_EVIDENCIJA.ID, "EVID_ID")
                    End If
                Else
                    MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If

            ElseIf m_ListaTip = 19 Then

                ' Types 19 and 26 pass m_ID to their editor's constructor and select by EV_ID and
                ' ETU_ID respectively.
                Dim F As New frm_EVIDENCIJE_VRSTE(Me.m_ID)
                F.SetMode(3)
                F.ShowDialog()
                If F.ISChanged Then
                    ISChanged = True
                    btnRefresh_Click(Nothing, Nothing)
                    GridRowSelect(Me.grdItems, F.m_VrstaEvidencije.ID, "EV_ID")
                End If

            ElseIf m_ListaTip = 24 Then

                ' SetSN must run before ShowDialog because the dialog is modal; it receives m_ID
                ' as its first argument.
                Dim F As New frm_FIN_UlazniRacun
                F.SetMode(3)
                F.SetSN(Me.m_ID, "")
                F.ShowDialog()
                If F.ISChanged Then
                    ISChanged = True
                    btnRefresh_Click(Nothing, Nothing)
                    GridRowSelect(Me.grdItems, F.m_Bill.ID, "UR_ID")
                End If

            ElseIf m_ListaTip = 26 Then

                Dim F As New frm_EVIDENCIJE_VRSTE_UserRights(Me.m_ID)
                F.SetMode(3)
                F.ShowDialog()
                If F.ISChanged Then
                    ISChanged = True
                    btnRefresh_Click(Nothing, Nothing)
                    GridRowSelect(Me.grdItems, F.m_Imput.ID, "ETU_ID")
                End If


            ElseIf m_ListaTip = 27 Then

                ' Type 27 chooses the editor from m_ListaOptions. A value of 1 or 2 opens
                ' frm_ITEM_NAZIV_FINAL_ACTIVE, and any other value opens the plain name editor;
                ' both select by PL_ID.
                If Me.m_ListaOptions = 1 Or Me.m_ListaOptions = 2 Then
                    Dim F As New frm_ITEM_NAZIV_FINAL_ACTIVE(27, Me.m_ListaOptions)
                    F.SetMode(3)
                    F.ShowDialog()

                    If F.ISChanged Then
                        ISChanged = True
                        btnRefresh_Click(Nothing, Nothing)
                        GridRowSelect(Me.grdItems, F.m_ImputObject.ID, "PL_ID")
                    End If
                Else
                    Dim F As New frm_ITEM_NAZIV(27, Me.m_ListaOptions, Nothing)
                    F.SetMode(3)
                    F.ShowDialog()

                    If F.ISChanged Then
                        ISChanged = True
                        btnRefresh_Click(Nothing, Nothing)
                        GridRowSelect(Me.grdItems, F.m_ImputObject.ID, "PL_ID")
                    End If
                End If


            ElseIf m_ListaTip = 31 Then
                Dim F As New frm_ITEM_NAZIV(31, Me.m_ListaOptions, Nothing)
                F.SetMode(3)
                F.ShowDialog()

                If F.ISChanged Then
                    ISChanged = True
                    btnRefresh_Click(Nothing, Nothing)
                    GridRowSelect(Me.grdItems, F.m_ImputObject.ID, "ENL_ID")
                End If


            ElseIf m_ListaTip = 32 Then

                ' Type 32 passes m_ListaOptions into the template editor and reads the key from
                ' m_EquipmentTemplate, selecting under ET_ID.
                Dim F As New frm_SER_EQ_TEMPLATE_EQUIPMENT(Me.m_ListaOptions)
                F.SetMode(3)
                F.ShowDialog()

                If F.ISChanged Then
                    ISChanged = True
                    btnRefresh_Click(Nothing, Nothing)
                    GridRowSelect(Me.grdItems, F.m_EquipmentTemplate.ID, "ET_ID")
                End If

            ElseIf m_ListaTip = 33 Then


                ' Type 33 passes m_ID_G as the third argument, the only name-editor branch here
                ' that does, and it disposes the editor afterwards.
                Dim F As New frm_ITEM_NAZIV(33, 0, Me.m_ID_G)
                F.SetMode(3)
                F.ShowDialog()

                If F.ISChanged Then
                    ISChanged = True
                    btnRefresh_Click(Nothing, Nothing)
                    GridRowSelect(Me.grdItems, F.m_ImputObject.ID, "ETPV_ID")
                End If
                F.Dispose()

            ElseIf m_ListaTip = 36 Then

                ' Type 36 preloads the editor before showing it. Option 1 loads SN data from m_ID,
                ' options 2 and 3 both load equipment data from m_ID_G, and any other option shows
                ' the editor with nothing preloaded. Selection uses m_Radnja.ID_UQ under RAD_ID.
                Dim F As New frm_RADNJA_DETAIL
                F.SetMode(3)

                If m_ListaOptions = 1 Then
                    F.Load_SN_Data(Me.m_ID)
                ElseIf m_ListaOptions = 2 Then
                    F.Load_Equipment_Data(Me.m_ID_G)
                ElseIf m_ListaOptions = 3 Then
                    F.Load_Equipment_Data(Me.m_ID_G)
                End If

                F.ShowDialog()

                If F.ISChanged Then
                    ISChanged = True
                    btnRefresh_Click(Nothing, Nothing)
                    GridRowSelect(Me.grdItems, F.m_Radnja.ID_UQ, "RAD_ID")
                End If


            ElseIf m_ListaTip = 37 Then

                ' Type 37 always preloads equipment data from m_ID_G before the modal dialog
                ' opens, and it selects the new order under SN_ID.
                Dim F As New frm_SER_EQ_WO
                F.SetMode(3)
                F.Load_Equipment_Data(Me.m_ID_G)
                F.ShowDialog()

                If F.ISChanged Then
                    ISChanged = True
                    btnRefresh_Click(Nothing, Nothing)
                    GridRowSelect(Me.grdItems, F.m_Nalog.ID, "SN_ID")
                End If

            End If

        Catch ex As Exception
            ' Every exception, from whichever branch raised it, is shown only through its Message
            ' with an information icon. Nothing is rethrown, so the caller of this handler never
            ' sees the failure.
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub


End Class
