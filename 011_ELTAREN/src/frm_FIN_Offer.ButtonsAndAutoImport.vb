' Handles the offer form's toolbar buttons. Each handler reads or changes the shared m_Offer
' object or the grdStavke grid through a helper dialog, then refreshes the form with Recalculate
' or LoadData where needed. The auto-import handler first records the chosen source in
' m_EXPORT_OPTION. It then fills _dt from a delimited file and passes the rows to
' LoadToMatchTable. Every handler catches exceptions and shows only the message through
' SHOW_EXCEPTION_MESSAGE, so a failure leaves the form open.
Imports DRATATO
Imports DRATATO.Mod_Main
Imports DRATATO.mod_Global
Imports DRATATO.mod_Language
Imports ELTAREN.mod_Functions
Imports DRATATO.mod_IO_Files

Partial Public Class frm_FIN_Offer
    Inherits System.Windows.Forms.Form

    Public ISChanged As Boolean = False
    Private ART_LIST_SHOW_FIRST As Boolean = True

    ''' <summary>
    ''' Holds the table from the latest file import. Each import replaces it before it is passed to
    ''' LoadToMatchTable.
    ''' </summary>
    Private _dt As DataTable
    ''' <summary>
    ''' Option code of the last import the user picked (2, 21, 22 or 23). It is set before that
    ''' import runs, even if the user then cancels the file dialog.
    ''' </summary>
    Private m_EXPORT_OPTION As Integer

    ''' <summary>
    ''' Creates a service order only when the module is licensed and the offer has no bill and no
    ''' order yet. Otherwise it only offers to open the existing document. The bill is checked
    ''' first, so an offer with both IDs shows only the bill prompt.
    ''' </summary>
    Private Sub btnServis_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnServis.Click
        Try
            If (Not DRATATO.mod_Global.G_LicenceStruct.IS_Servis_Registered) Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If m_Offer.BILL_ID > 0 Then
                If MessageBox.Show("Iz ponude je već kreiran račun " + m_Offer.BILL_BROJ + "!" + vbNewLine + "Želite li ga otvoriti?" _
                                               , "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then ShowBillDetail(m_Offer.BILL_ID)
                Exit Sub
            End If

            If m_Offer.SERVICE_NALOG_ID > 0 Then
                If MessageBox.Show("Iz ponude je već kreiran radni nalog " + m_Offer.SERVICE_NALOG_LABEL + "!" + vbNewLine + "Želite li ga otvoriti?" _
                                               , "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then ShowServisniNalogDetail(m_Offer.SERVICE_NALOG_ID)
                Exit Sub
            End If

            ' Only a successful creation re-reads the offer and reloads the form, so the new order
            ' link becomes visible. A False result leaves the form as it was.
            If NewServisniNalog(Nothing, m_Offer, Nothing, 0, Nothing) Then
                m_Offer.Refresh()
                LoadData(m_Offer)
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub
    Private Sub btnDiscount_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDiscount.Click
        Try
            ' A read-only RABAT column means discounts are locked, so the button silently does
            ' nothing.
            If Me.grdStavke.DisplayLayout.Bands(0).Columns.Item("RABAT").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit Then Exit Sub

            Dim dlg As frm_HELP_NUMERIC_orig = New frm_HELP_NUMERIC_orig("Unesite iznos željenog popusta na sve stavke!", 0.00, True, 2, False)
            ' Cancelling the dialog leaves every row unchanged.
            If dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Dim i As Integer

                ' Every row gets the same entered value. Any exception in this handler is
                ' shown as a message.
                For i = 0 To Me.grdStavke.Rows.Count - 1
                    Me.grdStavke.Rows(i).Cells("RABAT").Value = dlg.CHOSED_VALUE
                Next
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub btnPrint_POS_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPrint_POS.Click
        Try

            Dim print As frm_PUBLIC_print_POS = New frm_PUBLIC_print_POS("ISPIS PONUDE", -1.0)

            ' The print dialog gets the offer wrapped in a FIN_REPORT options object. The options
            ' are set before the dialog is shown.
            Dim options As New FIN_REPORT
            options.OFFER = m_Offer
            print.SetPrintOptions(10, options)
            print.ShowDialog()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnListaSkladista_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnListaSkladista.Click
        Try
            Dim f As New frm_RM_SkladisteLista(True, 3)

            If f.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If Not f.grdItems.ActiveRow Is Nothing Then
                    ' The offer and its label change only when a different warehouse is picked.
                    ' Cancelling, having no active row, or re-choosing the current warehouse
                    ' changes nothing.
                    If Not m_Offer.SKLADISTE_ID = GetValue(f.grdItems.ActiveRow, "SKL_ID") Then
                        m_Offer.SKLADISTE = (GetValue(f.grdItems.ActiveRow, "SKL_NAME"))
                        m_Offer.SKLADISTE_ID = (GetValue(f.grdItems.ActiveRow, "SKL_ID"))
                        Me.lblSkladiste.Text = m_Offer.SKLADISTE
                    End If
                End If
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Stores the optional warehouse id, default 0, in m_skl_id after the designer controls are
    ''' created.
    ''' </summary>
    Public Sub New(Optional iSklad_id As Integer = 0)
        InitializeComponent()
        m_skl_id = iSklad_id
    End Sub

    Private Sub btnPP2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPP2.Click
        ' Reuses the btnPP handler, passing Nothing for sender and event args, which that handler
        ' does not read.
        btnPP_Click(Nothing, Nothing)

    End Sub
    Private Sub btnPP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPP.Click

        Try
            ' Hands the current grid data to the dialog through dtImput. Totals are recalculated
            ' only when the dialog returns OK.
            m_Offer.dtImput = m_dtDataSource

            Dim sFName As New frm_FIN_PP_BILL(m_Offer, Me.m_mode)

            If sFName.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Recalculate()
            End If

            ' Keeps the note in step with PP_IZNOS. A positive amount appends G_PP_Description
            ' once, and an amount of zero or less removes it. The presence check reads the
            ' textbox, not DESCRIPTION. Example: DESCRIPTION "" and PP_IZNOS 50 gives vbNewLine +
            ' G_PP_Description, and Trim strips the leading newline.
            If Me.txtNapomena.Text.IndexOf(G_PP_Description) = -1 And m_Offer.PP_IZNOS > 0.0 Then
                m_Offer.DESCRIPTION = m_Offer.DESCRIPTION + vbNewLine + G_PP_Description
                m_Offer.DESCRIPTION = m_Offer.DESCRIPTION.Trim
                Me.txtNapomena.Text = m_Offer.DESCRIPTION
            ElseIf m_Offer.PP_IZNOS <= 0.0 Then
                m_Offer.DESCRIPTION = m_Offer.DESCRIPTION.Replace(G_PP_Description, "")
                m_Offer.DESCRIPTION = m_Offer.DESCRIPTION.Trim
                Me.txtNapomena.Text = m_Offer.DESCRIPTION
            End If

            sFName.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    Private Sub btnRUC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRUC.Click

        Try
            Dim fWithRabatEnabled As Boolean
            ' Tells the margin dialog whether discounts are editable, based on the RABAT column's
            ' activation.
            If Me.grdStavke.DisplayLayout.Bands(0).Columns.Item("RABAT").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit Then
                fWithRabatEnabled = False
            Else
                fWithRabatEnabled = True
            End If

            m_Offer.DATE_DOCUMENT = dtOfferDate.Value
            m_Offer.dtImput = m_dtDataSource

            ' A picker left at Date.MinValue is replaced with the current time, so the dialog gets
            ' a real document date.
            If m_Offer.DATE_DOCUMENT.Equals(Date.MinValue) Then m_Offer.DATE_DOCUMENT = Now

            Dim s As New frm_FIN_RUC(m_Offer, fWithRabatEnabled)

            s.ShowDialog()

            s.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnAutoImport_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAutoImport.Click
        Try
            ' In mode 2 the import button does nothing.
            If m_mode = 2 Then Exit Sub

            Dim fOK As Boolean
            Dim fMess As String
            fOK = True : fMess = ""



            If Not fOK And fMess <> "" Then
                MessageBox.Show(fMess, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

                SendKeys.Send("{ENTER}")
                Exit Sub
            End If

            ' The external database list is loaded on first use. If loading fails, its error is
            ' shown and the import stops. Option 23 later depends on this list having rows.
            If G_APP_BAZE Is Nothing Then
                Dim fd As New DRATATO.frm_BASE_DB_Get : fd.SetAction(330, Nothing)
                fd.ShowDialog()

                If Not fd.isOK Then
                    MessageBox.Show(fd.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    fd.Dispose()
                    Exit Sub
                End If

                fd.Dispose()
            End If


            ' The Using block disposes the chooser on every Exit Sub path. Option 22 is offered
            ' only when the offer is linked to a service order, and option 23 only when external
            ' databases exist.
            Using fChose As New frm_BASE_ChoseFORM(True)
            fChose.ADD_OPTION(2, "Uvoz artikala iz produx datoteke (externa ponuda, primka ili izdatnica)", 0)
            fChose.ADD_OPTION(21, "Uvoz artikala iz liste za uvoz artikala csv file ( ; delimiter)", 0)

            If m_Offer.SERVICE_NALOG_ID > 0 Then fChose.ADD_OPTION(22, "Ponovni uvoz stavki iz naloga - postojeće stavke se brišu", 0)

            If G_APP_BAZE.Rows.Count > 0 Then
                fChose.ADD_OPTION(23, "Uvoz eksterne ponude", 0)
            End If

            fChose.ADD_OPTION(3, "Odustani", 0)

            If fChose.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If fChose.OptionChosed = 21 Then
                    m_EXPORT_OPTION = 21

                    ' A closed year blocks only the CSV import. The other sources do not check it.
                    If G_Postavke_DB.SYS_YEAR_CLOSED Then
                        MessageBox.Show(modPUB_ADMINISTRATE_DOCUMENT_FORBDEN, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If

                    Dim openFileDialog1 As System.Windows.Forms.OpenFileDialog = New OpenFileDialog()

                    openFileDialog1.Filter = "csv File(*.csv)|*.csv|All files (*.*)|*.*"
                    openFileDialog1.FilterIndex = 1
                    openFileDialog1.RestoreDirectory = True

                    If openFileDialog1.ShowDialog() = DialogResult.OK Then
                    Else
                        Exit Sub
                    End If


                    Dim fCmd As String
                    Dim fPath As String


                    fCmd = ""

                    fPath = (openFileDialog1.FileName)


                    ' Reads the file with a header row, ";" as separator and code page 1250. Rows
                    ' are added only if the file has any. They are then recalculated and committed
                    ' to the grid.
                    _dt = (mod_IO_Files.OpenDelimitedFile(fPath, True, ";", 1250))


                    If _dt.Rows.Count > 0 Then

                        LoadToMatchTable(_dt, False)

                        Recalculate()

                        Me.grdStavke.Focus()
                        Me.grdStavke.UpdateData()

                    End If

                ElseIf fChose.OptionChosed = 2 Then
                    m_EXPORT_OPTION = 2

                    Dim openFileDialog1 As System.Windows.Forms.OpenFileDialog = New OpenFileDialog()

                    openFileDialog1.Filter = "px File(*.px)|*.px"
                    openFileDialog1.FilterIndex = 1
                    openFileDialog1.RestoreDirectory = True

                    If openFileDialog1.ShowDialog() = DialogResult.OK Then
                    Else
                        Exit Sub
                    End If

                    Dim fCmd As String
                    Dim fPath As String

                    fCmd = ""

                    fPath = (openFileDialog1.FileName)


                    _dt = (mod_IO_Files.OpenDelimitedFile(fPath, True, ";", 1250))

                    ' The first row of the file must carry the same base currency ISO code as the
                    ' program settings, otherwise nothing is loaded. Unlike the CSV path, this
                    ' path does not call Recalculate afterwards.
                    If Not GetStringValue(_dt.Rows(0), "BASE_VALUTA_ISO") = G_Postavke_DB.BASE_VALUTA_ISO Then
                        MessageBox.Show("Ne podudara se valuta exporta i programa!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If

                    LoadToMatchTable(_dt, True)

                ElseIf fChose.OptionChosed = 23 Then
                    m_EXPORT_OPTION = 23

                    ' First the user picks an external database. Its CHOSED_OPIS then selects
                    ' which documents the second list shows and which database DAL_DB_SKLADISTA
                    ' reads.
                    Dim f As New DRATATO.frm_ITEM_LIST(True, 13, False, 600, 0, 0, False)

                    If f.ShowDialog() = DialogResult.OK Then
                        Dim fOptId As String
                        fOptId = f.CHOSED_OPIS

                        ' The document list is sized to 80% of the form's width.
                        Dim f1 As New frm_ITEM_LIST_FIND(True, 57, False, CInt(Me.Width * 0.8), 0, fOptId)
                        If f1.ShowDialog() = DialogResult.OK Then
                            Dim fFilter As New BASE_FILTER
                            fFilter.ID = f1.CHOSED_ID

                            Dim fDB As New DAL_DB_SKLADISTA(fOptId)

                            Dim dt As DataTable = fDB.EXPORT_TELRAVO_OFFER_By_Filter(fFilter)

                            ' Exports the chosen offer into a temporary .px file named after the
                            ' document plus a timestamp. The file is then read back through the
                            ' same loader as option 2, but without the currency check.
                            Dim fPath As String = System.IO.Path.GetTempPath + "Ponuda_" + f1.CHOSED_NAME + "_Export_" + Now.ToString("dd_MM_yyyy_HH_mm_ss") + ".px"

                            Export_Offer_ToTelravoDocument(fPath, dt)

                            _dt = OpenDelimitedFile(fPath, True, ";", 1250)
                            LoadToMatchTable(_dt, True)

                        End If

                        f1.Dispose()

                    End If

                    f.Dispose()

                ElseIf fChose.OptionChosed = 22 Then
                    m_EXPORT_OPTION = 22

                    ' Reloads the articles from the linked service order. The option text tells
                    ' the user that the existing rows are deleted.
                    LoadServisniNalogArticles(New SER_Nalog(m_Offer.SERVICE_NALOG_ID), False)


                ElseIf fChose.OptionChosed = 3 Then
                    Exit Sub
                End If
            End If
            End Using
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
End Class
