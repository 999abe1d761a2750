' Keeps the linked price fields of an article form consistent and handles the form's buttons,
' lookups and context menus. The central routine, PromjeneVrijednostiNumericEditora, uses the
' control that lost focus to decide which values are inputs and which are derived. It reads the
' tax percentage from d_pdv, which cmbTAX_ValueChanged refreshes before recalculating. Save, Edit
' and Cancel work through m_Artical and m_mode: the form's data is copied into the article before
' Insert or Update, and LoadData redisplays it afterwards. Lookup dialogs, report windows and
' label clicks read and write IDs on m_Artical, where zero means no reference.
Imports DRATATO
Imports DRATATO.mod_Global
Imports DRATATO.mod_Language

Partial Public Class frm_FIN_Article_NEW
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to True after every successful save so the caller can tell the article was written;
    ''' nothing here resets it.
    ''' </summary>
    Public ISChanged As Boolean

    ''' <summary>
    ''' Each branch treats the editor that was left as the input and recalculates the others from
    ''' it. Setting a Value in code does not raise Leave, so the assignments below do not call this
    ''' handler again.
    ''' </summary>
    Public Sub PromjeneVrijednostiNumericEditora(sender As Object, e As EventArgs) Handles nePriceVPC.Leave, neMarza.Leave, neDobavljacRabat.Leave, neDobavljacZavisni.Leave,
       nePovratnaNaknada.Leave, neDobavljacVPC_Start.Leave, nePriceMPC.Leave
        Try
            If sender Is Nothing Then '! Sender je NULL kada se pozove uz INDIREKTAN POZIV
                neDobavljacVPC_Start.Value = (neDobavljacVPC.Value - neDobavljacZavisni.Value) / (1 - (neDobavljacRabat.Value / 100))
                ' Inicijalno postavljanje vrijednosti samo za VPC
                If neDobavljacVPC.Value = 0 Or nePriceVPC.Value = 0 Then
                    lblMarzaIznos.Text = DoubleToString(nePriceVPC.Value)
                    neMarza.Value = 0
                Else
                    ' Markup as a percentage over the supplier price. Example: nePriceVPC 120 and
                    ' neDobavljacVPC 100 give (1.2 - 1) * 100 = 20, and lblMarzaIznos shows 20.
                    neMarza.Value = ((nePriceVPC.Value / neDobavljacVPC.Value) - 1) * 100
                    lblMarzaIznos.Text = DoubleToString(nePriceVPC.Value - neDobavljacVPC.Value)
                End If

                ' Tax amount on nePriceVPC. Example: 120 at d_pdv 17 gives 20.4.
                lblPDV.Text = DoubleToString((nePriceVPC.Value * d_pdv) / 100)


            Else

                ' nePriceVPC is the input here, so nePriceMPC and the markup are derived from it.
                If sender.Equals(nePriceVPC) Then

                    ' Zato sto ako je nePriceVPC.Value = 0 baca exception
                    ' "The Algorithm cannot be created".
                    If nePriceVPC.Value = 0 Then
                        nePriceMPC.Value = 0
                        lblPDV.Text = "0"
                    Else
                        lblPDV.Text = DoubleToString((nePriceVPC.Value * d_pdv) / 100)
                        ' Adds tax and then the fixed nePovratnaNaknada amount. Example: 120 *
                        ' 1.17 + 0.5 = 140.9.
                        nePriceMPC.Value = (nePriceVPC.Value * (1 + (d_pdv / 100))) + nePovratnaNaknada.Value
                    End If

                    If neDobavljacVPC.Value = 0 Or nePriceVPC.Value = 0 Then
                        lblMarzaIznos.Text = DoubleToString(nePriceVPC.Value)
                        neMarza.Value = 0
                    Else
                        neMarza.Value = ((nePriceVPC.Value / neDobavljacVPC.Value) - 1) * 100
                        lblMarzaIznos.Text = DoubleToString(nePriceVPC.Value - neDobavljacVPC.Value)
                    End If


                ElseIf sender.Equals(nePriceMPC) Then

                    ' Zato sto ako je nePriceMPP.Value = 0 baca exception
                    ' "The Algorithm cannot be created".
                    If nePriceMPC.Value = 0 Then
                        ' When nePriceMPC is cleared, both prices go to zero, but the supplier
                        ' price is still rebuilt from the starting price where one exists.
                        lblPDV.Text = "0"
                        nePriceVPC.Value = 0

                        If neDobavljacVPC_Start.Value = 0 Then
                            neDobavljacVPC.Value = 0
                            neMarza.Value = 0
                            lblMarzaIznos.Text = DoubleToString(nePriceVPC.Value)
                        Else
                            ' Starting price minus the discount, plus the extra supplier cost.
                            ' Example: 100 * (1 - 10/100) + 10 = 100.
                            neDobavljacVPC.Value = neDobavljacVPC_Start.Value * (1 - (neDobavljacRabat.Value / 100)) + neDobavljacZavisni.Value
                        End If
                    Else
                        ' Without a loaded article, entering a retail price changes nothing else.
                        If Not m_Artical Is Nothing Then
                            nePriceVPC.Value = ((100 * (nePriceMPC.Value - nePovratnaNaknada.Value)) / (d_pdv + 100))
                            ' Tax contained in the retail price without the fee. Example: 140.4 *
                            ' 17 / 117 = 20.4.
                            lblPDV.Text = DoubleToString(((nePriceMPC.Value - nePovratnaNaknada.Value) * d_pdv) / (d_pdv + 100))

                            If neDobavljacVPC.Value = 0 Or nePriceVPC.Value = 0 Then
                                lblMarzaIznos.Text = DoubleToString(nePriceVPC.Value)
                                neMarza.Value = 0
                            Else
                                neMarza.Value = ((nePriceVPC.Value / neDobavljacVPC.Value) - 1) * 100
                                lblMarzaIznos.Text = DoubleToString(nePriceVPC.Value - neDobavljacVPC.Value)
                            End If
                        End If
                    End If


                ElseIf sender.Equals(neMarza) Then
                    ' A markup cannot be applied to a zero supplier price, so the entry is reset
                    ' to 0.
                    If neDobavljacVPC.Value = 0 Then
                        lblMarzaIznos.Text = DoubleToString(nePriceVPC.Value)
                        neMarza.Value = 0
                    Else
                        If Not m_Artical Is Nothing Then
                            nePriceVPC.Value = neDobavljacVPC.Value * (1 + (neMarza.Value / 100))
                            lblPDV.Text = DoubleToString((nePriceVPC.Value * d_pdv) / 100)
                            nePriceMPC.Value = (nePriceVPC.Value * (1 + (d_pdv / 100))) + nePovratnaNaknada.Value

                            lblMarzaIznos.Text = DoubleToString(nePriceVPC.Value - neDobavljacVPC.Value)
                        End If
                    End If

                ElseIf sender.Equals(neDobavljacVPC_Start) Then

                    ' A zero starting price zeroes the supplier price and the markup but leaves
                    ' the selling prices unchanged.
                    If neDobavljacVPC_Start.Value = 0 Then
                        neDobavljacVPC.Value = 0
                        neMarza.Value = 0 ' na taj nacin se pospjesuje smanjivanje decimala vrijednosti neDobavljacRabat

                        lblMarzaIznos.Text = DoubleToString(nePriceVPC.Value)
                    Else
                        If Not m_Artical Is Nothing Then
                            neDobavljacVPC.Value = neDobavljacVPC_Start.Value * (1 - (neDobavljacRabat.Value / 100)) + neDobavljacZavisni.Value
                            neMarza.Value = ((nePriceVPC.Value / neDobavljacVPC.Value) - 1) * 100

                            lblMarzaIznos.Text = DoubleToString(nePriceVPC.Value - neDobavljacVPC.Value)
                        End If
                    End If

                ElseIf (sender.Equals(neDobavljacRabat) Or sender.Equals(neDobavljacZavisni)) Then
                    ' Same zero handling as for the starting price.
                    If neDobavljacVPC_Start.Value = 0 Then
                        neDobavljacVPC.Value = 0
                        neMarza.Value = 0 ' na taj nacin se pospjesuje smanjivanje decimala vrijednosti neDobavljacRabat
                        lblMarzaIznos.Text = DoubleToString(nePriceVPC.Value)
                    Else
                        If Not m_Artical Is Nothing Then
                            ' The markup is kept, so a new discount or extra cost passes through
                            ' to both selling prices. Example: a start of 100, a discount of 20
                            ' and an extra cost of 10 give 90, and a 20 markup then gives
                            ' nePriceVPC 108.
                            neDobavljacVPC.Value = neDobavljacVPC_Start.Value * (1 - (neDobavljacRabat.Value / 100)) + neDobavljacZavisni.Value
                            nePriceVPC.Value = neDobavljacVPC.Value * (1 + (neMarza.Value / 100))
                            lblPDV.Text = DoubleToString((nePriceVPC.Value * d_pdv) / 100)
                            nePriceMPC.Value = (nePriceVPC.Value * (1 + (d_pdv / 100))) + nePovratnaNaknada.Value
                        End If
                    End If
                ElseIf sender.Equals(nePovratnaNaknada) Then
                    If Not m_Artical Is Nothing Then
                        ' Only the retail price includes nePovratnaNaknada, so nothing else needs
                        ' recalculating.
                        nePriceMPC.Value = (nePriceVPC.Value * (1 + (d_pdv / 100))) + nePovratnaNaknada.Value
                    End If
                End If

            End If
            ' In mode 3, neAutorskiHonorar mirrors the margin amount after every recalculation,
            ' including the indirect call.
            If m_mode = 3 Then
                neAutorskiHonorar.Value = nePriceVPC.Value - neDobavljacVPC.Value
            End If

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Passes LoadData a new FIN_Artical built from the current ArticleID instead of the edited
    ''' m_Artical, so the form shows the article as rebuilt from that ID.
    ''' </summary>
    Public Sub RefreshData()
        Try
            LoadData(New FIN_Artical(m_Artical.ArticleID))
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Nothing is written unless ValidateFields passes. SetData must run before Insert or Update so
    ''' that m_Artical holds the form's values.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try
            If ValidateFields() = True Then

                SetData()

                ' Mode 3 inserts the article; every other mode updates it.
                If m_mode = 3 Then
                    m_Artical.Insert()
                Else
                    m_Artical.Update()
                End If

                ISChanged = True

                ' Redisplays the article that was just saved.
                LoadData(m_Artical)
            End If
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' The user's article-administration right is checked first, then whether the year is closed.
    ''' Either one blocks the switch to mode 1.
    ''' </summary>
    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click

        If G_Korisnik_Logged.USR_CAN_ADMINISTRATE_ARTICALS = False Then
            MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        ElseIf G_Postavke_DB.SYS_YEAR_CLOSED = True Then
            MessageBox.Show(modPUB_ADMINISTRATE_DOCUMENT_FORBDEN, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        SetMode(1)
    End Sub
    ''' <summary>
    ''' In mode 3 there is no stored article to reload, so the form closes. Otherwise the article is
    ''' reloaded and on-screen edits are dropped.
    ''' </summary>
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        If m_mode = 3 Then
            Me.Close()
        Else
            RefreshData()
        End If
    End Sub

    ''' <summary>
    ''' Opens the group list as a dialog. The group is taken only when the dialog returns OK and a
    ''' row is active.
    ''' </summary>
    Private Sub btnListGroups_Click(sender As Object, e As EventArgs) Handles btnListGroups.Click
        Try
            Dim l_frm As New frm_FIN_ArtikalGrupaLista(True)

            If l_frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                If Not l_frm.grdItems.ActiveRow Is Nothing Then
                    ' The group name is stored on the article and shown in the label, and the
                    ' group ID comes from AG_ID in the same row.
                    m_Artical.GROUP = GetValue(l_frm.grdItems.ActiveRow, "AG_NAME")
                    lblGrupa.Text = GetValue(l_frm.grdItems.ActiveRow, "AG_NAME")
                    m_Artical.GROUP_ID = GetValue(l_frm.grdItems.ActiveRow, "AG_ID")
                End If
            End If
            l_frm.Dispose()
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' A chosen company ID greater than zero counts as a selection. The supplier name, label and ID
    ''' are then set together.
    ''' </summary>
    Private Sub btnListComp_Click(sender As Object, e As EventArgs) Handles btnListCompDobav.Click
        Try
            Dim l_Form As New frm_BASE_CompanyList(1, True, False)

            If l_Form.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If l_Form.CHOSED_COMPANY_ID > 0 Then
                    m_Artical.DOBAVLJAC = l_Form.CHOSED_COMPANY_NAME
                    lblDobavljac.Text = l_Form.CHOSED_COMPANY_NAME

                    m_Artical.DOBAVLJAC_ID = l_Form.CHOSED_COMPANY_ID
                End If
            End If

            ' The dialog is disposed here on the normal path; an exception goes straight to the
            ' handler below.
            l_Form.Dispose()

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs)
        Try
            Dim tsmi As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
            Dim cms As ContextMenuStrip = CType(tsmi.Owner, ContextMenuStrip)
            Clipboard.SetDataObject(cms.SourceControl.Text, False)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Opens the article card report. It is blocked unless the module licence flag is set.
    ''' </summary>
    Private Sub btnKarticaArtikla_Click(sender As Object, e As EventArgs) Handles btnKarticaArtikla.Click
        Try

            If G_LicenceStruct.IS_Robno_Registered = False Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim filter As New BASE_FILTER
            filter.ARTIKL_ID = m_Artical.ArticleID
            filter.ARTIKL = m_Artical.NAZIV
            filter.ARTIKAL_SIFRA = m_Artical.SIFRA
            If G_RM_POSTAVKE Is Nothing Then Load_Postavke_RM()
            ' If the article has its own card warehouse, that warehouse and its name go into the
            ' filter. Otherwise the default warehouse is applied.
            If m_Artical.DEF_SKLADISTE_ID_KARTICA > 0 Then
                filter.SKLADISTE_ID = m_Artical.DEF_SKLADISTE_ID_KARTICA
                filter.SKLADISTE = GetSkladisteName_BySklad_ID(m_Artical.DEF_SKLADISTE_ID_KARTICA)
            Else
                SetDefaultSkladisteToFilter(filter)
            End If


            Dim lfrm As New frm_RM_IZV_KarticaArtikla(filter, False)
            lfrm.ShowDialog()
            lfrm.Dispose()
        Catch ex As Exception
            ' Errors are shown in a message box, with a caption from SetControlStatic.
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
    ''' <summary>
    ''' Opens the stock view for this article under the same licence check. It filters by article
    ''' ID, name and SIFRA, with no warehouse set.
    ''' </summary>
    Private Sub btnSkladište_Click(sender As Object, e As EventArgs) Handles btnSkladište.Click
        Try

            If G_LicenceStruct.IS_Robno_Registered = False Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim filter As New BASE_FILTER
            filter.ARTIKL_ID = m_Artical.ArticleID
            filter.ARTIKL = m_Artical.NAZIV
            filter.SIFRA = m_Artical.SIFRA
            Dim lfrm As New frm_RM_ArtikalStanje(False, filter)
            lfrm.ShowDialog()
            lfrm.Dispose()

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub
    ''' <summary>
    ''' Changes made before the form handle exists are ignored, and so is an empty selection.
    ''' </summary>
    Private Sub cmbTAX_ValueChanged(sender As Object, e As EventArgs) Handles cmbTAX.ValueChanged
        Try
            If Me.IsHandleCreated Then
                If cmbTAX.SelectedIndex > -1 Then
                    ' The new tax rate must be in d_pdv before the recalculation, because every
                    ' formula reads it.
                    d_pdv = GetTaxValueByID(cmbTAX.Value)
                    ' Passing an editor as the sender reuses its branch. With the licence flag
                    ' set, nePriceMPC stays fixed and nePriceVPC is derived from it; otherwise
                    ' nePriceVPC stays fixed and nePriceMPC is recalculated.
                    If G_LicenceStruct.IS_Maloprodaja_Registered Then
                        PromjeneVrijednostiNumericEditora(nePriceMPC, Nothing)
                    Else
                        PromjeneVrijednostiNumericEditora(nePriceVPC, Nothing)
                    End If

                End If
            End If
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub Label7_Click(sender As Object, e As EventArgs) Handles Label7.Click

    End Sub

    Private Sub nePriceMPC4_ValueChanged(sender As Object, e As EventArgs) Handles nePriceMPC4.ValueChanged

    End Sub

    Private Sub neMarza_ValueChanged(sender As Object, e As EventArgs) Handles neMarza.ValueChanged

    End Sub

    ''' <summary>
    ''' Opens the document linked by KALKULACIJA_ID; any error is ignored silently.
    ''' </summary>
    Private Sub lblKalkulacija_Click(sender As Object, e As EventArgs) Handles lblKalkulacija.Click
        Try
            Show_RM_DocumentDetail(m_Artical.KALKULACIJA_ID)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Company details open only when a supplier ID is set. The importer and producer labels below
    ''' follow the same pattern.
    ''' </summary>
    Private Sub lblDobavljac_Click_1(sender As Object, e As EventArgs) Handles lblDobavljac.Click
        Try
            If m_Artical.DOBAVLJAC_ID > 0 Then
                ShowCompanyDetail(m_Artical.DOBAVLJAC_ID)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lblUvoznik_Click(sender As Object, e As EventArgs) Handles lblUvoznik.Click
        Try
            If m_Artical.UVOZNIK_ID > 0 Then
                ShowCompanyDetail(m_Artical.UVOZNIK_ID)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lblProizvodjac_Click(sender As Object, e As EventArgs) Handles lblProizvodjac.Click
        Try
            If m_Artical.PROIZVODJAC_ID > 0 Then
                ShowCompanyDetail(m_Artical.PROIZVODJAC_ID)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same selection flow as the supplier lookup, but it fills the importer fields.
    ''' </summary>
    Private Sub btnListCompUvoznik_Click(sender As Object, e As EventArgs) Handles btnListCompUvoznik.Click
        Try
            Dim l_Form As New frm_BASE_CompanyList(1, True, False)

            If l_Form.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If l_Form.CHOSED_COMPANY_ID > 0 Then
                    m_Artical.UVOZNIK = l_Form.CHOSED_COMPANY_NAME
                    lblUvoznik.Text = l_Form.CHOSED_COMPANY_NAME

                    m_Artical.UVOZNIK_ID = l_Form.CHOSED_COMPANY_ID
                End If
            End If

            l_Form.Dispose()

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same selection flow, filling the producer fields.
    ''' </summary>
    Private Sub btnListCompProiz_Click(sender As Object, e As EventArgs) Handles btnListCompProiz.Click
        Try
            Dim l_Form As New frm_BASE_CompanyList(1, True, False)

            If l_Form.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If l_Form.CHOSED_COMPANY_ID > 0 Then
                    m_Artical.PROIZVODJAC = l_Form.CHOSED_COMPANY_NAME
                    lblProizvodjac.Text = l_Form.CHOSED_COMPANY_NAME

                    m_Artical.PROIZVODJAC_ID = l_Form.CHOSED_COMPANY_ID
                End If
            End If

            l_Form.Dispose()

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the text of the control that opened the context menu to the clipboard. Failures are
    ''' ignored.
    ''' </summary>
    Private Sub KopirajToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KopirajToolStripMenuItem2.Click
        Try
            Dim tsmi As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
            Dim cms As ContextMenuStrip = CType(tsmi.Owner, ContextMenuStrip)
            Clipboard.SetDataObject(cms.SourceControl.Text, False)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' In mode 2 nothing is cleared. Otherwise the reference behind the label the menu opened on is
    ''' set to ID 0 and the label is emptied.
    ''' </summary>
    Private Sub PonistiToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CancelToolStripMenuItem.Click
        If m_mode = 2 Then Exit Sub
        Dim tsmi As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
        Dim cms As ContextMenuStrip = CType(tsmi.Owner, ContextMenuStrip)
        If cms.SourceControl.Equals(lblDobavljac) Then
            m_Artical.DOBAVLJAC_ID = 0
            lblDobavljac.Text = ""
        ElseIf cms.SourceControl.Equals(lblUvoznik) Then
            m_Artical.UVOZNIK_ID = 0
            lblUvoznik.Text = ""
        ElseIf cms.SourceControl.Equals(lblProizvodjac) Then
            m_Artical.PROIZVODJAC_ID = 0
            lblProizvodjac.Text = ""
        ElseIf cms.SourceControl.Equals(lblGrupa) Then
            m_Artical.GROUP_ID = 0
            lblGrupa.Text = ""
        ElseIf cms.SourceControl.Equals(lblNormativ) Then
            m_Artical.NORMATIV_ID = 0
            lblNormativ.Text = ""
        ElseIf cms.SourceControl.Equals(lblKonto) Then
            m_Artical.KONTO_ID = 0
            lblKonto.Text = ""
        ElseIf cms.SourceControl.Equals(lblValuta) Then
            m_Artical.ART_VAL_ID = 0
            lblValuta.Text = ""
            nePriceValuta.Value = 0
        End If

    End Sub
End Class
