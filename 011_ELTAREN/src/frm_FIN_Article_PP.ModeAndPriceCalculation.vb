' The form lets a user enter, view and edit one article record, and keeps its price fields
' consistent with each other. SetMode switches between mode 3 (new article), 2 (read-only) and 1
' (edit), and btnSave and btnCancel branch on the same m_mode value. The shared m_Artical, m_dPDV
' and m_dPNP feed the price handler, which recalculates dependent fields from whichever editor
' lost focus and always ends by refreshing the PP fields. Other buttons open lookup dialogs that
' write the chosen group or supplier back into m_Artical, or open stock and card reports filtered
' by this article.
Imports DRATATO
Imports DRATATO.mod_Functions
Imports DRATATO.mod_Global
Imports DRATATO.mod_Language

Partial Public Class frm_FIN_Article_PP
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Mode 3 builds a fresh FIN_Artical, resets the controls and applies the local default article
    ''' type index and unit before the rights check. Mode 2 loads controls and locks them. Mode 1
    ''' only unlocks the GUI and keeps the current m_Artical and control values. Any other value is
    ''' stored in m_mode with no GUI change.
    ''' </summary>
    Public Sub SetMode(ByVal mode As Integer)
        Try

            m_mode = mode
            If m_mode = 3 Then

                m_Artical = New FIN_Artical
                ClearAllTextBoxes()
                LoadControls()

                Me.Text = "Unos artikla"
                SetGUI_EditMode()

                cmbArticleType.SelectedIndex = mod_Global.G_Postavke_LOCAL.FIN_ART_DEF_TYPE_INDEX
                txtMjera.Text = mod_Global.G_Postavke_LOCAL.FIN_ART_DEF_JM

                ' A user with neither the article right nor admin status gets the message, and the
                ' form is disposed. Callers must not keep using the form after SetMode(3) in that
                ' case.
                If Not (G_Korisnik_Logged.USR_CAN_ADMINISTRATE_ARTICALS Or G_Korisnik_Logged.IsAdmin) Then
                    MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.Dispose()
                    Exit Sub
                End If

            ElseIf m_mode = 2 Then
                LoadControls()
                SetGUI_ReadOnlyMode()
            ElseIf m_mode = 1 Then

                SetGUI_EditMode()
            End If

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Selects the first article type entry. Any error, such as an empty combo, is ignored.
    ''' </summary>
    Public Sub SetUslugaType()
        Try
            cmbArticleType.SelectedIndex = 0
        Catch

        End Try
    End Sub

    ''' <summary>
    ''' Only positive IDs are looked up, and the group is loaded by its ID. m_Artical must already
    ''' exist. Any failure is silently ignored, which leaves both the label and GROUP_ID unchanged.
    ''' </summary>
    Public Sub SetArtikalGrupa(ByVal iGroupID As Integer)
        Try
            If iGroupID > 0 Then
                Dim m_Group As FIN_ArticalGrupa = New FIN_ArticalGrupa(iGroupID)
                m_Artical.GROUP_ID = m_Group.ID
                lblGrupa.Text = m_Group.NAZIV
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Runs when a price editor loses focus. The sender decides which field counts as the input,
    ''' and the others are derived from it. The nePriceMPC value equals nePriceVPC * (1 +
    ''' m_dPDV/100), and the margin is the percent by which nePriceVPC exceeds neDobavljacVPC.
    ''' </summary>
    Private Sub PromjeneVrijednostiNumericEditora(ByVal sender As Object, ByVal e As EventArgs) Handles neDobavljacRabat.Leave, neDobavljacZavisni.Leave, nePriceVPC.Leave, neDobavljacVPC_Start.Leave, neMarza.Leave, nePriceMPC.Leave, neDobavljacPorez.Leave
        Try

            ' A Nothing sender means neDobavljacVPC was set directly, so the start price is
            ' back-computed from it. Example: with neDobavljacVPC 95, neDobavljacZavisni 5 and
            ' neDobavljacRabat 10, the start price is (95-5)/0.9 = 100.
            If sender Is Nothing Then
                'IMA PROMJENE NA CIJENI PRIJE POREZA DOBAVLJACA
                neDobavljacVPC_Start.Value = (neDobavljacVPC.Value - neDobavljacZavisni.Value) / (1 - (neDobavljacRabat.Value / 100))
                lblDobavljacMPC.Text = DoubleToString(neDobavljacVPC_Start.Value * (1 + (neDobavljacPorez.Value / 100)))

                ' A zero cost or zero sale price skips the division. The whole sale price is shown
                ' as the margin amount, with a margin of 0.
                If neDobavljacVPC.Value = 0 Or nePriceVPC.Value = 0 Then
                    lblMarzaIznos.Text = DoubleToString(nePriceVPC.Value)
                    neMarza.Value = 0
                Else
                    ' Example: with nePriceVPC 120 and neDobavljacVPC 100, the margin is
                    ' (1.2-1)*100 = 20 and the amount is 20.
                    neMarza.Value = ((nePriceVPC.Value / neDobavljacVPC.Value) - 1) * 100
                    lblMarzaIznos.Text = DoubleToString(nePriceVPC.Value - neDobavljacVPC.Value)
                End If

                ' The tax amount is the pre-tax price times the rate. For example, 120 at 25 gives
                ' 30.
                lblPDV.Text = DoubleToString((nePriceVPC.Value * m_dPDV) / 100)

            ElseIf sender.Equals(nePriceVPC) Then
                'IMA PROMJENE NA CIJENI PRIJE POREZA KUPCA
                If nePriceVPC.Value = 0 Then
                    nePriceMPC.Value = 0
                    lblPDV.Text = "0"
                Else
                    ' Forward from the pre-tax price: 120 at 25 gives a tax of 30 and nePriceMPC
                    ' of 150. The margin is then recomputed against the unchanged supplier cost.
                    lblPDV.Text = DoubleToString((nePriceVPC.Value * m_dPDV) / 100)
                    nePriceMPC.Value = nePriceVPC.Value * (1 + (m_dPDV / 100))

                    If neDobavljacVPC.Value = 0 Then
                        lblMarzaIznos.Text = DoubleToString(nePriceVPC.Value)
                        neMarza.Value = 0
                    Else
                        neMarza.Value = ((nePriceVPC.Value / neDobavljacVPC.Value) - 1) * 100
                        lblMarzaIznos.Text = DoubleToString(nePriceVPC.Value - neDobavljacVPC.Value)
                    End If
                End If

            ElseIf sender.Equals(nePriceMPC) Then
                'IMA PROMJENE NA CIJENI S POREZOM KUPCA
                If nePriceMPC.Value = 0 Then
                    lblPDV.Text = "0"
                    nePriceVPC.Value = 0
                Else

                    If Not m_Artical Is Nothing Then
                        ' Reverse from the gross price: 150 at 25 gives nePriceVPC 150/1.25 = 120
                        ' and tax 120*0.25 = 30. Nothing is derived while m_Artical is Nothing.
                        lblPDV.Text = DoubleToString((nePriceMPC.Value / ((m_dPDV / 100) + 1)) * (m_dPDV / 100))
                        nePriceVPC.Value = nePriceMPC.Value / ((m_dPDV / 100) + 1)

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
                ' Without a supplier cost, an entered margin is reset to 0. A margin can only
                ' drive prices once neDobavljacVPC is non-zero.
                If neDobavljacVPC.Value = 0 Then
                    lblMarzaIznos.Text = DoubleToString(nePriceVPC.Value)
                    neMarza.Value = 0
                Else

                    If Not m_Artical Is Nothing Then
                        ' The margin fixes the sale price. For example, a cost of 100 at 20% gives
                        ' nePriceVPC 120, then the tax and nePriceMPC follow from m_dPDV.
                        nePriceVPC.Value = neDobavljacVPC.Value * (1 + (neMarza.Value / 100))
                        lblPDV.Text = DoubleToString(((nePriceVPC.Value * m_dPDV) / 100))
                        nePriceMPC.Value = nePriceVPC.Value * (1 + (m_dPDV / 100))
                        lblMarzaIznos.Text = DoubleToString(nePriceVPC.Value - neDobavljacVPC.Value)
                    End If

                End If
            ElseIf sender.Equals(neDobavljacVPC_Start) Then

                ' A zero start price clears the supplier net cost and margin. The sale prices are
                ' left as they are.
                If neDobavljacVPC_Start.Value = 0 Then
                    neDobavljacVPC.Value = 0
                    neMarza.Value = 0
                    lblMarzaIznos.Text = DoubleToString(nePriceVPC.Value)
                Else

                    If Not m_Artical Is Nothing Then
                        ' Net cost = start * (1 - discount/100) + dependent costs. For example,
                        ' 100, 10% and 5 give 95. The sale price is kept, and the margin is
                        ' recomputed against the new cost.
                        neDobavljacVPC.Value = (neDobavljacVPC_Start.Value * (1 - (neDobavljacRabat.Value / 100))) + neDobavljacZavisni.Value
                        lblDobavljacMPC.Text = DoubleToString(neDobavljacVPC_Start.Value * (1 + (neDobavljacPorez.Value / 100)))

                        neMarza.Value = ((nePriceVPC.Value / neDobavljacVPC.Value) - 1) * 100
                        lblMarzaIznos.Text = DoubleToString(nePriceVPC.Value - neDobavljacVPC.Value)
                    End If

                End If

            ElseIf sender.Equals(neDobavljacRabat) Or sender.Equals(neDobavljacZavisni) Then


                ' Unlike a start price change, a change to the discount or dependent costs keeps
                ' the margin fixed. It then re-derives both sale prices from the new cost.
                If neDobavljacVPC_Start.Value = 0 Then
                    neDobavljacVPC.Value = 0
                    neMarza.Value = 0
                    lblMarzaIznos.Text = DoubleToString(nePriceVPC.Value)

                Else

                    If Not m_Artical Is Nothing Then

                        neDobavljacVPC.Value = (neDobavljacVPC_Start.Value * (1 - (neDobavljacRabat.Value / 100))) + neDobavljacZavisni.Value
                        lblDobavljacMPC.Text = DoubleToString(neDobavljacVPC_Start.Value * (1 + (neDobavljacPorez.Value / 100)))

                        ' Example: a cost of 95 at a 20% margin gives nePriceVPC 114, and at a 25%
                        ' rate it gives nePriceMPC 142.5.
                        nePriceVPC.Value = neDobavljacVPC.Value * (1 + (neMarza.Value / 100))
                        lblPDV.Text = DoubleToString(((nePriceVPC.Value * m_dPDV) / 100))
                        nePriceMPC.Value = nePriceVPC.Value * (1 + (m_dPDV / 100))

                    End If
                End If
            End If
            ' Runs after every branch, including senders no branch matches, so the PP amount and
            ' total always follow the current nePriceMPC.
            CalculatePosebanPorez(Nothing, Nothing)
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Reloads the article from its stored ID and shows it, which drops any unsaved edits in the
    ''' controls.
    ''' </summary>
    Public Sub RefreshData()
        Try
            Dim m_TempArticle As New FIN_Artical(m_Artical.ArticleID)
            LoadData(m_TempArticle)
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Nothing is written unless ValidateFields passes. Mode 3 inserts and every other mode
    ''' updates. If Insert or Update throws, ISChanged stays unset and the form is not reloaded.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.Click
        Try


            If ValidateFields() Then
                SetData()
                If m_mode = 3 Then
                    m_Artical.Insert()
                Else
                    m_Artical.Update()
                End If

                ISChanged = True

                LoadData(m_Artical)
            End If
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Only USR_CAN_ADMINISTRATE_ARTICALS is checked here. Editing is also refused while the
    ''' database year is closed, and only then does the form switch to mode 1.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnEdit.Click


        If Not G_Korisnik_Logged.USR_CAN_ADMINISTRATE_ARTICALS Then
            MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        If G_Postavke_DB.SYS_YEAR_CLOSED = True Then
            Dim odg As DialogResult = MessageBox.Show(modPUB_ADMINISTRATE_DOCUMENT_FORBDEN, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        SetMode(1)
    End Sub

    ''' <summary>
    ''' A new article has nothing stored to return to, so cancelling closes the form. Otherwise the
    ''' saved values are reloaded.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
        If m_mode = 3 Then
            Me.Close()
        Else
            RefreshData()
        End If
    End Sub

    ''' <summary>
    ''' On OK with an active row, the group's AG_NAME and AG_ID are copied into both m_Artical and
    ''' the label. A dialog without a selected row changes nothing.
    ''' </summary>
    Private Sub btnListGroups_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnListGroups.Click


        Try
            Dim GroupList As frm_FIN_ArtikalGrupaLista = New frm_FIN_ArtikalGrupaLista(True)
            Dim ChiosedGroup As DialogResult = GroupList.ShowDialog()

            If ChiosedGroup = Windows.Forms.DialogResult.OK Then
                If Not GroupList.grdItems.ActiveRow Is Nothing Then
                    m_Artical.GROUP = GetValue(GroupList.grdItems.ActiveRow, "AG_NAME")
                    lblGrupa.Text = GetValue(GroupList.grdItems.ActiveRow, "AG_NAME")
                    m_Artical.GROUP_ID = GetValue(GroupList.grdItems.ActiveRow, "AG_ID")
                End If
            End If
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Only a positive chosen company ID is taken as the supplier, and the dialog is disposed after
    ''' reading its result.
    ''' </summary>
    Private Sub btnListComp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnListCompDobav.Click
        Try
            Dim CompanyList As New frm_BASE_CompanyList(1, True, False)
            Dim ChosedCompany As DialogResult = CompanyList.ShowDialog()

            If ChosedCompany = Windows.Forms.DialogResult.OK Then
                If CompanyList.CHOSED_COMPANY_ID > 0 Then
                    m_Artical.DOBAVLJAC = CompanyList.CHOSED_COMPANY_NAME
                    lblDobavljac.Text = CompanyList.CHOSED_COMPANY_NAME
                    m_Artical.DOBAVLJAC_ID = CompanyList.CHOSED_COMPANY_ID
                End If
            End If
            CompanyList.Dispose()

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub lblDobavljac_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try
            If m_Artical.DOBAVLJAC_ID > 0 Then
                ShowCompanyDetail(m_Artical.DOBAVLJAC_ID)
            End If
        Catch

        End Try
    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try
            Dim mi As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
            ' relate the senders owner back to a contextMenu object
            Dim cms As ContextMenuStrip = CType(mi.Owner, ContextMenuStrip)
            ' the sourcecontrol for the contextMenu can now be found
            ' get the text of its relative sourceControl
            Clipboard.SetDataObject(cms.SourceControl.Text, False)
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Checks the licence first. The card filter uses the article's own default warehouse when its
    ''' ID is positive. Otherwise it falls back to the default warehouse from settings.
    ''' </summary>
    Private Sub btnKarticaArtikla_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnKarticaArtikla.Click
        Try

            If Not G_LicenceStruct.IS_Robno_Registered Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim m_filter As New BASE_FILTER
            m_filter.ARTIKL_ID = m_Artical.ArticleID
            m_filter.ARTIKL = m_Artical.NAZIV

            ' The RM settings are loaded on demand before any warehouse lookup needs them.
            If G_RM_POSTAVKE Is Nothing Then
                Load_Postavke_RM()
            End If

            If m_Artical.DEF_SKLADISTE_ID_KARTICA > 0 Then
                m_filter.SKLADISTE_ID = m_Artical.DEF_SKLADISTE_ID_KARTICA
                m_filter.SKLADISTE = GetSkladisteName_BySklad_ID(m_Artical.DEF_SKLADISTE_ID_KARTICA)
            Else
                SetDefaultSkladisteToFilter(m_filter)
            End If

            Dim m_frmKartica As New frm_RM_IZV_KarticaArtikla(m_filter, False)
            m_frmKartica.ShowDialog()
            m_frmKartica.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Checks the same licence. The stock dialog is filtered by the article ID, name and code.
    ''' </summary>
    Private Sub btnSkladište_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSkladište.Click
        Try


            If Not G_LicenceStruct.IS_Robno_Registered Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim m_filter As New BASE_FILTER
            m_filter.ARTIKL_ID = m_Artical.ArticleID
            m_filter.ARTIKL = m_Artical.NAZIV
            m_filter.SIFRA = m_Artical.SIFRA

            Dim m_frmStanje As New frm_RM_ArtikalStanje(False, m_filter)
            m_frmStanje.ShowDialog()
            m_frmStanje.Dispose()

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Skipped until the form handle exists, so no recalculation runs while the form is still being
    ''' built. On a tax change, m_dPDV, IS_PP_MARZA and m_dPNP are refreshed, then the price chain
    ''' reruns.
    ''' </summary>
    Private Sub cmbTAX_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbTAX.ValueChanged
        Try
            If Me.IsHandleCreated Then
                If cmbTAX.SelectedIndex > -1 Then

                    m_dPDV = GetTaxValueByID(cmbTAX.Value)
                    IS_PP_MARZA = IS_TAX_PP_MARZA(cmbTAX.Value)
                    m_dPNP = GetTax_PNP_ValueByID(cmbTAX.Value)

                    ' With the retail licence, the gross price stays fixed and the pre-tax price
                    ' is derived from it: 150 at 10% gives 136.36. Without that licence, the
                    ' pre-tax price stays fixed: 120 at 10% gives 132.
                    If G_LicenceStruct.IS_Maloprodaja_Registered Then
                        PromjeneVrijednostiNumericEditora(nePriceMPC, Nothing)
                    Else
                        PromjeneVrijednostiNumericEditora(nePriceVPC, Nothing)
                    End If

                    SetPosebniPorezMarzaLabel()

                End If
            End If
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub nePriceMPC4_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles nePriceMPC4.ValueChanged

    End Sub

    Private Sub neMarza_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles neMarza.ValueChanged

    End Sub

    ''' <summary>
    ''' Opens the linked document by KALKULACIJA_ID. Any error is ignored.
    ''' </summary>
    Private Sub lblKalkulacija_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lblKalkulacija.Click
        Try
            Show_RM_DocumentDetail(m_Artical.KALKULACIJA_ID)
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' A Nothing sender or a percentage change gives amount = nePriceMPC * percent/100. For
    ''' example, 150 at 10% gives 15 and a total of 165. Errors are swallowed, which leaves the
    ''' fields as they were.
    ''' </summary>
    Private Sub CalculatePosebanPorez(ByVal sender As Object, ByVal e As EventArgs) Handles nePP_PERCENTAGE.Leave, nePP_IZNOS.Leave

        Try

            If sender Is Nothing Then
                nePP_IZNOS.Value = (nePriceMPC.Value * nePP_PERCENTAGE.Value) / 100
                nePP_TOTAL.Value = nePP_IZNOS.Value + nePriceMPC.Value
            Else

                If sender.Equals(nePP_PERCENTAGE) Then
                    nePP_IZNOS.Value = (nePriceMPC.Value * nePP_PERCENTAGE.Value) / 100
                    nePP_TOTAL.Value = nePP_IZNOS.Value + nePriceMPC.Value
                ElseIf sender.Equals(nePP_IZNOS) Then
                    If nePriceMPC.Value = 0 Then
                        nePP_PERCENTAGE.Value = 0
                    Else
                        nePP_PERCENTAGE.Value = (nePP_IZNOS.Value / nePriceMPC.Value) * 100
                    End If
                    nePP_TOTAL.Value = nePP_IZNOS.Value + nePriceMPC.Value
                End If

            End If

        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Opens the company detail only when a producer is linked, meaning a positive ID.
    ''' </summary>
    Private Sub lblProizvodjac_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lblProizvodjac.Click
        Try
            If m_Artical.PROIZVODJAC_ID > 0 Then
                ShowCompanyDetail(m_Artical.PROIZVODJAC_ID)
            End If
        Catch

        End Try
    End Sub

    ''' <summary>
    ''' Opens the company detail only for a positive importer ID.
    ''' </summary>
    Private Sub lblUvoznik_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lblUvoznik.Click
        Try
            If m_Artical.UVOZNIK_ID > 0 Then
                ShowCompanyDetail(m_Artical.UVOZNIK_ID)
            End If
        Catch

        End Try
    End Sub

    ''' <summary>
    ''' Opens the company detail only for a positive supplier ID. Failures are ignored.
    ''' </summary>
    Private Sub lblDobavljac_Click_1(ByVal sender As Object, ByVal e As EventArgs) Handles lblDobavljac.Click
        Try
            If m_Artical.DOBAVLJAC_ID > 0 Then
                ShowCompanyDetail(m_Artical.DOBAVLJAC_ID)
            End If
        Catch

        End Try
    End Sub

    ''' <summary>
    ''' Copies the text of the control the context menu was opened on. A sender that is not a menu
    ''' item, or whose owner is not a ContextMenuStrip, ends quietly in the empty Catch.
    ''' </summary>
    Private Sub KopirajToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles KopirajToolStripMenuItem2.Click
        Try

            Dim mi As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
            Dim cms As ContextMenuStrip = CType(mi.Owner, ContextMenuStrip)
            Clipboard.SetDataObject(cms.SourceControl.Text, False)

        Catch
        End Try
    End Sub

End Class
