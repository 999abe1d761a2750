' Opens the detail editor for the grid's active row, picking the entity class and dialog from the
' list type held in m_ListaTip. Each branch reads the row's key through GetValue from a column
' named for that type, builds the entity from the key, loads it into a dialog and shows it
' modally. When the dialog reports ISChanged, the list form marks itself changed, reruns
' btnRefresh_Click and calls GridRowSelect on the key column so the edited record is selected
' again. Some types pass the key to a mod_Functions helper that returns whether anything changed,
' and one type only shows a message. Any exception raised along the way is caught and shown to the
' user instead of propagating.
Imports System.Web
Imports System.Web.Script.Serialization
Imports System.Security.Cryptography
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports System.Runtime.Serialization.Json
Imports System.Net.Http
Imports System.Net.Http.Headers
Imports BarcodeControl
Imports System.Data.SqlClient
Imports System.Drawing
Imports Microsoft.Reporting.WinForms
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars
Imports DRATATO

Partial Public Class frm_ITEM_LIST
    Inherits Form

#Region " CONTOL EVENTS "

    ''' <summary>
    ''' Most branches follow the same order: construct the entity, LoadData, ShowDialog, then read
    ''' ISChanged. ISChanged is read only after ShowDialog returns, because the modal call blocks
    ''' until the dialog closes.
    ''' </summary>
    Private Sub btnDetail_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDetail.Click
        Try
            If m_ListaTip = 60 Then
                ' For resource types, reselection uses the dialog's own m_ImputObject.ID, not the
                ' key read from the row, so the selection follows whatever object the dialog ends
                ' up holding.
                Dim item_Rt As New RES_Rerource_Type(GetValue(grdItems.ActiveRow, "RT_ID"))
                Dim oFrm As New frm_ITEM_NAZIV(60, 0, Nothing)
                oFrm.LoadData(item_Rt)

                oFrm.ShowDialog()
                If oFrm.ISChanged Then
                    ISChanged = True
                    ' Passing Nothing for sender and e calls the refresh button's handler
                    ' directly. The refresh runs before GridRowSelect, so the selection is made on
                    ' the grid as it stands after reloading.
                    btnRefresh_Click(Nothing, Nothing)
                    GridRowSelect(grdItems, oFrm.m_ImputObject.ID, "RT_ID")
                End If

            ElseIf m_ListaTip = 56 Then
                ' Rows flagged BS_IS_DEFAULT cannot be opened. The cell value is used directly as
                ' the If condition, so it must convert to Boolean.
                If GetValue(grdItems.ActiveRow, "BS_IS_DEFAULT") Then
                    MessageBox.Show("Nedostupna opcija za odabranu stavku!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Return
                End If

                Dim item_opis As New FIN_BillSpecification(GetValue(grdItems.ActiveRow, "BS_ID"))
                ' Bill specifications use their own dialog, and reselection reads the key from its
                ' m_Item.ID rather than from m_ImputObject.
                Dim oFrm As New frm_FIN_BillSpecification
                oFrm.LoadData(item_opis)

                oFrm.ShowDialog()

                If oFrm.ISChanged Then
                    ISChanged = True
                    btnRefresh_Click(Nothing, Nothing)
                    GridRowSelect(grdItems, oFrm.m_Item.ID, "BS_ID")
                End If
                ' This dialog is disposed once its result and m_Item.ID have been read, after the
                ' refresh and reselection.
                oFrm.Dispose()

            ElseIf m_ListaTip = 40 Then

                ' The key is kept in a local because ShowPomagalo returns only a Boolean, so
                ' reselection uses the same id that was read from the row.
                Dim id As Integer = GetValue(grdItems.ActiveRow, "PMG_ID")

                If mod_Functions.ShowPomagalo(id) Then
                    ISChanged = True
                    btnRefresh_Click(Nothing, Nothing)
                    GridRowSelect(grdItems, id, "PMG_ID")
                End If
            ElseIf m_ListaTip = 54 Then
                ' List type 54 has no detail editor, so this branch only informs the user.
                MessageBox.Show("Nedostupna opcija", "Info")
            ElseIf m_ListaTip = 53 Then
                ' The cell value is converted to Integer on assignment. A value that cannot be
                ' converted raises an exception, which ends in the Catch below.
                Dim id As Integer = GetValue(grdItems.ActiveRow, "SL_ID")

                Dim item_SLkac As New RM_SkladisteLokacije(id)
                Dim oFrm As New frm_ITEM_NAZIV(53, 0, Nothing)
                oFrm.LoadData(item_SLkac)

                oFrm.ShowDialog()
                If oFrm.ISChanged Then
                    ISChanged = True

                    btnRefresh_Click(Nothing, Nothing)
                    GridRowSelect(grdItems, oFrm.m_ImputObject.ID, "SL_ID")
                End If
            ElseIf m_ListaTip = 61 Then
                Dim id As Integer = GetValue(grdItems.ActiveRow, "RL_ID")

                Dim item_Rlokac As New REZ_ResourceLokacije(id)
                Dim oFrm As New frm_ITEM_NAZIV(61, 0, Nothing)
                oFrm.LoadData(item_Rlokac)

                oFrm.ShowDialog()
                If oFrm.ISChanged Then
                    ISChanged = True

                    btnRefresh_Click(Nothing, Nothing)
                    GridRowSelect(grdItems, oFrm.m_ImputObject.ID, "RL_ID")
                End If
            ElseIf m_ListaTip = 50 Then

                Dim id As Integer = GetValue(grdItems.ActiveRow, "ZT_ID")
                Dim item As New MEM_ZaduzenjeTip(id)


                ' frm_ITEM_NAZIV_IZNOS receives the list type and two field captions, where
                ' frm_ITEM_NAZIV receives a type code and a third argument.
                Dim oForm As New frm_ITEM_NAZIV_IZNOS(50, "Naziv:", "Iznos:")
                oForm.LoadData(item)

                oForm.ShowDialog()

                If oForm.ISChanged Then
                    ISChanged = True
                    btnRefresh_Click(Nothing, Nothing)
                    GridRowSelect(grdItems, oForm.m_ImputObject.ID, "ZT_ID")
                End If
            ElseIf m_ListaTip = 63 Then
                Dim id As Integer = GetValue(grdItems.ActiveRow, "MMT_ID")
                Dim item As New MEM_MembershipMeasurementType(id)

                Dim oForm As New frm_ITEM_NAZIV(63, 0, Nothing)
                oForm.LoadData(item)

                oForm.ShowDialog()

                If oForm.ISChanged Then
                    ISChanged = True
                    btnRefresh_Click(Nothing, Nothing)

                    GridRowSelect(grdItems, oForm.m_ImputObject.ID, "MMT_ID")
                End If
            ElseIf m_ListaTip = 35 Then
                Dim item As New EQ_Equipment(GetValue(grdItems.ActiveRow, "EQ_ID"))
                ' Equipment opens the equipment part dialog, built with empty strings and Nothing.
                ' Reselection reads the key from the dialog's m_Equipment.ID.
                Dim oFrm As New frm_SER_EQ_EQUIPMENT_PART("", Nothing, "")
                oFrm.LoadData(item)

                oFrm.ShowDialog()
                If oFrm.ISChanged Then
                    ISChanged = True
                    btnRefresh_Click(Nothing, Nothing)
                    GridRowSelect(grdItems, oFrm.m_Equipment.ID, "EQ_ID")
                End If
            ElseIf grdItems.ActiveRow Is Nothing Then
                Return
            ElseIf m_ListaTip = 2 Then
                ' Types 2 and 3 both load SER_RadnjaTitle from SNR_ID. They differ only in the
                ' type code given to frm_ITEM_NAZIV, and only this branch disposes its dialog.
                Dim item As New SER_RadnjaTitle(GetValue(grdItems.ActiveRow, "SNR_ID"))
                Dim oFrm As New frm_ITEM_NAZIV(2, 0, Nothing)
                oFrm.LoadData(item)

                oFrm.ShowDialog()
                If oFrm.ISChanged Then
                    ISChanged = True
                    btnRefresh_Click(Nothing, Nothing)
                    GridRowSelect(grdItems, oFrm.m_ImputObject.ID, "SNR_ID")
                End If
                oFrm.Dispose()

            ElseIf m_ListaTip = 36 Then
                ' RAD_ID holds a Guid, so the key is converted to Guid and passed unchanged to
                ' both ShowRadnjaDetail and GridRowSelect.
                Dim Id As Guid = GetValue(grdItems.ActiveRow, "RAD_ID")

                If mod_Functions.ShowRadnjaDetail(Id) Then
                    ISChanged = True
                    btnRefresh_Click(Nothing, Nothing)
                    GridRowSelect(grdItems, Id, "RAD_ID")
                End If

            ElseIf m_ListaTip = 37 Then
                Dim id As Integer = GetValue(grdItems.ActiveRow, "SN_ID")

                If mod_Functions.ShowServisniNalogDetail(id) Then
                    ISChanged = True
                    btnRefresh_Click(Nothing, Nothing)
                    GridRowSelect(grdItems, id, "SN_ID")
                End If
            ElseIf m_ListaTip = 14 Then
                Dim usersitem_Id As Integer = GetValue(grdItems.ActiveRow, "TU_USER_ID")
                ' The return value of ShowUserDetail is not read, so this branch neither refreshes
                ' nor reselects, whatever happens in the detail view.
                DRATATO.mod_Functions.ShowUserDetail(usersitem_Id)
                'Artikli Touch 
            ElseIf m_ListaTip = 8 Then
                Dim iteID As Integer = GetValue(grdItems.ActiveRow, "AGTA_ID")
                Dim item_FIN_ARTIKAL As New FIN_ArticalGrupaTOUCH_ARTICAL_ITEM(iteID)
                ' Touch article items open frm_FIN_ArticalTouchGroupItem and are reselected by its
                ' m_ATG_Item.ID under AGTA_ID.
                Dim frmFIN_ARTIKAL As New frm_FIN_ArticalTouchGroupItem()
                frmFIN_ARTIKAL.LoadData(item_FIN_ARTIKAL)
                frmFIN_ARTIKAL.ShowDialog()

                If frmFIN_ARTIKAL.ISChanged Then
                    ISChanged = True
                    btnRefresh_Click(Nothing, Nothing)
                    GridRowSelect(grdItems, frmFIN_ARTIKAL.m_ATG_Item.ID, "AGTA_ID")
                End If
            ElseIf m_ListaTip = 4 Then
                Dim item As New FIN_ArticalGrupaMain(GetValue(grdItems.ActiveRow, "AGM_ID"))
                Dim oFrm As New frm_ITEM_NAZIV(4, 0, Nothing)
                oFrm.LoadData(item)

                oFrm.ShowDialog()
                If oFrm.ISChanged Then
                    ISChanged = True
                    btnRefresh_Click(Nothing, Nothing)
                    GridRowSelect(grdItems, oFrm.m_ImputObject.ID, "AGM_ID")
                End If
            ElseIf m_ListaTip = 3 Then
                Dim item As New SER_RadnjaTitle(GetValue(grdItems.ActiveRow, "SNR_ID"))
                Dim oFrm As New frm_ITEM_NAZIV(3, 0, Nothing)
                oFrm.LoadData(item)

                oFrm.ShowDialog()
                If oFrm.ISChanged Then
                    ISChanged = True
                    btnRefresh_Click(Nothing, Nothing)

                    GridRowSelect(grdItems, oFrm.m_ImputObject.ID, "SNR_ID")
                End If
            ElseIf m_ListaTip = 5 Then

                Dim id As Integer = GetValue(grdItems.ActiveRow, "MEM_ID")

                If mod_Functions.ShowMembershipCardlDetail(id) Then
                    ISChanged = True
                    btnRefresh_Click(Nothing, Nothing)
                    ' After a membership card change, b_MEMBERSHIPS_CHANGED is set as well as
                    ' ISChanged. This happens after the refresh has already run.
                    b_MEMBERSHIPS_CHANGED = True
                    GridRowSelect(grdItems, id, "MEM_ID")
                End If


            ElseIf m_ListaTip = 6 Or m_ListaTip = 15 Or m_ListaTip = 51 Then
                ' Three list types share one entity and one dialog. The dialog is built with type
                ' code 6 whichever of 6, 15 or 51 is active.
                Dim item As New FIN_BILLDescription(GetValue(grdItems.ActiveRow, "BD_ID"))
                Dim oFrm As New frm_ITEM_NAZIV_OPIS(6, "Naziv:", "Opis:")
                oFrm.LoadData(item)

                oFrm.ShowDialog()
                If oFrm.ISChanged Then
                    ISChanged = True
                    btnRefresh_Click(Nothing, Nothing)
                    GridRowSelect(grdItems, oFrm.m_ImputObject.ID, "BD_ID")
                End If

            ElseIf m_ListaTip = 62 Then
                Dim item As New FIN_BILLDescription(GetValue(grdItems.ActiveRow, "BD_ID"))
                ' Type 62 edits the same FIN_BILLDescription rows as the branch above, but through
                ' the _USER variant of the dialog, also built with code 6.
                Dim oFrm As New frm_ITEM_NAZIV_OPIS_USER(6, "Naziv:", "Opis:")
                oFrm.LoadData(item)

                oFrm.ShowDialog()
                If oFrm.ISChanged Then
                    ISChanged = True
                    btnRefresh_Click(Nothing, Nothing)
                    GridRowSelect(grdItems, oFrm.m_ImputObject.ID, "BD_ID")
                End If

            ElseIf m_ListaTip = 7 Then
                Dim itmo As New FIN_ArticalGrupaTOUCH(GetValue(grdItems.ActiveRow, "AGT_ID"))
                ' Touch groups are reselected under AGT_ID by the dialog's m_Grupa.ID.
                Dim frmFIN_ARTIKAL As New frm_FIN_ArtikalTouchGrupa()
                frmFIN_ARTIKAL.LoadData(itmo)
                frmFIN_ARTIKAL.ShowDialog()

                If frmFIN_ARTIKAL.ISChanged Then
                    ISChanged = True
                    btnRefresh_Click(Nothing, Nothing)
                    GridRowSelect(grdItems, frmFIN_ARTIKAL.m_Grupa.ID, "AGT_ID")
                End If
            ElseIf m_ListaTip = 12 Then
                Dim item As New RM_MjestoTroska(GetValue(grdItems.ActiveRow, "MT_ID"))
                ' [of] is bracketed because Of is a Visual Basic keyword. The cost place dialog
                ' takes the list type plus captions for its name and code fields.
                Dim [of] As New frm_MJESTO_TROSKA(12, "Naziv:", "Šifra:")
                [of].LoadData(item)
                [of].ShowDialog()
                If [of].ISChanged Then
                    ISChanged = True
                    btnRefresh_Click(Nothing, Nothing)
                    GridRowSelect(grdItems, [of].m_ImputObject.ID, "MT_ID")

                End If
            ElseIf m_ListaTip = 11 Then
                Dim item As New SER_TehnologijaGrupa(GetValue(grdItems.ActiveRow, "TG_ID"))
                Dim oFrm As New frm_ITEM_NAZIV(11, 0, Nothing)
                oFrm.LoadData(item)

                oFrm.ShowDialog()
                If oFrm.ISChanged Then
                    ISChanged = True
                    btnRefresh_Click(Nothing, Nothing)
                    GridRowSelect(grdItems, oFrm.m_ImputObject.ID, "TG_ID")

                End If
            ElseIf m_ListaTip = 10 Then

                Dim item As New SER_Tehnologija(GetValue(grdItems.ActiveRow, "TEH_ID"))
                ' Technologies use frm_SER_Tehnologija without constructor arguments, and
                ' reselection reads m_Tehnlogija.ID.
                Dim oFrm As New frm_SER_Tehnologija
                oFrm.LoadData(item)

                oFrm.ShowDialog()
                If oFrm.ISChanged Then
                    ISChanged = True
                    btnRefresh_Click(Nothing, Nothing)
                    GridRowSelect(grdItems, oFrm.m_Tehnlogija.ID, "TEH_ID")
                End If
            ElseIf m_ListaTip = 17 Then
                Dim item As New SER_STROJEVIOPREMA_LOKACIJA(GetValue(grdItems.ActiveRow, "SOL_ID"))
                Dim oFrm As New frm_ITEM_NAZIV(17, 0, Nothing)
                oFrm.LoadData(item)

                oFrm.ShowDialog()
                If oFrm.ISChanged Then
                    ISChanged = True
                    btnRefresh_Click(Nothing, Nothing)
                    GridRowSelect(grdItems, oFrm.m_ImputObject.ID, "SOL_ID")
                End If
            ElseIf m_ListaTip = 18 Then

                Dim item As New SER_STROJEVIOPREMA_TIP(GetValue(grdItems.ActiveRow, "SOT_ID"))
                Dim oFrm As New frm_ITEM_NAZIV(18, 0, Nothing)
                oFrm.LoadData(item)

                oFrm.ShowDialog()
                If oFrm.ISChanged Then
                    ISChanged = True
                    btnRefresh_Click(Nothing, Nothing)

                    GridRowSelect(grdItems, oFrm.m_ImputObject.ID, "SOT_ID")
                End If
            ElseIf m_ListaTip = 16 Or m_ListaTip = 13 Then
                Dim so_id As Integer = GetValue(grdItems.ActiveRow, "SO_ID")
                Dim item As New SER_STROJEVIOPREMA(so_id)
                ' For types 16 and 13, machines are opened with frm_SER_Stroj(True). The
                ' reselected key comes from the dialog's M_Stroj.SO_ID rather than from an ID
                ' property.
                Dim frm As New frm_SER_Stroj(True)
                frm.LoadData(item)
                frm.ShowDialog()
                If frm.ISChanged Then
                    ISChanged = True
                    btnRefresh_Click(Nothing, Nothing)
                    GridRowSelect(grdItems, frm.M_Stroj.SO_ID, "SO_ID")
                End If

            ElseIf m_ListaTip = 20 Then
                Dim itemID As Integer = GetValue(grdItems.ActiveRow, "AA_ID")
                Dim item As New FIN_ArticalAmbalaza(itemID)
                ' Packaging items are opened with frm_FIN_ArtikalAmbalaza(0) and reselected by
                ' m_ArticalAmbalaza.ID.
                Dim oFrm As New frm_FIN_ArtikalAmbalaza(0)
                oFrm.LoadData(item)
                oFrm.ShowDialog()
                If oFrm.ISChanged Then
                    ISChanged = True
                    btnRefresh_Click(Nothing, Nothing)
                    GridRowSelect(grdItems, oFrm.m_ArticalAmbalaza.ID, "AA_ID")
                End If
            ElseIf m_ListaTip = 21 Or m_ListaTip = 23 Or m_ListaTip = 22 Then
                Dim iEVIDENCIJA_ID As Integer = GetValue(grdItems.ActiveRow, "EVID_ID")
                Dim item As New cls_EVIDENCIJA(iEVIDENCIJA_ID)
                Dim oFrm As New frm_EVIDENCIJA_CL2_OBJEKT(Nothing, Nothing, Nothing)
                ' Record types 21, 22 and 23 share one dialog. Its LoadData also receives
                ' m_CAN_ADMINISTRATE, the only LoadData call here with a second argument.
                oFrm.LoadData(item, m_CAN_ADMINISTRATE)
                oFrm.ShowDialog()
                If oFrm.ISChanged Then
                    ISChanged = True
                    btnRefresh_Click(Nothing, Nothing)
                    GridRowSelect(grdItems, oFrm.m_EVIDENCIJA.ID, "EVID_ID")
                End If
            ElseIf m_ListaTip = 19 Then
                Dim iEV_ID As Integer = GetValue(grdItems.ActiveRow, "EV_ID")
                Dim item As New cls_EVIDENCIJA_VRSTA(iEV_ID)
                ' Record kinds are opened with a dialog constructed with 0 and reselected through
                ' m_VrstaEvidencije.ID.
                Dim oFrm As New frm_EVIDENCIJE_VRSTE(0)
                oFrm.LoadData(item)
                oFrm.ShowDialog()
                If oFrm.ISChanged Then
                    ISChanged = True
                    btnRefresh_Click(Nothing, Nothing)
                    GridRowSelect(grdItems, oFrm.m_VrstaEvidencije.ID, "EV_ID")
                End If
            ElseIf m_ListaTip = 24 Then
                Dim itemID As Integer = GetValue(grdItems.ActiveRow, "UR_ID")
                Dim item As New FIN_UlazniRacun(itemID)
                ' Incoming bills are reselected under UR_ID by the dialog's m_Bill.ID.
                Dim [of] As New frm_FIN_UlazniRacun()
                [of].LoadData(item)
                [of].ShowDialog()
                If [of].ISChanged Then
                    ISChanged = True
                    btnRefresh_Click(Nothing, Nothing)
                    GridRowSelect(grdItems, [of].m_Bill.ID, "UR_ID")
                End If
            ElseIf m_ListaTip = 26 Then
                Dim itemID As Integer = GetValue(grdItems.ActiveRow, "ETU_ID")
                Dim item As New cls_EvidType_UrerRight(itemID)
                ' The user-rights dialog is built with the list form's own m_ID, not the row key,
                ' and reselection reads m_Imput.ID.
                Dim [of] As New frm_EVIDENCIJE_VRSTE_UserRights(m_ID)
                [of].LoadData(item)
                [of].ShowDialog()
                If [of].ISChanged Then
                    ISChanged = True
                    btnRefresh_Click(Nothing, Nothing)
                    GridRowSelect(grdItems, [of].m_Imput.ID, "ETU_ID")
                End If
            ElseIf m_ListaTip = 27 Then
                ' Project list items pick their dialog by m_ListaOptions. Options 1 and 2 use the
                ' final/active variant, and any other value uses the plain name dialog.
                If m_ListaOptions = 1 Or m_ListaOptions = 2 Then
                    Dim item As New PROJ_ListItem(GetValue(grdItems.ActiveRow, "PL_ID"))
                    ' item.TYPE_ID is read from the entity built on the line above, so the item
                    ' must be constructed before the dialog that takes its type.
                    Dim oFrm As New frm_ITEM_NAZIV_FINAL_ACTIVE(27, item.TYPE_ID)
                    oFrm.LoadData(item)
                    oFrm.ShowDialog()
                    If oFrm.ISChanged Then
                        ISChanged = True
                        btnRefresh_Click(Nothing, Nothing)
                        GridRowSelect(grdItems, oFrm.m_ImputObject.ID, "PL_ID")
                    End If
                Else
                    Dim item As New PROJ_ListItem(GetValue(grdItems.ActiveRow, "PL_ID"))
                    Dim oFrm As New frm_ITEM_NAZIV(27, item.TYPE_ID, Nothing)
                    oFrm.LoadData(item)
                    oFrm.ShowDialog()
                    If oFrm.ISChanged Then
                        ISChanged = True
                        btnRefresh_Click(Nothing, Nothing)
                        GridRowSelect(grdItems, oFrm.m_ImputObject.ID, "PL_ID")
                    End If
                End If
                'EQ_Equipment_Name_List
            ElseIf m_ListaTip = 31 Then
                Dim item As New EQ_EquipmentNameListItem(GetValue(grdItems.ActiveRow, "ENL_ID"))
                ' As with type 27, the dialog gets the item's TYPE_ID, so the entity is
                ' constructed first.
                Dim oFrm As New frm_ITEM_NAZIV(31, item.TYPE_ID, Nothing)
                oFrm.LoadData(item)
                oFrm.ShowDialog()
                If oFrm.ISChanged Then
                    ISChanged = True
                    btnRefresh_Click(Nothing, Nothing)
                    GridRowSelect(grdItems, oFrm.m_ImputObject.ID, "ENL_ID")
                End If
                'EQ_Equipment_Template
            ElseIf m_ListaTip = 32 Then

                ' Template keys are Guids. The entity is built with False as its second
                ' constructor argument.
                Dim id_et As Guid = GetValue(grdItems.ActiveRow, "ET_ID")
                Dim item As New EQ_EquipmentTemplate(id_et, False)
                Dim [of] As New frm_SER_EQ_TEMPLATE_EQUIPMENT(0)
                [of].LoadData(item)
                [of].ShowDialog()
                If [of].ISChanged Then
                    ISChanged = True
                    btnRefresh_Click(Nothing, Nothing)
                    GridRowSelect(grdItems, [of].m_EquipmentTemplate.ID, "ET_ID")
                End If
            ElseIf m_ListaTip = 33 Then

                Dim iid As Guid = GetValue(grdItems.ActiveRow, "ETPV_ID")
                Dim oOBJ As New EQ_EquipmentTemplatePropertyValue(iid, False)
                ' The property value dialog receives m_ID_G where the other frm_ITEM_NAZIV
                ' branches pass Nothing.
                Dim oFrm As New frm_ITEM_NAZIV(33, 0, m_ID_G)
                oFrm.LoadData(oOBJ)
                oFrm.ShowDialog()
                If oFrm.ISChanged Then
                    ISChanged = True
                    btnRefresh_Click(Nothing, Nothing)
                    GridRowSelect(grdItems, oFrm.m_ImputObject.ID, "ETPV_ID")
                End If

                ' The dialog is disposed after reselection, once its m_ImputObject is no longer
                ' read.
                oFrm.Dispose()
            End If
        Catch ex As Exception
            ' Every exception from any branch ends here and is shown as an information message,
            ' including failed cell conversions and entity or dialog errors. The remaining steps
            ' of that branch do not run.
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub


#End Region


End Class
