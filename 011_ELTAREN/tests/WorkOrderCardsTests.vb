Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' Work order cards as tried on the screen: the service order's item grid, whose new-row line takes a line through
''' Detalji.
''' </summary>
Public Class WorkOrderCardsTests
    Implements IClassFixture(Of StartDatabase)

    Public Sub New(ByVal oDB As StartDatabase)
        G_ApplicationPath = Path.Combine(Path.GetTempPath(), "work_order_cards_" & Tag()) & Path.DirectorySeparatorChar
        Directory.CreateDirectory(G_ApplicationPath)
        G_Postavke_LOCAL = New BASE_Postavke_Local With {.GRID_FONT_SIZE = 8, .ConnectionString = oDB.ConnString}
        G_Postavke_LOCAL.Save()
        G_ConString = oDB.ConnString
        G_Postavke_DB = New BASE_Postavke_System
        G_Korisnik_Logged = New BASE_User(1)
        G_LicenceStruct = New LicenceInformation With {.licence_valid = True, .IS_Servis_Registered = True, .IS_Robno_Registered = True}
        varConfig_FISKALIZACIJA = New cls_settings_fiskalizacija
    End Sub

    ' A new service order (Radni nalog - servis): the item grid's new-row line clicked, Detalji, an article and 3 pieces
    ' given in the item dialog; Save stores that one line with its article, count and tax (not a line for each cell the
    ' dialog's values went into, one of them only the article).
    <Fact>
    Public Sub ServiceOrder_LineGivenOnTheNewRowLineThroughDetails()
        Dim s As String = Tag()
        Dim oSkl As New RM_Skladiste With {.NAZIV = "Servis " & s, .IS_ROBNO = True}
        oSkl.Insert()
        Scalar("UPDATE DB_SETTINGS SET SER_SKLADISTE_ID = " & oSkl.ID & ", SER_HAVE_OPERACIJE = 0")
        G_Postavke_DB = New BASE_Postavke_System
        G_SKLADISTA = Nothing
        Dim oArt As New FIN_Artical With {.NAZIV = "Ležaj " & s, .SIFRA = "W-" & s, .MJERA = "kom", .TAXES_ID = 1, .PRICE = 8, .MPC = 10, .IS_ROBA = True, .ISACTIVE = True}
        oArt.Insert()
        G_Articles = Nothing
        Dim iID As Integer
        Dim lShown As List(Of String) = MessagesOf(
            Sub()
                Assert.Equal(1, WhileOpen(Of frm_SER_ServisniNalog_BASE)(
                    Sub(crd)
                        crd.m_Nalog.COMPANY_ID = CInt(Scalar("SELECT COMPANY_ID FROM DB_SETTINGS"))
                        crd.m_Nalog.VRSTA_ID = CInt(Scalar("INSERT INTO SERVISNINALOZI_VRSTA (SNV_NAME) VALUES ('Popravak'); SELECT LAST_INSERT_ID()"))
                        crd.m_Nalog.STATUS_ID = CInt(Scalar("INSERT INTO SERVISNINALOZI_STATUS (SNS_NAME) VALUES ('Zaprimljen'); SELECT LAST_INSERT_ID()"))
                        crd.m_Nalog.USR_ID_ODRADIO = 1
                        crd.m_Nalog.OrganisationUnitID = CInt(Scalar("INSERT INTO ORGANISATION_UNITS (OU_NAME) VALUES ('Radiona'); SELECT LAST_INSERT_ID()"))
                        C(crd, "txtPredmetServisa").Text = "Perilica " & s
                        C(crd, "txtOpisKvara").Text = "Ne radi"
                        Dim dgv As DataGridView = Ctl(Of UltraGrid)(crd, "grdStavke").Controls.OfType(Of DataGridView).First()
                        dgv.CurrentCell = dgv.Rows(dgv.NewRowIndex).Cells.Cast(Of DataGridViewCell).First(Function(x) x.Visible)
                        Assert.Equal(1, WhileOpen(Of frm_SER_NALOG_ITEM_VPC)(
                            Sub(f)
                                f.SetArticle(oArt.ArticleID)
                                Ctl(Of NumericUpDown)(f, "neKolicina").Value = 3
                                Press(f, "btnOK")
                            End Sub, Sub() Press(crd, "btnDetail")))
                        ' The click on Spremi takes the focus from the grid.
                        crd.ActiveControl = C(crd, "btnSave")
                        Press(crd, "btnSave")
                        iID = crd.m_Nalog.ID
                        crd.Close()
                    End Sub, Sub()
                                 Using frm As New frm_SER_ServisniNalog_BASE
                                     frm.SetMode(3)
                                     frm.ShowDialog()
                                 End Using
                             End Sub))
            End Sub, "Izlaz bez snimanja promjena?")
        Assert.Empty(lShown.Where(Function(x) x <> "Izlaz bez snimanja promjena?"))
        Assert.Equal("Ležaj " & s & "=3|1", CStr(Scalar("SELECT GROUP_CONCAT(CONCAT(a.ART_NAZIV, '=', ROUND(x.SNA_COUNT), '|', x.SNA_TAX_ID)) FROM SERVISNINALOZI_ARTIKLI x " &
                                                       "JOIN ARTIKLI a ON a.ART_ID = x.SNA_ART_ID WHERE x.SNA_SN_ID = " & iID)))
    End Sub

    ' A production order by an article's normative (SN_TIP_ID 4) reopened on its card shows its subject, the article with
    ' the normative; its issue slip, stored for the order and a cost centre, opened as the warehouse documents open it
    ' shows the order's number and the cost centre.
    <Fact>
    Public Sub ProductionOrder_SubjectAndItsIssueSlipsOrderAndCostCentreShown()
        Dim s As String = Tag()
        Dim oStol As New FIN_Artical With {.NAZIV = "Stol " & s, .SIFRA = "N-" & s, .MJERA = "kom", .TAXES_ID = 1, .PRICE = 100, .MPC = 125, .ISACTIVE = True}
        oStol.Insert()
        Dim iNorm As Integer = CInt(Scalar("INSERT INTO NORMATIVS (NORM_NAME, NORM_ARTIKAL_ID, NORM_TYPE) VALUES ('Stol hrastov " & s & "', " & oStol.ArticleID & ", 1); SELECT LAST_INSERT_ID()"))
        Dim oNalog As New SER_Nalog With {.TIP_ID = 4, .ART_NORMATIV_ID = iNorm, .ART_COUNT = 2, .USR_ID_ODRADIO = 1, .USR_ID_CREATED = 1,
                                         .COMPANY_ID = CInt(Scalar("SELECT COMPANY_ID FROM DB_SETTINGS")), .DATE_PRIJEM = Now}
        oNalog.Insert()
        Dim iMT As Integer = CInt(Scalar("INSERT INTO MJESTA_TROSKA (MT_NAZIV) VALUES ('Proizvodnja " & s & "'); SELECT LAST_INSERT_ID()"))
        Dim iDoc As Integer = CInt(Scalar("INSERT INTO SKL_DOK_ZAGLAVLJE (SDZ_SKL_ID, SDZ_DOCUMENT_ID, SDZ_SN_ID, SDZ_MT_ID, SDZ_DATE_DOCUMENT) VALUES (1, 2, " & oNalog.ID & ", " & iMT & ", NOW()); SELECT LAST_INSERT_ID()"))
        Dim lSeen As New List(Of String)
        Dim lShown As List(Of String) = MessagesOf(
            Sub()
                Assert.Equal(1, WhileOpen(Of frm_SER_ServisniNalog_OPERACIJE)(
                    Sub(f)
                        lSeen.Add(C(f, "lblPredmetServisa").Text)
                        f.Close()
                    End Sub, Sub() ShowServisniNalogDetail(oNalog.ID)))
                Assert.Equal(1, WhileOpen(Of frm_RM_IZDATNICA_ORIG)(
                    Sub(f)
                        lSeen.Add(C(f, "lblSN").Text & "|" & C(f, "lblMjestoTroska").Text)
                        f.Close()
                    End Sub, Sub() Show_RM_DocumentDetail(iDoc)))
            End Sub, "Izlaz bez snimanja promjena?")
        Assert.Empty(lShown.Where(Function(x) x <> "Izlaz bez snimanja promjena?"))
        Assert.Equal({"Stol " & s & "-" & iNorm, CStr(Scalar("SELECT SN_LABEL FROM SERVISNINALOZI WHERE SN_ID = " & oNalog.ID)) & "|Proizvodnja " & s}, lSeen)
    End Sub

    ' Reopened cards show their stored links: an issue slip made from a bill for a production work order and a machine
    ' shows the bill, the work order and the machine; an equipment work order shows its main equipment and the
    ' equipment on its list.
    <Fact>
    Public Sub ReopenedIssueSlipAndEquipmentOrder_ShowTheirLinks()
        Dim s As String = Tag(), gMain As String = Guid.NewGuid().ToString(), gPart As String = Guid.NewGuid().ToString(), gSN As String = Guid.NewGuid().ToString()
        Dim iDoc As Integer = CInt(Scalar("INSERT INTO BILLS (BL_LABEL) VALUES ('R-" & s & "'); INSERT INTO WO_WORKORDERS (WO_LABEL) VALUES ('WO-" & s & "');" &
            " INSERT INTO STROJEVIOPREMA (SO_NAZIV) VALUES ('Tokarilica " & s & "'); INSERT INTO SKL_DOK_ZAGLAVLJE (SDZ_SKL_ID, SDZ_DOCUMENT_ID, SDZ_DATE_DOCUMENT, SDZ_BILL_ID, SDZ_WO_ID, SDZ_STROJ_ID)" &
            " VALUES (1, 2, NOW(), (SELECT MAX(BL_ID) FROM BILLS), (SELECT MAX(WO_ID) FROM WO_WORKORDERS), (SELECT MAX(SO_ID) FROM STROJEVIOPREMA)); SELECT LAST_INSERT_ID()"))
        Dim iSN As Integer = CInt(Scalar("INSERT INTO EQUIPMENT_TEMPLATES (ET_ID, ET_NAME) VALUES ('" & gMain & "', 'Brod " & s & "'), ('" & gPart & "', 'Motor " & s & "');" &
            " INSERT INTO EQUIPMENT (EQ_ID, EQ_ET_ID) VALUES ('" & gMain & "', '" & gMain & "'), ('" & gPart & "', '" & gPart & "');" &
            " INSERT INTO SERVISNINALOZI (SN_TIP_ID, SN_ID_U, SN_EQ_MAIN_ID, SN_DATUM_PRIJEMA) VALUES (5, '" & gSN & "', '" & gMain & "', NOW());" &
            " INSERT INTO SERVISNINALOZI_EQUIPMENT (SNE_SN_ID_U, SNE_EQ_ID) VALUES ('" & gSN & "', '" & gPart & "'); SELECT MAX(SN_ID) FROM SERVISNINALOZI"))
        Dim lSeen As New List(Of String)
        Dim lShown As List(Of String) = MessagesOf(
            Sub()
                Assert.Equal(1, WhileOpen(Of frm_RM_IZDATNICA_ORIG)(
                    Sub(f)
                        lSeen.Add(C(f, "lblBill").Text & "|" & C(f, "lblWO").Text & "|" & C(f, "lblStroj").Text)
                        f.Close()
                    End Sub, Sub() Show_RM_DocumentDetail(iDoc)))
                Assert.Equal(1, WhileOpen(Of frm_SER_EQ_WO)(
                    Sub(f)
                        lSeen.Add(C(f, "lblEquipment_Main").Text & "|" & String.Join(",", Ctl(Of UltraGrid)(f, "grdItems").Rows.Cast(Of UltraGridRow).Select(Function(r) CStr(r.Cells("EQUIPMENT_NAME").Value))))
                        f.Close()
                    End Sub, Sub() ShowServisniNalogDetail(iSN)))
            End Sub, "Izlaz bez snimanja promjena?")
        Assert.Empty(lShown.Where(Function(x) x <> "Izlaz bez snimanja promjena?"))
        Assert.Equal({"R-" & s & "|WO-" & s & "|Tokarilica " & s, "Brod " & s & "|Motor " & s}, lSeen)
    End Sub

    ' A new issue slip (Izdatnica): its picker buttons for the warehouse, the order, the cost centre and the import show
    ' only an icon (a blank placeholder here) on a borderless button, and keep their outline, so a user can find them.
    <Fact>
    Public Sub IssueSlip_PickerButtonsOutlined()
        Dim lFlat As New List(Of String)
        Dim lShown As List(Of String) = MessagesOf(
            Sub()
                Using frm As New frm_RM_IZDATNICA_ORIG
                    frm.SetMode(3)
                    frm.Show()
                    For Each sName As String In {"btnListaSkladista", "btnSNList", "btnListMjestoTroska", "btnAutoImport"}
                        Dim btn As Button = Ctl(Of Button)(frm, sName)
                        If btn.Text = "" AndAlso btn.FlatStyle = FlatStyle.Flat AndAlso btn.FlatAppearance.BorderSize = 0 Then lFlat.Add(sName)
                    Next
                End Using
            End Sub)
        Assert.Empty(lShown)
        Assert.Empty(lFlat)
    End Sub

End Class
