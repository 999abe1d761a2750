' Runs an article editing form whose numeric price fields are kept consistent with each other.
' SetMode prepares the form for the chosen mode. Where it calls LoadControls, that binds the tax
' combo and puts the default tax rate into d_pdv. When any price editor loses focus,
' PromjeneVrijednostiNumericEditora recalculates the dependent fields from the one just left. It
' uses d_pdv as a percentage, and IS_PP_MARZA chooses between tax on the whole nePriceVPC and tax
' only on the part above neDobavljacVPC. btnSave_Click validates, calls SetData, calls Insert or
' Update on m_Artical according to m_mode, and then reloads the form from it.
Imports DRATATO.mod_Functions
Imports DRATATO.Mod_Main
Imports DRATATO.mod_Global
Imports DRATATO.mod_Global.AutoPDV

Partial Public Class frm_FIN_Article_MARZA
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Article object the form edits; mode 3 replaces it with a new instance, and most
    ''' recalculation branches do nothing while it is Nothing.
    ''' </summary>
    Public m_Artical As FIN_Artical
    ''' <summary>
    ''' Set by SetMode: 3 builds a new article and makes Save call Insert, while any other value
    ''' makes Save call Update.
    ''' </summary>
    Dim m_mode As Integer
    ''' <summary>
    ''' Tax rate used as a percentage in every price formula below (17 means 17%); LoadControls sets
    ''' it only when a default tax ID above zero exists.
    ''' </summary>
    Private d_pdv As Double
    ''' <summary>
    ''' Set True after a save completes without an exception, so code holding the form can tell the
    ''' article was written.
    ''' </summary>
    Public ISChanged As Boolean
    ''' <summary>
    ''' When True, tax is charged only on the amount by which nePriceVPC exceeds neDobavljacVPC, and
    ''' is zero below it; when False, tax is on the whole nePriceVPC.
    ''' </summary>
    Public IS_PP_MARZA As Boolean

    Public Sub LoadControls()
        Try

            ' Loads the shared tax table on first use only.
            If G_TaxGroups Is Nothing Then GetAllTaxes()
            Dim dv As New DataView(G_TaxGroups)
            ' Offers only valid tax groups with zero TAX_PNP_VALUE that are not marked as document
            ' taxes.
            dv.RowFilter = "TAX_IS_VALID=1 AND TAX_PNP_VALUE=0 AND TAX_IS_DOCUMENT=0"
            cmbTAX.DataSource = dv
            cmbTAX.DisplayMember = "TAX_NAME"
            cmbTAX.ValueMember = "TAX_ID"


            cmbArticleType.SelectedIndex = -1

            ' The combo value and d_pdv are set together so the shown tax matches the rate used in
            ' calculations; with a default ID of zero or less neither is touched.
            If (G_Postavke_DB.DEFAULT_TAX_ID > 0) Then
                cmbTAX.Value = G_Postavke_DB.DEFAULT_TAX_ID
                ' Get Tax value
                d_pdv = GetTaxValueByID(G_Postavke_DB.DEFAULT_TAX_ID)
            End If

            cmbState.DataSource = G_acscCountry
            cmbState.AutoCompleteMode = AutoCompleteMode.SuggestAppend

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Mode 3 resets the form for a new article: fresh m_Artical, cleared fields, default type and
    ''' unit, then a rights check that disposes the form unless the user may administer articles or
    ''' is admin. Mode 2 loads lookups and locks the form; mode 1 only unlocks editing and does not
    ''' call LoadControls.
    ''' </summary>
    Public Sub SetMode(ByVal mode As Integer)
        Try
            m_mode = mode
            If m_mode = 3 Then
                m_Artical = New FIN_Artical
                ClearAllTextBoxes()
                LoadControls()
                Me.Text = "Unos artikla"
                cmbArticleType.SelectedIndex = G_Postavke_LOCAL.FIN_ART_DEF_TYPE_INDEX
                txtMjera.Text = G_Postavke_LOCAL.FIN_ART_DEF_JM
                SetGUI_EditMode()
                If G_Korisnik_Logged.USR_CAN_ADMINISTRATE_ARTICALS = False And G_Korisnik_Logged.IsAdmin = False Then
                    MessageBox.Show("Korisnik nema prava za odabranu opciju." + vbNewLine + "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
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
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Selects the first article type entry; any error is ignored.
    ''' </summary>
    Public Sub SetUslugaType()

        Try
            ' ID of "usluga type" is 0
            cmbArticleType.SelectedIndex = 0

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Group IDs of zero or less are ignored; otherwise the group is loaded by ID and its ID and
    ''' name go to the article and the label. m_Artical must already exist, and any error is
    ''' swallowed without a message.
    ''' </summary>
    Public Sub SetArtikalGrupa(iGroupID As Integer)
        Try
            If iGroupID > 0 Then
                Dim grupa As FIN_ArticalGrupa = New FIN_ArticalGrupa(iGroupID)

                m_Artical.GROUP_ID = grupa.ID
                lblGrupa.Text = grupa.NAZIV
            End If

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Chain of values: neDobavljacVPC_Start less neDobavljacRabat percent plus neDobavljacZavisni
    ''' gives neDobavljacVPC; neMarza is the percentage of nePriceVPC over neDobavljacVPC;
    ''' nePriceMPC is nePriceVPC plus tax plus nePovratnaNaknada.
    ''' </summary>
    Private Sub PromjeneVrijednostiNumericEditora(sender As Object, e As EventArgs) Handles nePriceMPC.Leave, nePriceVPC.Leave, _
        nePovratnaNaknada.Leave, neDobavljacZavisni.Leave, neMarza.Leave, neDobavljacRabat.Leave, neDobavljacVPC_Start.Leave

        Try
            ' A Nothing sender means a direct call rather than a Leave event: the starting price
            ' is derived back from neDobavljacVPC, and margin and tax labels are refreshed without
            ' changing either price. Example: neDobavljacVPC 85, neDobavljacZavisni 5,
            ' neDobavljacRabat 20 gives (85-5)/0.8 = 100.
            If sender Is Nothing Then
                neDobavljacVPC_Start.Value = (neDobavljacVPC.Value - neDobavljacZavisni.Value) / ((1 - (neDobavljacRabat.Value / 100)))
                ' A zero cost or zero price shows margin 0 and the whole nePriceVPC as margin
                ' amount instead of dividing.
                If (neDobavljacVPC.Value = 0 Or nePriceVPC.Value = 0) Then
                    lblMarzaIznos.Text = DoubleToString(nePriceVPC.Value)
                    neMarza.Value = 0
                Else

                    neMarza.Value = (nePriceVPC.Value / neDobavljacVPC.Value - 1) * 100
                    lblMarzaIznos.Text = DoubleToString(nePriceVPC.Value - neDobavljacVPC.Value)
                End If

                If IS_PP_MARZA Then
                    If nePriceVPC.Value < neDobavljacVPC.Value Then
                        lblPDV.Text = DoubleToString(0)
                        Return
                    Else
                        lblPDV.Text = DoubleToString((nePriceVPC.Value - neDobavljacVPC.Value) * d_pdv / 100)
                    End If
                Else
                    lblPDV.Text = DoubleToString(
                                                                    (nePriceVPC.Value * d_pdv / 100))
                End If

            ElseIf sender.Equals(nePriceVPC) Then

                ' Forward direction from nePriceVPC; a zero price clears nePriceMPC and the tax
                ' label and stops.
                If nePriceVPC.Value = 0 Then

                    nePriceMPC.Value = 0
                    lblPDV.Text = "0"
                    Return

                Else
                    If neDobavljacVPC.Value = 0 Then
                        lblMarzaIznos.Text = DoubleToString(nePriceVPC.Value)
                        neMarza.Value = 0
                    Else
                        neMarza.Value = (nePriceVPC.Value / neDobavljacVPC.Value - 1) * 100
                        lblMarzaIznos.Text = DoubleToString(nePriceVPC.Value - neDobavljacVPC.Value)
                    End If

                    If IS_PP_MARZA Then
                        If nePriceVPC.Value < neDobavljacVPC.Value Then

                            lblPDV.Text = DoubleToString(0)

                            nePriceMPC.Value = nePriceVPC.Value + nePovratnaNaknada.Value
                            Return
                        Else
                            lblPDV.Text = DoubleToString((nePriceVPC.Value - neDobavljacVPC.Value) * d_pdv / 100)

                            ' Example with neDobavljacVPC 80, nePriceVPC 100, d_pdv 17,
                            ' nePovratnaNaknada 0.5: tax 20*0.17 = 3.4, nePriceMPC = 100 + 3.4 +
                            ' 0.5 = 103.9, neMarza 25.
                            nePriceMPC.Value = nePriceVPC.Value + (nePriceVPC.Value - neDobavljacVPC.Value) * d_pdv / 100 + nePovratnaNaknada.Value
                        End If
                    Else


                        lblPDV.Text = DoubleToString((nePriceVPC.Value * d_pdv) / 100)

                        ' Same inputs with full tax: 100*1.17 + 0.5 = 117.5, tax label 17.
                        nePriceMPC.Value = nePriceVPC.Value * (1.0 + d_pdv / 100) + nePovratnaNaknada.Value
                    End If
                End If

            ElseIf sender.Equals(nePriceMPC) Then

                ' Backward direction: nePriceVPC is solved from nePriceMPC after removing
                ' nePovratnaNaknada, so the forward formula applied again gives the same
                ' nePriceMPC.
                If nePriceMPC.Value = 0 Then

                    lblPDV.Text = "0"
                    nePriceVPC.Value = 0
                    Return

                Else
                    If Not (m_Artical Is Nothing) Then
                        If IS_PP_MARZA Then
                            ' Below cost no tax applies and nePriceVPC takes nePriceMPC as it is.
                            If nePriceMPC.Value < neDobavljacVPC.Value Then
                                lblPDV.Text = DoubleToString(0)
                                nePriceVPC.Value = nePriceMPC.Value
                            Else

                                ' Inverts the margin-tax formula: 103.9 with fee 0.5, cost 80 and
                                ' d_pdv 17 gives 100*23.4/117 + 80 = 100.
                                nePriceVPC.Value = 100 * (nePriceMPC.Value - neDobavljacVPC.Value - nePovratnaNaknada.Value) /
                                    (d_pdv + 100) + neDobavljacVPC.Value

                                lblPDV.Text = DoubleToString(
                                               ((nePriceMPC.Value - neDobavljacVPC.Value - nePovratnaNaknada.Value) * d_pdv) / (d_pdv + 100))
                            End If
                        Else
                            ' Example: 100*(117.5-0.5)/117 = 100, with tax 17.
                            nePriceVPC.Value = (100 * (nePriceMPC.Value - nePovratnaNaknada.Value)) / (d_pdv + 100)

                            lblPDV.Text = DoubleToString(((nePriceMPC.Value - nePovratnaNaknada.Value) * d_pdv) / (d_pdv + 100))

                        End If

                        If (neDobavljacVPC.Value = 0 Or nePriceVPC.Value = 0) Then
                            lblMarzaIznos.Text = DoubleToString(nePriceVPC.Value)
                            neMarza.Value = 0
                        Else


                            neMarza.Value = (nePriceVPC.Value / neDobavljacVPC.Value - 1) * 100
                            lblMarzaIznos.Text = DoubleToString(nePriceVPC.Value - neDobavljacVPC.Value)
                        End If
                    End If
                End If

            ElseIf sender.Equals(neMarza) Then
                ' From neMarza: with zero cost the margin is reset to 0; otherwise nePriceVPC is
                ' cost times (1 + margin%), so 80 at 25% gives 100, and nePriceMPC then follows as
                ' in the nePriceVPC branch.
                If neDobavljacVPC.Value = 0 Then
                    lblMarzaIznos.Text = DoubleToString(nePriceVPC.Value)
                    neMarza.Value = 0
                Else
                    If Not (m_Artical Is Nothing) Then

                        nePriceVPC.Value = neDobavljacVPC.Value * (1 + (neMarza.Value / 100))
                        lblMarzaIznos.Text = DoubleToString(nePriceVPC.Value - neDobavljacVPC.Value)

                        If IS_PP_MARZA Then
                            If nePriceVPC.Value < neDobavljacVPC.Value Then
                                lblPDV.Text = DoubleToString(0)
                                nePriceMPC.Value = nePriceVPC.Value + nePovratnaNaknada.Value
                                Return
                            Else

                                lblPDV.Text = DoubleToString(
                                                                                (nePriceVPC.Value - neDobavljacVPC.Value) * d_pdv / 100)
                                nePriceMPC.Value = nePriceVPC.Value + (nePriceVPC.Value - neDobavljacVPC.Value) * d_pdv / 100 + nePovratnaNaknada.Value
                            End If
                        Else
                            nePriceMPC.Value = (nePriceVPC.Value) * (1.0 + d_pdv / 100) + nePovratnaNaknada.Value

                            lblPDV.Text = DoubleToString(
                                                            (nePriceVPC.Value * d_pdv) / 100)
                        End If

                    End If
                End If
            ElseIf sender.Equals(neDobavljacVPC_Start) Then
                ' From neDobavljacVPC_Start: zero clears cost and margin; otherwise the cost is
                ' rebuilt, so 100 less 20% plus 5 gives 85.
                If neDobavljacVPC_Start.Value = 0 Then
                    neDobavljacVPC.Value = 0
                    neMarza.Value = 0
                    lblMarzaIznos.Text = DoubleToString(nePriceVPC.Value)
                Else
                    If Not (m_Artical Is Nothing) Then

                        neDobavljacVPC.Value = (neDobavljacVPC_Start.Value * (1 - neDobavljacRabat.Value / 100)) + neDobavljacZavisni.Value
                        neMarza.Value = (nePriceVPC.Value / neDobavljacVPC.Value - 1) * 100
                        lblMarzaIznos.Text = DoubleToString(nePriceVPC.Value - neDobavljacVPC.Value)

                        ' With margin tax, nePriceMPC is held fixed and nePriceVPC and margin are
                        ' solved back from it; without margin tax only the margin and its amount
                        ' change and both prices stay.
                        If IS_PP_MARZA Then
                            If nePriceMPC.Value < neDobavljacVPC.Value Then

                                lblPDV.Text = DoubleToString(0)

                                nePriceVPC.Value = nePriceMPC.Value
                                Return
                            Else
                                nePriceVPC.Value = 100 * (nePriceMPC.Value - neDobavljacVPC.Value - nePovratnaNaknada.Value) /
                                    (d_pdv + 100) + neDobavljacVPC.Value

                                lblPDV.Text = DoubleToString((nePriceMPC.Value - neDobavljacVPC.Value - nePovratnaNaknada.Value) * d_pdv /
                                    (d_pdv + 100))
                                neMarza.Value = (nePriceVPC.Value / neDobavljacVPC.Value - 1) * 100
                                lblMarzaIznos.Text = DoubleToString(nePriceVPC.Value - neDobavljacVPC.Value)
                            End If
                        End If

                    End If
                End If
            ElseIf sender.Equals(neDobavljacRabat) Or (sender.Equals(neDobavljacZavisni)) Then
                ' Same cost rebuild for neDobavljacRabat or neDobavljacZavisni, but the branch
                ' compares nePriceVPC: below cost nePriceMPC is rebuilt from nePriceVPC, otherwise
                ' nePriceVPC is solved back from the held nePriceMPC.
                If neDobavljacVPC_Start.Value = 0 Then
                    neDobavljacVPC.Value = 0
                    neMarza.Value = 0
                    lblMarzaIznos.Text = DoubleToString(nePriceVPC.Value)
                Else
                    If Not (m_Artical Is Nothing) Then

                        neDobavljacVPC.Value = (neDobavljacVPC_Start.Value * (1 - neDobavljacRabat.Value / 100)) + neDobavljacZavisni.Value
                        neMarza.Value = (nePriceVPC.Value / neDobavljacVPC.Value - 1) * 100
                        lblMarzaIznos.Text = DoubleToString(nePriceVPC.Value - neDobavljacVPC.Value)

                        If IS_PP_MARZA Then
                            If nePriceVPC.Value < neDobavljacVPC.Value Then
                                lblPDV.Text = DoubleToString(0)
                                nePriceMPC.Value = nePriceVPC.Value + nePovratnaNaknada.Value
                                neMarza.Value = (nePriceVPC.Value / neDobavljacVPC.Value - 1) * 100
                            Else

                                nePriceVPC.Value = 100 * (nePriceMPC.Value - neDobavljacVPC.Value - nePovratnaNaknada.Value) /
                             (d_pdv + 100) + neDobavljacVPC.Value

                                lblPDV.Text = DoubleToString(
                                    (nePriceMPC.Value - neDobavljacVPC.Value - nePovratnaNaknada.Value) * d_pdv /
                                    (d_pdv + 100))
                                neMarza.Value = (nePriceVPC.Value / neDobavljacVPC.Value - 1) * 100
                                lblMarzaIznos.Text = DoubleToString((nePriceVPC.Value - neDobavljacVPC.Value))

                            End If
                        Else
                            neMarza.Value = (nePriceVPC.Value / neDobavljacVPC.Value - 1) * 100
                            lblMarzaIznos.Text = DoubleToString((nePriceVPC.Value - neDobavljacVPC.Value))

                        End If
                    End If
                End If

            ElseIf sender.Equals(nePovratnaNaknada) Then
                ' Only nePriceMPC changes for a new nePovratnaNaknada; nePriceVPC and margin stay,
                ' and the fee is added after tax, so it is never taxed.
                If Not (m_Artical Is Nothing) Then

                    If IS_PP_MARZA Then
                        If nePriceVPC.Value < neDobavljacVPC.Value Then
                            lblPDV.Text = DoubleToString(0)

                            nePriceMPC.Value = nePriceVPC.Value + nePovratnaNaknada.Value
                        Else
                            lblPDV.Text = DoubleToString(
                                           (nePriceVPC.Value - neDobavljacVPC.Value) * d_pdv / 100)

                            nePriceMPC.Value = nePriceVPC.Value + (nePriceVPC.Value - neDobavljacVPC.Value) * d_pdv / 100 + nePovratnaNaknada.Value
                        End If
                    Else
                        nePriceMPC.Value = (nePriceVPC.Value * (1.0 + d_pdv / 100.0)) + nePovratnaNaknada.Value

                    End If
                End If
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Reloads through a new FIN_Artical built from the current ArticleID, so m_Artical must be
    ''' set.
    ''' </summary>
    Public Sub RefreshData()
        Try
            LoadData(New FIN_Artical(m_Artical.ArticleID))

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try

            ' When ValidateFields returns False nothing is saved and ISChanged keeps its value.
            If ValidateFields() Then

                SetData()

                ' If Insert or Update throws, the catch skips setting ISChanged and the reload.
                If m_mode = 3 Then
                    m_Artical.Insert()
                Else
                    m_Artical.Update()
                End If

                ' Refresh the display 
                ISChanged = True
                ' Reloads the form from m_Artical after the save.
                LoadData(m_Artical)

            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

End Class
