' Keeps an article card's price fields consistent with each other and handles its save, edit,
' cancel, close and group-picking buttons. One Leave handler is shared by seven numeric editors.
' It treats the editor just left as the input and recomputes the fields that depend on it. The
' supplier start price, discount and dependent costs give neDobavljacVPC; neMarza links that to
' nePriceVPC; and m_dPDV, m_dPNP and nePovratnaNaknada link nePriceVPC to nePriceMPC. Saving
' inserts or updates m_Artical according to m_mode, then reloads the card.
Imports System.Windows.Forms
Imports DRATATO.mod_Language
Imports DRATATO.mod_Global
Imports DRATATO.Mod_Main


Partial Public Class frm_FIN_Article_MARZA_PNP_PP
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to True once a save succeeds. Nothing in this file clears it, so the code that opened
    ''' the form can tell the article was written at least once.
    ''' </summary>
    Public ISChanged As Boolean
    ''' <summary>
    ''' When True, the lblPDV amount is taken only on the part of nePriceVPC above neDobavljacVPC,
    ''' m_dPNP is left out of nePriceMPC, and a price below cost gives zero. When False, m_dPDV and
    ''' m_dPNP both apply to the whole nePriceVPC.
    ''' </summary>
    Public IS_PP_MARZA As Boolean


    ''' <summary>
    ''' The sender decides which value is the input, and passing Nothing recomputes the dependent
    ''' fields without changing nePriceVPC or neDobavljacVPC. Values written here do not raise
    ''' Leave, so each branch has to update every dependent field itself. Most branches do nothing
    ''' until m_Artical is set. CalculatePosebanPorez follows every branch, and any exception is
    ''' shown to the user instead of propagating.
    ''' </summary>
    Private Sub PromjeneVrijednostiNumericEditora(ByVal sender As Object, ByVal e As System.EventArgs) Handles nePriceMPC.Leave, nePriceVPC.Leave, nePovratnaNaknada.Leave, neDobavljacZavisni.Leave, neDobavljacRabat.Leave, neDobavljacVPC_Start.Leave, neMarza.Leave

        Try
            If (sender Is Nothing) Then
                ' Back-derives the pre-discount supplier price. With neDobavljacVPC 185,
                ' neDobavljacZavisni 5 and neDobavljacRabat 10, it gives (185 - 5) / 0.9 = 200,
                ' the reverse of the formula in the neDobavljacVPC_Start branch.
                neDobavljacVPC_Start.Value = ((neDobavljacVPC.Value - neDobavljacZavisni.Value) / (1 - (neDobavljacRabat.Value / 100)))

                ' With no supplier cost or no selling price, no percentage can be formed, so the
                ' margin is 0 and the amount label shows the whole nePriceVPC.
                If neDobavljacVPC.Value = 0 Or nePriceVPC.Value = 0 Then
                    lblMarzaIznos.Text = DoubleToString(nePriceVPC.Value)
                    neMarza.Value = 0
                Else
                    ' Margin is a percentage over supplier cost: nePriceVPC 120 against
                    ' neDobavljacVPC 100 gives 20, and lblMarzaIznos shows the difference, 20.
                    neMarza.Value = ((nePriceVPC.Value / neDobavljacVPC.Value) - 1) * 100
                    lblMarzaIznos.Text = DoubleToString(nePriceVPC.Value - neDobavljacVPC.Value)
                End If

                ''' Modul posebni porez
                If IS_PP_MARZA = True Then
                    ' Selling below cost leaves no margin to tax, so the tax amount is zero rather
                    ' than negative.
                    If (nePriceVPC.Value < neDobavljacVPC.Value) Then
                        lblPDV.Text = DoubleToString(0)
                    Else
                        lblPDV.Text = DoubleToString(((nePriceVPC.Value - neDobavljacVPC.Value) * m_dPDV) / 100)
                    End If

                Else
                    lblPDV.Text = DoubleToString((nePriceVPC.Value * m_dPDV) / 100)
                End If

            ElseIf sender.Equals(nePriceVPC) Then
                ' When nePriceVPC is edited, nePriceMPC is carried forward from it. A zero price
                ' clears nePriceMPC and the tax label but leaves the margin fields as they were.
                If (nePriceVPC.Value = 0) Then
                    nePriceMPC.Value = 0
                    lblPDV.Text = "0"
                Else

                    ''' Modul posebni porez

                    If IS_PP_MARZA = True Then

                        If (nePriceVPC.Value < neDobavljacVPC.Value) Then

                            lblPDV.Text = DoubleToString(0)
                            nePriceMPC.Value = nePriceVPC.Value + nePovratnaNaknada.Value
                        Else

                            lblPDV.Text = DoubleToString(((nePriceVPC.Value - neDobavljacVPC.Value) * m_dPDV) / 100)
                            ' Margin-mode example: nePriceVPC 120, neDobavljacVPC 100, m_dPDV 25
                            ' and fee 0.5 give tax 20 * 25 / 100 = 5 and nePriceMPC 120 + 5 + 0.5
                            ' = 125.5.
                            nePriceMPC.Value = (nePriceVPC.Value + ((nePriceVPC.Value - neDobavljacVPC.Value) * m_dPDV) / 100) + nePovratnaNaknada.Value
                        End If


                    Else

                        lblPDV.Text = DoubleToString((nePriceVPC.Value * m_dPDV) / 100)
                        ' m_dPDV and m_dPNP are percentages added together on the full price. With
                        ' nePriceVPC 100, m_dPDV 25, m_dPNP 3 and fee 0.5, nePriceMPC is 100 *
                        ' 1.28 + 0.5 = 128.5, while lblPDV shows only the m_dPDV part, 25.
                        nePriceMPC.Value = (nePriceVPC.Value * (1 + (m_dPDV / 100) + (m_dPNP / 100))) + nePovratnaNaknada.Value


                    End If

                    If neDobavljacVPC.Value = 0 Then
                        lblMarzaIznos.Text = DoubleToString(nePriceVPC.Value)
                        neMarza.Value = 0
                    Else
                        neMarza.Value = ((nePriceVPC.Value / neDobavljacVPC.Value) - 1) * 100
                        lblMarzaIznos.Text = DoubleToString(nePriceVPC.Value - neDobavljacVPC.Value)
                    End If

                End If

            ElseIf sender.Equals(nePriceMPC) Then
                ' When nePriceMPC is edited, neDobavljacVPC is first rebuilt from its start price,
                ' discount and dependent costs. nePriceVPC is then solved backwards from
                ' nePriceMPC.
                If (nePriceMPC.Value = 0) Then
                    lblPDV.Text = "0"
                    nePriceVPC.Value = 0
                Else

                    If neDobavljacVPC_Start.Value = 0 Then
                        neDobavljacVPC.Value = 0
                        neMarza.Value = 0
                        lblMarzaIznos.Text = DoubleToString(nePriceVPC.Value)
                    Else
                        neDobavljacVPC.Value = (neDobavljacVPC_Start.Value * (1 - (neDobavljacRabat.Value / 100))) + neDobavljacZavisni.Value
                    End If
                    If Me.m_Artical IsNot Nothing Then


                        If IS_PP_MARZA = True Then

                            ' Here nePriceMPC, fee included, is compared with the supplier cost.
                            ' Below it, the whole nePriceMPC becomes nePriceVPC and the tax is
                            ' zero.
                            If (nePriceMPC.Value < neDobavljacVPC.Value) Then

                                lblPDV.Text = DoubleToString(0)
                                nePriceVPC.Value = nePriceMPC.Value
                            Else

                                ' This inverts the margin-mode forward formula. nePriceMPC 125.5,
                                ' neDobavljacVPC 100, fee 0.5 and m_dPDV 25 give 100 * 25 / 125 +
                                ' 100 = 120 and tax 25 * 25 / 125 = 5, matching the nePriceVPC
                                ' example.
                                nePriceVPC.Value = (((100 * (nePriceMPC.Value - neDobavljacVPC.Value - nePovratnaNaknada.Value)) / (m_dPDV + 100)) + neDobavljacVPC.Value)
                                lblPDV.Text = DoubleToString((((nePriceMPC.Value - neDobavljacVPC.Value - nePovratnaNaknada.Value) * m_dPDV) / (m_dPDV + 100)))

                            End If
                        Else


                            ' This inverts the full-price formula: (128.5 - 0.5) * 100 / 128 = 100
                            ' for nePriceVPC, and lblPDV gets 128 * 25 / 128 = 25.
                            nePriceVPC.Value = ((100 * (nePriceMPC.Value - nePovratnaNaknada.Value)) / (m_dPDV + m_dPNP + 100))
                            lblPDV.Text = DoubleToString(((nePriceMPC.Value - nePovratnaNaknada.Value) * m_dPDV) / (m_dPDV + m_dPNP + 100))

                        End If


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
                ' When neMarza is edited without a supplier cost, a percentage cannot set a price,
                ' so the entry is reset to 0.
                If (neDobavljacVPC.Value = 0) Then
                    lblMarzaIznos.Text = DoubleToString(nePriceVPC.Value)
                    neMarza.Value = 0

                Else


                    If Me.m_Artical IsNot Nothing Then
                        ' A margin of 20 on neDobavljacVPC 100 gives nePriceVPC 120. nePriceMPC is
                        ' then carried forward by the same rules as in the nePriceVPC branch.
                        nePriceVPC.Value = neDobavljacVPC.Value * (1 + (neMarza.Value / 100))
                        lblMarzaIznos.Text = DoubleToString(nePriceVPC.Value - neDobavljacVPC.Value)

                        ''Modul posebni porez

                        If IS_PP_MARZA = True Then

                            If (nePriceVPC.Value < neDobavljacVPC.Value) Then

                                lblPDV.Text = DoubleToString(0)
                                nePriceMPC.Value = nePriceVPC.Value + nePovratnaNaknada.Value
                            Else

                                nePriceMPC.Value = ((nePriceVPC.Value - neDobavljacVPC.Value) * m_dPDV) / 100 + nePriceVPC.Value + nePovratnaNaknada.Value
                                lblPDV.Text = DoubleToString(((nePriceVPC.Value - neDobavljacVPC.Value) * m_dPDV) / 100)
                            End If


                        Else

                            nePriceMPC.Value = (nePriceVPC.Value * (1 + (m_dPDV / 100) + (m_dPNP / 100))) + nePovratnaNaknada.Value
                            lblPDV.Text = DoubleToString((nePriceVPC.Value * m_dPDV) / 100)
                        End If

                    End If
                End If
            ElseIf sender.Equals(neDobavljacVPC_Start) Then
                ' When neDobavljacVPC_Start is edited to zero, the net supplier cost and the
                ' margin are cleared, but both prices stay as they are.
                If (neDobavljacVPC_Start.Value = 0) Then
                    neDobavljacVPC.Value = 0
                    neMarza.Value = 0
                    lblMarzaIznos.Text = DoubleToString(nePriceVPC.Value)
                Else
                    If Me.m_Artical IsNot Nothing Then
                        ' Net supplier cost: a start price of 200 with neDobavljacRabat 10 and
                        ' neDobavljacZavisni 5 gives 200 * 0.9 + 5 = 185.
                        neDobavljacVPC.Value = (neDobavljacVPC_Start.Value * (1 - (neDobavljacRabat.Value / 100))) + neDobavljacZavisni.Value
                        ' The margin is first taken against the unchanged nePriceVPC. Only in
                        ' margin mode is nePriceVPC then re-solved with nePriceMPC held fixed, and
                        ' the margin recomputed afterwards.
                        neMarza.Value = ((nePriceVPC.Value / neDobavljacVPC.Value) - 1) * 100
                        lblMarzaIznos.Text = DoubleToString(nePriceVPC.Value - neDobavljacVPC.Value)

                        ''Modul Posebni porez
                        If IS_PP_MARZA = True Then

                            If (nePriceMPC.Value < neDobavljacVPC.Value) Then

                                lblPDV.Text = DoubleToString(0)
                                nePriceVPC.Value = nePriceMPC.Value
                            Else

                                nePriceVPC.Value = (((100 * (nePriceMPC.Value - neDobavljacVPC.Value - nePovratnaNaknada.Value)) / (m_dPDV + 100)) + neDobavljacVPC.Value)
                                lblPDV.Text = DoubleToString((((nePriceMPC.Value - neDobavljacVPC.Value - nePovratnaNaknada.Value) * m_dPDV) / (m_dPDV + 100)))


                            End If
                            neMarza.Value = ((nePriceVPC.Value / neDobavljacVPC.Value) - 1) * 100
                            lblMarzaIznos.Text = DoubleToString(nePriceVPC.Value - neDobavljacVPC.Value)

                        End If
                    End If
                End If
            ElseIf (sender.Equals(neDobavljacRabat) Or sender.Equals(neDobavljacZavisni)) Then
                ' A change to the discount or the dependent costs uses the same net-cost formula
                ' as the start-price branch.
                If (neDobavljacVPC_Start.Value = 0) Then
                    neDobavljacVPC.Value = 0
                    neMarza.Value = 0
                    lblMarzaIznos.Text = DoubleToString(nePriceVPC.Value)

                Else
                    If Me.m_Artical IsNot Nothing Then
                        neDobavljacVPC.Value = (neDobavljacVPC_Start.Value * (1 - (neDobavljacRabat.Value / 100))) + neDobavljacZavisni.Value
                        neMarza.Value = ((nePriceVPC.Value / neDobavljacVPC.Value) - 1) * 100
                        lblMarzaIznos.Text = DoubleToString(nePriceVPC.Value - neDobavljacVPC.Value)
                        '''''' Posebni porez
                        If IS_PP_MARZA = True Then

                            ' In the below-cost case, nePriceVPC is kept and nePriceMPC becomes
                            ' nePriceVPC plus the fee. Otherwise nePriceMPC is kept and nePriceVPC
                            ' is re-solved, so the comparison decides which price stays fixed.
                            If (nePriceVPC.Value < neDobavljacVPC.Value) Then

                                lblPDV.Text = DoubleToString(0)
                                nePriceMPC.Value = nePriceVPC.Value + nePovratnaNaknada.Value
                                neMarza.Value = ((nePriceVPC.Value / neDobavljacVPC.Value) - 1) * 100
                            Else

                                nePriceVPC.Value = (((100 * (nePriceMPC.Value - neDobavljacVPC.Value - nePovratnaNaknada.Value)) / (m_dPDV + 100)) + neDobavljacVPC.Value)
                                lblPDV.Text = DoubleToString((((nePriceMPC.Value - neDobavljacVPC.Value - nePovratnaNaknada.Value) * m_dPDV) / (m_dPDV + 100)))
                                neMarza.Value = ((nePriceVPC.Value / neDobavljacVPC.Value) - 1) * 100
                                lblMarzaIznos.Text = DoubleToString(nePriceVPC.Value - neDobavljacVPC.Value)

                            End If
                        Else

                            ' Outside margin mode, neither price changes and only the margin
                            ' follows the new supplier cost.
                            neMarza.Value = ((nePriceVPC.Value / neDobavljacVPC.Value) - 1) * 100

                            lblMarzaIznos.Text = DoubleToString(nePriceVPC.Value - neDobavljacVPC.Value)
                        End If

                    End If
                End If
            ElseIf sender.Equals(nePovratnaNaknada) Then
                ' When nePovratnaNaknada is edited, nePriceVPC stays fixed and the fee is added
                ' onto nePriceMPC by the same forward formulas as in the nePriceVPC branch.
                If (Me.m_Artical IsNot Nothing) Then

                    If IS_PP_MARZA = True Then
                        If (nePriceVPC.Value < neDobavljacVPC.Value) Then

                            lblPDV.Text = DoubleToString(0)
                            nePriceMPC.Value = nePriceVPC.Value + nePovratnaNaknada.Value
                        Else

                            lblPDV.Text = DoubleToString(((nePriceVPC.Value - neDobavljacVPC.Value) * m_dPDV) / 100)
                            nePriceMPC.Value = ((nePriceVPC.Value - neDobavljacVPC.Value) * m_dPDV) / 100 + nePriceVPC.Value + nePovratnaNaknada.Value

                        End If


                    Else

                        nePriceMPC.Value = (nePriceVPC.Value * (1 + (m_dPDV / 100) + (m_dPNP / 100))) + nePovratnaNaknada.Value

                    End If
                End If

            End If
            ' Runs after every branch, including the recalculation with sender Nothing, once the
            ' fields above are settled.
            CalculatePosebanPorez(Nothing, Nothing)

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Discards on-screen edits by building a fresh FIN_Artical from the current ArticleID and
    ''' loading it into the form.
    ''' </summary>
    Public Sub RefreshData()
        Try
            Me.LoadData(New FIN_Artical(m_Artical.ArticleID))
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Nothing is written unless ValidateFields passes. SetData runs before the write, and m_mode 3
    ''' selects Insert while any other mode selects Update.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            If Me.ValidateFields() = False Then Exit Sub

            SetData()
            If m_mode = 3 Then
                Me.m_Artical.Insert()
            Else
                m_Artical.Update()
            End If

            ' Flags the change for the caller, and LoadData then redisplays m_Artical after the
            ' write.
            ISChanged = True
            LoadData(Me.m_Artical)



        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        ' There are two guards, and each one shows a message and leaves the form unchanged. The
        ' user needs USR_CAN_ADMINISTRATE_ARTICALS, and the year in G_Postavke_DB must not be
        ' closed; only then does SetMode(1) run.
        If Not G_Korisnik_Logged.USR_CAN_ADMINISTRATE_ARTICALS Then MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbCrLf & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information) : Exit Sub
        If G_Postavke_DB.SYS_YEAR_CLOSED Then MessageBox.Show(modPUB_ADMINISTRATE_DOCUMENT_FORBDEN, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information) : Exit Sub
        SetMode(1)
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' In mode 3, the mode in which saving inserts, the form simply closes. In any other mode
        ' the article is reloaded by ID over the on-screen edits.
        If m_mode = 3 Then
            Me.Close()
        Else
            RefreshData()
        End If
    End Sub

    ''' <summary>Close, offered in the read-only view (SetGUI_ReadOnlyMode), closes the card.</summary>
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Picks a group from frm_FIN_ArtikalGrupaLista, and only an OK result with an active row
    ''' changes anything. The group name and ID go straight onto m_Artical and the name onto
    ''' lblGrupa, with no write to storage here.
    ''' </summary>
    Private Sub btnListGroups_Click(sender As Object, e As EventArgs) Handles btnListGroups.Click
        Try
            Dim frm As New frm_FIN_ArtikalGrupaLista(True)
            If frm.ShowDialog = DialogResult.OK Then
                If frm.grdItems.ActiveRow IsNot Nothing Then
                    m_Artical.GROUP = GetValue(frm.grdItems.ActiveRow, "AG_NAME")
                    lblGrupa.Text = GetValue(frm.grdItems.ActiveRow, "AG_NAME")
                    m_Artical.GROUP_ID = GetValue(frm.grdItems.ActiveRow, "AG_ID")
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


End Class
