' Deletes rows from the list this form shows and reloads it, both steered by m_ListaTip.
' btnDelete_Click asks for confirmation, applies that type's rights check, reads the type's key
' from the active row and deletes it through an entity object or a data-access method. It then
' calls btnRefresh_Click. btnRefresh_Click turns m_ListaTip, m_ID, m_ID_G and m_ListaOptions into
' a BASE_FILTER and a numeric loading key, and runs frm_BASE_DB_Get modally. It then replaces
' m_dvIMPUTS and redraws through DisplayData. Because the delete always runs before the reload,
' the grid shows the data as it stands after the delete.
Imports DRATATO.mod_Language
Imports DRATATO.mod_Global
Imports Infragistics.Win.UltraWinGrid
Imports DRATATO

Partial Public Class frm_ITEM_LIST
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Deletes the active row of the current list after a Yes/No question. Each list type reads its
    ''' own key column and uses its own deletion object. Types with no branch here, such as 1, 9,
    ''' 25, 28, 34, 43 or 65, ask the question and then do nothing.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click

        ' The reload inside each branch has its own Try, so a failed reload is reported there and
        ' never reaches this method's Catch. By that point ISChanged is already set.
        Try
            ' Type 56 is refused before the confirmation. The rights checks below run only after
            ' the user has answered Yes.
            If m_ListaTip = 56 Then

                ' Type 56 is still loaded and shown by btnRefresh_Click with key 743; only
                ' deleting is blocked.
                MessageBox.Show("Nedostupna opcija!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' The question is asked before the active row is checked. With no row selected,
            ' answering Yes does nothing and shows no message.
            Dim res As DialogResult = MessageBox.Show(SetControlStatic("Jeste li sigurni da želite brisati odabranu stavku?", "BASE_DELETE_QUESTION"), SetControlStatic("Upit", "BASE_INQUIRY"), MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            ' Any answer other than Yes leaves the method with no change, no message and no
            ' reload.
            If res = DialogResult.Yes Then


                ' Every branch below reads its key from ActiveRow, so this single check guards all
                ' of those reads.
                If grdItems.ActiveRow IsNot Nothing Then
                    ' The branches compare m_ListaTip with plain numbers. btnRefresh_Click uses
                    ' the same numbers to pick the loading key, so a type's delete branch and its
                    ' reload branch must agree on which rows the list holds.
                    If m_ListaTip = 60 Then


                        ' IsAdmin is checked only after confirmation, so a non-admin user confirms
                        ' first and is then refused.
                        If G_Korisnik_Logged.IsAdmin = False Then
                            MessageBox.Show(SetControlStatic("Opcija dostupna samo korisnicima s administratorskim ovlastima!", "MESSAGE_ONLY_ADMIN"), SetControlStatic("Info", "BASE_INFO"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                            ' Exit Sub here skips both the delete and the reload. ISChanged keeps
                            ' its earlier value.
                            Exit Sub
                        End If
                        ' If the cell value cannot be converted to Integer, an exception reaches
                        ' the outer Catch before any object is built or deleted.
                        Dim _ID As Integer = GetValue(grdItems.ActiveRow, "RT_ID")
                        Dim rt As New RES_Rerource_Type(_ID)
                        ' ISChanged is set only after Delete returns. A Delete that throws
                        ' therefore leaves the flag as it was and skips the reload.
                        rt.Delete()
                        ' ISChanged is the flag a parent form reads after this form closes, to
                        ' learn that the data changed.
                        ISChanged = True
                        ' Each delete reloads through btnRefresh_Click, which opens the loading
                        ' dialog again.
                        Call btnRefresh_Click(Nothing, Nothing)

                    ElseIf m_ListaTip = 40 Then

                        ' This is the same administrator gate as type 60. Types 60, 40, 54, 53,
                        ' 61, 50, 63, 35, 2, 3, 36, 14 and 4 all use it.
                        If G_Korisnik_Logged.IsAdmin = False Then
                            MessageBox.Show(SetControlStatic("Opcija dostupna samo korisnicima s administratorskim ovlastima!", "MESSAGE_ONLY_ADMIN"), SetControlStatic("Info", "BASE_INFO"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Exit Sub
                        End If
                        Dim _ID As Integer = GetValue(grdItems.ActiveRow, "PMG_ID")
                        Dim rt As New FIN_ReceptPomagalo(_ID)
                        rt.Delete()
                        ISChanged = True
                        Call btnRefresh_Click(Nothing, Nothing)

                    ElseIf m_ListaTip = 54 Then
                        If G_Korisnik_Logged.IsAdmin = False Then
                            MessageBox.Show(SetControlStatic("Opcija dostupna samo korisnicima s administratorskim ovlastima!", "MESSAGE_ONLY_ADMIN"), SetControlStatic("Info", "BASE_INFO"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Exit Sub
                        End If
                        ' For type 54 the reload filters by m_ListaOptions as the article id, so
                        ' after the delete the grid shows the same article's remaining rows.
                        Dim AL_ID As Integer = GetValue(grdItems.ActiveRow, "AL_ID")
                        Dim item As New FIN_ArticalLokacija(AL_ID)
                        item.Delete()
                        ISChanged = True
                        Call btnRefresh_Click(Nothing, Nothing)
                    ElseIf m_ListaTip = 53 Then
                        If G_Korisnik_Logged.IsAdmin = False Then
                            MessageBox.Show(SetControlStatic("Opcija dostupna samo korisnicima s administratorskim ovlastima!", "MESSAGE_ONLY_ADMIN"), SetControlStatic("Info", "BASE_INFO"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Exit Sub
                        End If
                        Dim SL_ID As Integer = GetValue(grdItems.ActiveRow, "SL_ID")
                        Dim item As New RM_SkladisteLokacije(SL_ID)
                        item.Delete()
                        ISChanged = True
                        Call btnRefresh_Click(Nothing, Nothing)
                    ElseIf m_ListaTip = 61 Then
                        If G_Korisnik_Logged.IsAdmin = False Then
                            MessageBox.Show(SetControlStatic("Opcija dostupna samo korisnicima s administratorskim ovlastima!", "MESSAGE_ONLY_ADMIN"), SetControlStatic("Info", "BASE_INFO"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Exit Sub
                        End If
                        Dim RL_ID As Integer = GetValue(grdItems.ActiveRow, "RL_ID")
                        Dim item As New REZ_ResourceLokacije(RL_ID)
                        item.Delete()
                        ISChanged = True
                        Call btnRefresh_Click(Nothing, Nothing)
                    ElseIf m_ListaTip = 50 Then
                        If G_Korisnik_Logged.IsAdmin = False Then
                            MessageBox.Show(SetControlStatic("Opcija dostupna samo korisnicima s administratorskim ovlastima!", "MESSAGE_ONLY_ADMIN"), SetControlStatic("Info", "BASE_INFO"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Exit Sub
                        End If
                        Dim ZT_ID As Integer = GetValue(grdItems.ActiveRow, "ZT_ID")
                        Dim item As New MEM_ZaduzenjeTip(ZT_ID)
                        item.Delete()
                        ISChanged = True
                        Call btnRefresh_Click(Nothing, Nothing)
                    ElseIf m_ListaTip = 63 Then
                        If G_Korisnik_Logged.IsAdmin = False Then
                            MessageBox.Show(SetControlStatic("Opcija dostupna samo korisnicima s administratorskim ovlastima!", "MESSAGE_ONLY_ADMIN"), SetControlStatic("Info", "BASE_INFO"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Exit Sub
                        End If
                        Dim MMT_ID As Integer = GetValue(grdItems.ActiveRow, "MMT_ID")
                        Dim item As New MEM_MembershipMeasurementType(MMT_ID)
                        item.Delete()
                        ISChanged = True
                        Call btnRefresh_Click(Nothing, Nothing)
                    ElseIf m_ListaTip = 35 Then
                        If G_Korisnik_Logged.IsAdmin = False Then
                            MessageBox.Show(SetControlStatic("Opcija dostupna samo korisnicima s administratorskim ovlastima!", "MESSAGE_ONLY_ADMIN"), SetControlStatic("Info", "BASE_INFO"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Exit Sub
                        End If
                        ' EQ_ID, RAD_ID, ET_ID and ETPV_ID are Guid keys; the other lists use
                        ' Integer keys.
                        Dim EQ_ID As Guid = GetValue(grdItems.ActiveRow, "EQ_ID")
                        Dim eq As New EQ_Equipment(EQ_ID)
                        eq.Delete()
                        ISChanged = True
                        ' For type 35 the reload filters by m_ID_G with key 132, so the list stays
                        ' limited to the same parent.
                        Call btnRefresh_Click(Nothing, Nothing)
                    ElseIf m_ListaTip = 2 Or m_ListaTip = 3 Then
                        If G_Korisnik_Logged.IsAdmin = False Then
                            MessageBox.Show(SetControlStatic("Opcija dostupna samo korisnicima s administratorskim ovlastima!", "MESSAGE_ONLY_ADMIN"), SetControlStatic("Info", "BASE_INFO"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Exit Sub
                        End If
                        ' Types 2 and 3 share this branch and the SNR_ID key. btnRefresh_Click
                        ' also loads both with key 105.
                        Dim SNR_ID As Integer = GetValue(grdItems.ActiveRow, "SNR_ID")
                        Dim eq As New SER_RadnjaTitle(SNR_ID)
                        eq.Delete()
                        ISChanged = True
                        Call btnRefresh_Click(Nothing, Nothing)
                    ElseIf m_ListaTip = 36 Then
                        If G_Korisnik_Logged.IsAdmin = False Then
                            MessageBox.Show(SetControlStatic("Opcija dostupna samo korisnicima s administratorskim ovlastima!", "MESSAGE_ONLY_ADMIN"), SetControlStatic("Info", "BASE_INFO"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Exit Sub
                        End If
                        Dim RAD_ID As Guid = GetValue(grdItems.ActiveRow, "RAD_ID")
                        ' G_ConString is the global connection string. Types 36, 37, 14, 13, 16
                        ' and 19 use it to delete through DAL_DB_SERVIS methods rather than entity
                        ' objects.
                        Dim db As New DAL_DB_SERVIS(G_ConString)
                        db.SRV_RADNJE_Delete(RAD_ID)
                        ' This branch does not set ISChanged; only the grid is reloaded. The same
                        ' holds for types 37 and 14.
                        Call btnRefresh_Click(Nothing, Nothing)
                    ElseIf m_ListaTip = 37 Then

                        ' Type 37 deletes without any rights check.
                        Dim SN_ID As Integer = GetValue(grdItems.ActiveRow, "SN_ID")
                        Dim db As New DAL_DB_SERVIS(G_ConString)
                        ' For type 37 the reload filters by m_ID_G as EQUIPMENT_ID with key 1001.
                        db.SERVISNI_NALOZI_Delete(SN_ID)
                        Call btnRefresh_Click(Nothing, Nothing)

                    ElseIf m_ListaTip = 14 Then
                        If G_Korisnik_Logged.IsAdmin = False Then
                            MessageBox.Show(SetControlStatic("Opcija dostupna samo korisnicima s administratorskim ovlastima!", "MESSAGE_ONLY_ADMIN"), SetControlStatic("Info", "BASE_INFO"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Exit Sub
                        End If
                        Dim TU_ID As Integer = GetValue(grdItems.ActiveRow, "TU_ID")
                        Dim db As New DAL_DB_SERVIS(G_ConString)
                        ' For type 14 the reload filters by m_ID as Filter.ID with key 111, so the
                        ' same parent's rows are shown again.
                        db.TEHNOLOGIJE_USERS_Delete(TU_ID)
                        Call btnRefresh_Click(Nothing, Nothing)
                    ElseIf m_ListaTip = 4 Then
                        If G_Korisnik_Logged.IsAdmin = False Then
                            MessageBox.Show(SetControlStatic("Opcija dostupna samo korisnicima s administratorskim ovlastima!", "MESSAGE_ONLY_ADMIN"), SetControlStatic("Info", "BASE_INFO"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Exit Sub
                        End If
                        Dim AGM_ID As Integer = GetValue(grdItems.ActiveRow, "AGM_ID")
                        Dim agrp As New FIN_ArticalGrupaMain(AGM_ID)
                        agrp.Delete()
                        ISChanged = True
                        Call btnRefresh_Click(Nothing, Nothing)


                    ElseIf m_ListaTip = 6 Or m_ListaTip = 15 Or m_ListaTip = 51 Or m_ListaTip = 62 Then

                        ' Types 6, 15, 51 and 62 all delete BD_ID rows, and btnRefresh_Click loads
                        ' all four with key 320.
                        Dim BD_ID As Integer = GetValue(grdItems.ActiveRow, "BD_ID")
                        ' All four types share FIN_BillDescription and the BD_ID column, so their
                        ' grids must expose a BD_ID column.
                        Dim ct As New FIN_BillDescription(BD_ID)
                        ct.Delete()
                        ISChanged = True
                        Call btnRefresh_Click(Nothing, Nothing)
                    ElseIf m_ListaTip = 5 Then
                        ' Type 5 rows are never deleted here, and the refusal appears only after
                        ' the confirmation question.
                        MessageBox.Show("Nije dozvoljeno brisanje članova!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ElseIf m_ListaTip = 7 Then

                        ' Type 7 deletes without any rights check, as do types 8, 12, 11, 10, 17,
                        ' 18, 13, 16, 20, 19, 24, 26, 27, 31, 32 and 33.
                        Dim AGT_ID As Integer = GetValue(grdItems.ActiveRow, "AGT_ID")
                        Dim agrp As New FIN_ArticalGrupaTOUCH(AGT_ID)
                        agrp.Delete()
                        ISChanged = True
                        Call btnRefresh_Click(Nothing, Nothing)
                    ElseIf m_ListaTip = 8 Then

                        Dim AGTA_ID As Integer = GetValue(grdItems.ActiveRow, "AGTA_ID")
                        ' Two values come from the row: the item's own id and the article id that
                        ' the check below needs.
                        Dim AGTA_ARTIKAL_ID As Integer = GetValue(grdItems.ActiveRow, "AGTA_ARTIKAL_ID")
                        ' Only rows with AGTA_ARTIKAL_ID above zero are deleted. A zero or
                        ' negative value ends the click silently, even though the user has already
                        ' confirmed.
                        If AGTA_ARTIKAL_ID > 0 Then
                            ' This inner Try reports any failure from the delete. ISChanged
                            ' keeps its value and the grid is not reloaded.
                            Try
                                ' Unlike the other branches, this object is created empty and its
                                ' keys are set through properties before Delete.
                                Dim ta As New FIN_ArticalGrupaTOUCH_ARTICAL_ITEM
                                ta.ARTIKAL_ID = AGTA_ARTIKAL_ID
                                ' m_ID is the touch group this list was opened for. It is the same
                                ' value btnRefresh_Click passes as GROUP_ID for type 8.
                                ta.TOUCH_GROUP_ID = m_ID
                                ' The object receives all three values (row id, article id and
                                ' touch group) before Delete is called.
                                ta.ID = AGTA_ID
                                ta.Delete()
                                ISChanged = True
                                ' The reload sits inside the inner Try, so an error while
                                ' reloading is reported here rather than by the outer Catch.
                                Call btnRefresh_Click(Nothing, Nothing)
                            Catch ex As Exception
                                SHOW_EXCEPTION_MESSAGE(ex.Message)
                            End Try
                        End If

                    ElseIf m_ListaTip = 12 Then

                        Dim MT_ID As Integer = GetValue(grdItems.ActiveRow, "MT_ID")
                        ' The MT_ID key here is read from a type 12 row, which btnRefresh_Click
                        ' loads with key 630.
                        Dim ct As New RM_MjestoTroska(MT_ID)
                        ct.Delete()
                        ISChanged = True
                        Call btnRefresh_Click(Nothing, Nothing)
                    ElseIf m_ListaTip = 11 Then

                        Dim TG_ID As Integer = GetValue(grdItems.ActiveRow, "TG_ID")
                        ' Type 11 deletes TG_ID rows through SER_TehnologijaGrupa, and type 10
                        ' deletes TEH_ID rows through SER_Tehnologija.
                        Dim ct As New SER_TehnologijaGrupa(TG_ID)
                        ct.Delete()
                        ISChanged = True
                        Call btnRefresh_Click(Nothing, Nothing)
                    ElseIf m_ListaTip = 10 Then

                        Dim TEH_ID As Integer = GetValue(grdItems.ActiveRow, "TEH_ID")
                        Dim ct As New SER_Tehnologija(TEH_ID)
                        ct.Delete()
                        ISChanged = True
                        Call btnRefresh_Click(Nothing, Nothing)
                    ElseIf m_ListaTip = 17 Then

                        Dim SOL_ID As Integer = GetValue(grdItems.ActiveRow, "SOL_ID")
                        ' Types 17 and 18 are loaded without filters (keys 121 and 122), so each
                        ' reload shows the whole list again.
                        Dim ct As New SER_STROJEVIOPREMA_LOKACIJA(SOL_ID)
                        ct.Delete()
                        ISChanged = True
                        Call btnRefresh_Click(Nothing, Nothing)
                    ElseIf m_ListaTip = 18 Then

                        Dim SOT_ID As Integer = GetValue(grdItems.ActiveRow, "SOT_ID")
                        Dim ct As New SER_STROJEVIOPREMA_TIP(SOT_ID)
                        ct.Delete()
                        ISChanged = True
                        Call btnRefresh_Click(Nothing, Nothing)
                    ElseIf m_ListaTip = 13 Then

                        Dim TS_ID As Integer = GetValue(grdItems.ActiveRow, "TS_ID")
                        Dim db As New DAL_DB_SERVIS(G_ConString)
                        ' Types 13, 16 and 19 delete through DAL_DB_SERVIS methods but, unlike 36,
                        ' 37 and 14, also set ISChanged.
                        db.TEHNOLOGIJE_STROJEVI_Delete(TS_ID)
                        ISChanged = True
                        Call btnRefresh_Click(Nothing, Nothing)
                    ElseIf m_ListaTip = 16 Then

                        Dim SO_ID As Integer = GetValue(grdItems.ActiveRow, "SO_ID")
                        Dim db As New DAL_DB_SERVIS(G_ConString)
                        db.STROJEVIOPREMA_Delete(SO_ID)
                        ISChanged = True
                        Call btnRefresh_Click(Nothing, Nothing)
                    ElseIf m_ListaTip = 20 Then

                        Dim AA_ID As Integer = GetValue(grdItems.ActiveRow, "AA_ID")
                        ' Type 20 is the only branch that deletes through DAL_DB_FINANCE. Its
                        ' reload filters by m_ID with key 726.
                        Dim db As New DAL_DB_FINANCE(G_ConString)
                        db.ARTIKLI_AMBALAZA_Delete(AA_ID)
                        ISChanged = True
                        Call btnRefresh_Click(Nothing, Nothing)
                    ElseIf m_ListaTip = 19 Then

                        Dim EV_ID As Integer = GetValue(grdItems.ActiveRow, "EV_ID")
                        Dim db As New DAL_DB_SERVIS(G_ConString)
                        db.EVIDENCIJE_VRSTE_Delete(EV_ID)
                        ISChanged = True
                        Call btnRefresh_Click(Nothing, Nothing)
                    ElseIf m_ListaTip = 21 Or m_ListaTip = 23 Or m_ListaTip = 22 Then
                        ' These types check only m_CAN_ADMINISTRATE, so IsAdmin alone does not
                        ' allow the delete.
                        If m_CAN_ADMINISTRATE = True Then
                            ' Types 21, 22 and 23 all delete EVID_ID rows through cls_EVIDENCIJA;
                            ' only their reload filters differ.
                            Dim EVID_ID As Integer = GetValue(grdItems.ActiveRow, "EVID_ID")
                            Dim evid As New cls_EVIDENCIJA(EVID_ID)
                            evid.Delete()
                            ISChanged = True
                            Call btnRefresh_Click(Nothing, Nothing)
                        Else
                            ' Without m_CAN_ADMINISTRATE, the user sees this message after already
                            ' confirming, and nothing is deleted or reloaded.
                            MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbCrLf & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Exit Sub
                        End If

                    ElseIf m_ListaTip = 24 Then

                        ' For type 24 the reload filters by m_ID as SERVISNI_NALOG_ID, so the grid
                        ' stays limited to the same parent record.
                        Dim UR_ID As Integer = GetValue(grdItems.ActiveRow, "UR_ID")
                        Dim uls As New FIN_UlazniRacun(UR_ID)
                        uls.Delete()
                        ISChanged = True
                        Call btnRefresh_Click(Nothing, Nothing)
                    ElseIf m_ListaTip = 26 Then

                        Dim ETU_ID As Integer = GetValue(grdItems.ActiveRow, "ETU_ID")
                        ' Types 26, 27 and 31 all reload with m_ID as TIP_ID, using keys 9905, 807
                        ' and 125.
                        Dim o As New cls_EvidType_UrerRight(ETU_ID)
                        o.Delete()
                        ISChanged = True
                        Call btnRefresh_Click(Nothing, Nothing)
                    ElseIf m_ListaTip = 27 Then

                        Dim PL_ID As Integer = GetValue(grdItems.ActiveRow, "PL_ID")
                        Dim eq As New PROJ_ListItem(PL_ID)
                        eq.Delete()
                        ISChanged = True
                        Call btnRefresh_Click(Nothing, Nothing)
                    ElseIf m_ListaTip = 31 Then

                        Dim ENL_ID As Integer = GetValue(grdItems.ActiveRow, "ENL_ID")
                        Dim eq As New EQ_EquipmentNameListItem(ENL_ID)
                        eq.Delete()
                        ISChanged = True
                        Call btnRefresh_Click(Nothing, Nothing)
                    ElseIf m_ListaTip = 32 Then

                        Dim ET_ID As Guid = GetValue(grdItems.ActiveRow, "ET_ID")
                        ' ET_ID is read as a Guid. The False argument is passed to the constructor
                        ' as it stands before Delete is called.
                        Dim eq As New EQ_EquipmentTemplate(ET_ID, False)
                        eq.Delete()
                        ISChanged = True
                        Call btnRefresh_Click(Nothing, Nothing)
                    ElseIf m_ListaTip = 33 Then

                        Dim ETPV_ID As Guid = GetValue(grdItems.ActiveRow, "ETPV_ID")
                        ' A row whose ETPV_ID is Guid.Empty is skipped with no message and no
                        ' reload.
                        If ETPV_ID.Equals(Guid.Empty) = False Then
                            ' The same False constructor argument as type 32 is used here. This
                            ' object is built only after the Guid.Empty check above.
                            Dim eq As New EQ_EquipmentTemplatePropertyValue(ETPV_ID, False)
                            eq.Delete()
                            ISChanged = True
                            Call btnRefresh_Click(Nothing, Nothing)
                        End If


                    End If


                End If
            End If

        Catch ex As Exception
            ' Any failure from a delete ends up here, so the grid is not refreshed after a failed
            ' delete.
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Builds a filter and a loading key for the current list type, runs the shared loading dialog
    ''' and rebuilds the grid view from its result. Delete branches call this with Nothing arguments
    ''' to reload after each delete.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        ' Any exception in building the filter or reading the result is shown with the BASE_ERROR
        ' title and leaves the grid unchanged.
        Try

            ' A new BASE_FILTER is made on each call, so filter fields set by an earlier reload
            ' never carry over.
            Dim Filter As New BASE_FILTER
            ' key starts at 0 as an Integer. 0 is the value the check further down treats as "no
            ' branch matched".
            Dim key As Integer

            ' Types with no filter line of their own load with an empty BASE_FILTER.
            If m_ListaTip = 35 Then

                ' Type 35 filters by the Guid m_ID_G. The delete branch for type 35 also reads
                ' Guid keys.
                Filter.ID_G = m_ID_G
                key = 132


            ElseIf m_ListaTip = 60 Then

                ' Type 60 loads without filter fields, so every reload returns the whole list.
                key = 311

            ElseIf m_ListaTip = 54 Then
                ' For this list m_ListaOptions carries the article id.
                Filter.ARTIKL_ID = m_ListaOptions
                key = 679
            ElseIf m_ListaTip = 53 Then

                key = 631

            ElseIf m_ListaTip = 61 Then

                key = 312
            ElseIf m_ListaTip = 50 Then

                key = 430
            ElseIf m_ListaTip = 63 Then

                key = 432
            ElseIf m_ListaTip = 43 Then

                key = 678
            ElseIf m_ListaTip = 40 Then

                key = 731
            ElseIf m_ListaTip = 1 Then

                key = 742
            ElseIf m_ListaTip = 56 Then
                ' For type 56, m_ListaOptions goes into CHOSED_OPTION, not ARTIKL_ID as in type
                ' 54.
                Filter.CHOSED_OPTION = m_ListaOptions
                key = 743

            ElseIf m_ListaTip = 2 Or m_ListaTip = 3 Then

                ' Types 2 and 3 load with the same key and an empty filter, so they return the
                ' same rows.
                key = 105
            ElseIf m_ListaTip = 4 Then

                key = 707
            ElseIf m_ListaTip = 5 Then
                key = 414
            ElseIf m_ListaTip = 6 Or m_ListaTip = 15 Or m_ListaTip = 51 Then

                key = 320
            ElseIf m_ListaTip = 62 Then

                ' Type 62 has its own branch but the same key 320 and the same empty filter as 6,
                ' 15 and 51.
                key = 320

            ElseIf m_ListaTip = 7 Then

                key = 717
            ElseIf m_ListaTip = 8 Then
                ' m_ID becomes GROUP_ID here. The delete branch for type 8 passes the same m_ID as
                ' TOUCH_GROUP_ID, so both work on the same group.
                Filter.GROUP_ID = m_ID
                key = 718
            ElseIf m_ListaTip = 12 Then


                key = 630
            ElseIf m_ListaTip = 9 Then

                key = 900
            ElseIf m_ListaTip = 10 Then

                key = 108
            ElseIf m_ListaTip = 11 Then

                key = 109

            ElseIf m_ListaTip = 14 Then

                ' Types 14 and 13 both place m_ID in Filter.ID but use different keys, 111 and
                ' 110.
                Filter.ID = m_ID
                key = 111

            ElseIf m_ListaTip = 13 Then

                Filter.ID = m_ID
                key = 110
            ElseIf m_ListaTip = 16 Then
                key = 120

            ElseIf m_ListaTip = 17 Then
                key = 121
            ElseIf m_ListaTip = 18 Then
                key = 122
            ElseIf m_ListaTip = 20 Then
                ' Types 20 and 19 also filter by Filter.ID from m_ID, with keys 726 and 9902.
                Filter.ID = m_ID
                key = 726
            ElseIf m_ListaTip = 19 Then
                Filter.ID = m_ID
                key = 9902
            ElseIf m_ListaTip = 21 Then
                ' Types 21, 23 and 22 share key 9901 and differ only in which filter field
                ' receives m_ID.
                Filter.VoziloID = m_ID
                key = 9901
            ElseIf m_ListaTip = 23 Then
                Filter.USER_ASSIGNED_ID = m_ID
                key = 9901
            ElseIf m_ListaTip = 22 Then
                Filter.STROJ_ID = m_ID
                key = 9901
            ElseIf m_ListaTip = 24 Then
                ' Types 24 and 25 both filter by SERVISNI_NALOG_ID from m_ID; only type 24 has a
                ' delete branch.
                Filter.SERVISNI_NALOG_ID = m_ID
                key = 740
            ElseIf m_ListaTip = 25 Then
                Filter.SERVISNI_NALOG_ID = m_ID
                key = 9904
            ElseIf m_ListaTip = 26 Then
                ' m_ID is placed in TIP_ID for types 26, 27, 31 and 32, each with its own key.
                Filter.TIP_ID = m_ID
                key = 9905
            ElseIf m_ListaTip = 27 Then
                Filter.TIP_ID = m_ID
                key = 807

            ElseIf m_ListaTip = 28 Then
                key = 808
            ElseIf m_ListaTip = 31 Then
                Filter.TIP_ID = m_ID
                key = 125
            ElseIf m_ListaTip = 32 Then
                Filter.TIP_ID = m_ID
                key = 128
            ElseIf m_ListaTip = 33 Then
                ' Types 33 and 34 filter by the Guid m_ID_G, with keys 129 and 130.
                Filter.ID_G = m_ID_G
                key = 129
            ElseIf m_ListaTip = 34 Then
                Filter.ID_G = m_ID_G
                key = 130
            ElseIf m_ListaTip = 36 Then
                ' Options 2 and 3 filter the same way. Any other value leaves the filter empty for
                ' key 127.
                If m_ListaOptions = 1 Then
                    ' With option 1 the type 36 list is filtered by the Integer m_ID. With options
                    ' 2 and 3 it is filtered by the Guid m_ID_G.
                    Filter.SERVISNI_NALOG_ID = m_ID
                ElseIf m_ListaOptions = 2 Then
                    Filter.EQUIPMENT_ID = m_ID_G
                ElseIf m_ListaOptions = 3 Then
                    Filter.EQUIPMENT_ID = m_ID_G
                End If
                key = 127
            ElseIf m_ListaTip = 37 Then
                ' Type 37 always filters by m_ID_G as EQUIPMENT_ID, whatever m_ListaOptions holds.
                Filter.EQUIPMENT_ID = m_ID_G
                key = 1001
            ElseIf m_ListaTip = 65 Then
                ' Type 65 takes its group from the global settings, not from m_ID.
                Filter.GROUP_ID = mod_Global.G_Postavke_DB.FIS_AG_ID
                key = 738
            End If


            ' List types without a branch above leave key at 0. The method then returns without
            ' opening the loading dialog, and the grid keeps its current data.
            If key = 0 Then Exit Sub

            ' A fresh loading dialog is created for each reload and disposed at the end of this
            ' method.
            Dim TD As New frm_BASE_DB_Get
            ' SetAction must run before ShowDialog, because the dialog performs the load described
            ' by this key and filter.
            TD.SetAction(key, Filter)
            ' ShowDialog blocks until the loading dialog closes, and isOK then separates a
            ' successful load from a failed one.
            TD.ShowDialog()
            ' isOK, ResObj and m_bw_ErrMess are read after the dialog has closed and before
            ' Dispose is called.
            If TD.isOK = True Then
                ' If ResObj is Nothing, or is neither a DataTable nor a DataSet, m_dvIMPUTS keeps
                ' the previous view and DisplayData still redraws it.
                If TD.ResObj IsNot Nothing Then
                    ' GetType Is compares exact types, so an object of a class derived from
                    ' DataTable or DataSet matches neither test.
                    If TD.ResObj.GetType Is GetType(DataTable) Then
                        ' A new DataView is wrapped around the returned table, replacing the
                        ' previous view in m_dvIMPUTS.
                        m_dvIMPUTS = New DataView(TD.ResObj)

                    ElseIf TD.ResObj.GetType Is GetType(DataSet) Then
                        ' Only the first table of a returned DataSet is shown; any further tables
                        ' are ignored.
                        m_dvIMPUTS = New DataView(TD.ResObj.tables(0))

                    End If
                End If
                ' DisplayData redraws from m_dvIMPUTS, so it runs even when the view was not
                ' replaced.
                Call DisplayData()

            Else
                ' On failure the dialog's own error text is shown and the grid keeps its previous
                ' data.
                MessageBox.Show(TD.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            ' Dispose is skipped if an exception is thrown between creating the dialog and this
            ' line.
            TD.Dispose()
        Catch ex As Exception
            ' The title comes from SetControlStatic with the BASE_ERROR key; the body is the
            ' exception's own message.
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR"), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
