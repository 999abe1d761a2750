' Styles and localizes the service order form, confirms exit, clears its date fields, and adds
' articles chosen in the article list as item rows of grdStavke. On load the form takes its colors
' from the global palette, and when m_mode is 1 it queues EnterEditModeOnAddRow through
' BeginInvoke so the add-row edit starts after loading ends. AddArticle loads a FIN_Artical by ID,
' adds a top-level row, fills it through SetRow and commits it with UpdateData. m_mode also
' decides closing: at 2 the form closes without a prompt.
Imports Infragistics.Win
Imports DRATATO
Imports DRATATO.mod_Language

Partial Public Class frm_SER_ServisniNalog_BASE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs when the article list raises ArticleChosed. Each choice adds exactly one new item row
    ''' carrying the chosen count. Any exception stops the remaining steps and is shown in a message.
    ''' </summary>
    Public Sub AddArticle(iID As Integer, dCount As Double) Handles m_FRM_LIST_ARTICALS.ArticleChosed
        Try
            ' The article is loaded before any grid change, so if this constructor throws, the
            ' grid is left untouched and the catch shows the message.
            Dim MyArticle As New FIN_Artical(iID)

            grdStavke.PerformAction(CType(20, UltraWinGrid.UltraGridAction))

            ' AddNew on band 0 makes a row in the top-level band, so every chosen article becomes
            ' a top-level item and never a child row.
            Dim MyRow As UltraWinGrid.UltraGridRow = grdStavke.DisplayLayout.Bands(0).AddNew

            ' SetRow fills the new row from the article and the count; dCount is passed on as
            ' given, so a count of 0 or a negative count reaches the row unchanged.
            SetRow(MyRow, MyArticle, dCount)

            ' The flag is set before UpdateData so the row counts as a user edit when the pending
            ' changes are written to the grid's data source.
            grdStavke.Rows.AddRowModifiedByUser = True
            grdStavke.UpdateData()
            grdStavke.Focus()

        Catch ex As Exception
            ' Only ex.Message is shown and the exception is not rethrown, so whoever raised
            ' ArticleChosed sees no failure.
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Sets the six date editors to DBNull so they show no date; any exception is swallowed, so an
    ''' editor that throws leaves the editors after it unchanged.
    ''' </summary>
    Public Sub ClearData()
        Try
            dtDateObavjesti.Value = DBNull.Value
            dtDateFinished.Value = DBNull.Value
            dtDatePickUP.Value = DBNull.Value
            dtDatePrijem.Value = DBNull.Value
            dtPredmetKupnja.Value = DBNull.Value

            dtDateRokIsporuke.Value = DBNull.Value

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Runs for every close request, including Close calls from the form's own code.
    ''' </summary>
    Private Sub MyFormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If m_mode = 2 Then
            Exit Sub
        End If

        ' Any answer other than OK, including closing the box with Esc, sets e.Cancel and keeps
        ' the form open; the message text comes from SetControlStatic under the key
        ' MESSAGE_EXIT_WITHOUT_SAVING.
        If MessageBox.Show(mod_Language.SetControlStatic("Izlaz bez snimanja promjena?", "MESSAGE_EXIT_WITHOUT_SAVING", False), "Info", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.OK Then
            e.Cancel = True
        Else

        End If
    End Sub


    ''' <summary>
    ''' Applies the global colors to panels, titles and the tab control, sets the link and value
    ''' label styles, hides the stock document buttons when the licence flag is off, and in mode 1
    ''' queues the add-row edit.
    ''' </summary>
    Private Sub uctrlAccount_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Application.DoEvents()

        ' Timing markers go to the console as minutes, seconds and ten-thousandths of a second,
        ' for example 07:42.1234 LOAD1.
        Console.WriteLine(Now.ToString("mm:ss.ffff") & " LOAD1 ")

        pan1.BackColor = mod_Global.Var_Color_PanelBackground
        pan2.BackColor = mod_Global.Var_Color_PanelBackground
        pan3.BackColor = mod_Global.Var_Color_PanelBackground
        pan4.BackColor = mod_Global.Var_Color_PanelBackground
        SplitContainer2.Panel2.BackColor = mod_Global.Var_Color_PanelBackground

        Me.BackColor = mod_Global.Var_Color_FormBackground
        SplitContainer2.Panel2.BackColor = mod_Global.Var_Color_PanelBackground

        SplitContainer2.BackColor = mod_Global.Var_Color_TitleBackground
        UltraTabControl2.SelectedTabAppearance.BackColor = mod_Global.Var_Color_TitleBackground
        UltraTabControl2.ActiveTabAppearance.BackColor = mod_Global.Var_Color_TitleBackground
        UltraTabControl2.ActiveTabAppearance.BackColor2 = mod_Global.Var_Color_TitleBackground

        UltraTabControl2.Appearance.BackColor = mod_Global.Var_Color_FormBackground


        lblTitle.BackColor = mod_Global.Var_Color_TitleBackground
        lblTitle.ForeColor = mod_Global.Var_Color_FontColor

        lblTitle1.BackColor = mod_Global.Var_Color_TitleBackground
        lblTitle2.BackColor = mod_Global.Var_Color_TitleBackground
        lblTitle3.BackColor = mod_Global.Var_Color_TitleBackground
        lblTitle4.BackColor = mod_Global.Var_Color_TitleBackground

        lblTitle1.ForeColor = mod_Global.Var_Color_FontColor
        lblTitle2.ForeColor = mod_Global.Var_Color_FontColor
        lblTitle3.ForeColor = mod_Global.Var_Color_FontColor
        lblTitle4.ForeColor = mod_Global.Var_Color_FontColor

        DRATATO.mod_GUI.SET_GUI_LABEL_LINK(lblCompany, False)
        DRATATO.mod_GUI.SET_GUI_LABEL_LINK(lblContact, False)
        DRATATO.mod_GUI.SET_GUI_LABEL_LINK(lblPonuda, False)
        DRATATO.mod_GUI.SET_GUI_LABEL_LINK(lblBill, False)
        DRATATO.mod_GUI.SET_GUI_LABEL_LINK(lblUserAssigned, False)

        DRATATO.mod_GUI.SET_GUI_LABEL_VALUE(lblNalogStatus, False)
        DRATATO.mod_GUI.SET_GUI_LABEL_VALUE(lblNalogType, False)

        DRATATO.mod_GUI.SET_GUI_LABEL_VALUE(lblStatusDate, False)

        Console.WriteLine(Now.ToString("mm:ss.ffff") & " LOAD4 ")
        If (m_mode = 1) Then
            ' BeginInvoke posts the call to the grid's message queue, so it runs only after Load
            ' returns and the form is shown; called directly here it would try to focus a grid
            ' that is not yet visible.
            Me.grdStavke.BeginInvoke(New MethodInvoker(AddressOf EnterEditModeOnAddRow))
        End If

        Console.WriteLine(Now.ToString("mm:ss.ffff") & " LOAD5 ")

        ' The buttons are only hidden here and never shown again, so when IS_Robno_Registered is
        ' true their visibility is whatever they already had.
        If G_LicenceStruct.IS_Robno_Registered = False Then
            Me.btnSkladisniDokumenti.Visible = False
            Me.btnDostavljenoFacturirano.Visible = False
        End If

        DRATATO.mod_GUI.SET_GUI_LABEL_VALUE(lblOrganizationUnit, False)

        UltraTabControl2.SelectedTabAppearance.BackColor = Var_Color_TitleBackground
        UltraTabControl2.Appearance.BackColor = Var_Color_FormBackground

    End Sub


    ''' <summary>
    ''' Puts the template add row into editing on its NAZIV cell; it stops early when the grid
    ''' override forbids adding rows, and any failure is ignored.
    ''' </summary>
    Private Sub EnterEditModeOnAddRow()

        Try
            'This method is invoked on the Add Row
            'Switch Focus to Grid where you have one of your columns selected in the add row

            If grdStavke.DisplayLayout.Override.AllowAddNew = UltraWinGrid.AllowAddNew.No Then
                Exit Sub
            End If

            Me.grdStavke.Focus()

            ' The template add row is the grid's placeholder for new entries; making its NAZIV
            ' cell active decides which cell the two following actions work on.
            Me.grdStavke.ActiveCell = Me.grdStavke.Rows.TemplateAddRow.Cells("NAZIV")
            Me.grdStavke.PerformAction(CType(35, UltraWinGrid.UltraGridAction), False, False)
            Me.grdStavke.PerformAction(CType(24, UltraWinGrid.UltraGridAction), False, False)


        Catch

        End Try

    End Sub


    ''' <summary>
    ''' Fills the labels and the actions button from language keys, sets the button captions from
    ''' shared variables and fixed tooltips, then picks the print button captions and icons from two
    ''' local settings.
    ''' </summary>
    Sub LoadStaticStrings()

        Try

            DRATATO.mod_Language.SetControlStaticText(statFIN_PONUDA, "FIN_PONUDA", True)
            DRATATO.mod_Language.SetControlStaticText(statFIN_RACUN, "FIN_RACUN", True)
            DRATATO.mod_Language.SetControlStaticText(statSER_DATE_BUY, "SER_DATE_BUY", True)
            DRATATO.mod_Language.SetControlStaticText(statSER_DATE_PRIJEM, "SER_DATE_PRIJEM", True)
            DRATATO.mod_Language.SetControlStaticText(statSER_DATE_DELIVERY, "SER_DATE_DELIVERY", True)
            DRATATO.mod_Language.SetControlStaticText(statSER_DATE_END, "SER_DATE_END", True)
            DRATATO.mod_Language.SetControlStaticText(statSER_DATE_NOTIFICATION, "SER_DATE_NOTIFICATION", True)
            DRATATO.mod_Language.SetControlStaticText(statSER_DATUM_STATUSA, "SER_DATUM_STATUSA", True)

            DRATATO.mod_Language.SetControlStaticText(statSER_DODJELJEN, "SER_DODJELJEN", True)
            DRATATO.mod_Language.SetControlStaticText(statSER_LOKACIJA, "SER_LOKACIJA", True)
            DRATATO.mod_Language.SetControlStaticText(statSER_NALOG_STATUS, "SER_NALOG_STATUS", True)
            DRATATO.mod_Language.SetControlStaticText(statSER_NALOG_VRSTA, "SER_NALOG_VRSTA", True)
            DRATATO.mod_Language.SetControlStaticText(statSER_PREDMET, "SER_PREDMET", True)
            DRATATO.mod_Language.SetControlStaticText(statSER_PREDMET_MODEL, "SER_PREDMET_MODEL", True)
            DRATATO.mod_Language.SetControlStaticText(statSER_PRIJEMNI_BROJ, "SER_PRIJEMNI_BROJ", True)
            DRATATO.mod_Language.SetControlStaticText(statBASE_COMPANY, "BASE_COMPANY", True)
            DRATATO.mod_Language.SetControlStaticText(statBASE_Contact, "BASE_CONTACT", True)


            DRATATO.mod_Language.SetControlStaticText(statSER_PRILOZI, "SER_PRILOZI", True)
            DRATATO.mod_Language.SetControlStaticText(statSER_SERIJSKI_BROJ, "SER_SERIJSKI_BROJ", True)
            ' btnRadnje is the only call here passing False as the third argument, unlike the
            ' label calls above.
            DRATATO.mod_Language.SetControlStaticText(Me.btnRadnje, "SER_RADNJE", False)

            Me.btnCancel.Text = var_BASE_BTN_CANCEL
            Me.btnClose.Text = var_BASE_BTN_CLOSE
            Me.btnEdit.Text = var_BASE_BTN_EDIT
            Me.btnSave.Text = var_BASE_BTN_SAVE

            ' These tooltips are fixed text and do not go through the language lookup, unlike the
            ' labels above.
            Me.ttInfo.SetToolTip(Me.btnArticleList, "Lista artikala F3")
            Me.ttInfo.SetToolTip(Me.btnGridSettings, "Postavke vidljivih stupaca stavki")
            Me.ttInfo.SetToolTip(Me.btnEdit, "Izmjena naloga (F6)")
            Me.ttInfo.SetToolTip(Me.btnSave, "Spremanje naloga (F9)")
            Me.ttInfo.SetToolTip(Me.btnClose, "Zatvaranje naloga (Esc)")
            Me.ttInfo.SetToolTip(Me.btnCancel, "Odustajanje od izmjena (Esc)")

            ' NALOG_PRIMKA_A5 picks the paper size named in the captions and
            ' SER_SHOW_PRIMKA_NALOG_BEFORE_PRINT picks the preview icon over the print icon; for
            ' example A5 true with show-before-print false gives the A5 captions with
            ' My.Resources.ispis.
            If mod_Global.G_Postavke_LOCAL.NALOG_PRIMKA_A5 = True Then
                If G_Postavke_LOCAL.SER_SHOW_PRIMKA_NALOG_BEFORE_PRINT = True Then
                    btnPrintPreviewPrimka.Text = "Servisna primka  - A5"
                    btnPrintPreviewServisniNlog.Text = "Radni nalog - A5"
                    btnPrintPreviewServisniNlog.Appearance.Image = My.Resources.DOC_PREVIEW
                    btnPrintPreviewPrimka.Appearance.Image = My.Resources.DOC_PREVIEW
                Else
                    btnPrintPreviewPrimka.Text = "Servisna primka - A5"
                    btnPrintPreviewServisniNlog.Text = "Radni nalog - A5"
                    btnPrintPreviewServisniNlog.Appearance.Image = My.Resources.ispis
                    btnPrintPreviewPrimka.Appearance.Image = My.Resources.ispis
                End If
            Else
                If G_Postavke_LOCAL.SER_SHOW_PRIMKA_NALOG_BEFORE_PRINT = True Then
                    Me.btnPrintPreviewPrimka.Text = "Servisna primka - A4"
                    Me.btnPrintPreviewServisniNlog.Text = "Radni nalog - A4"
                    Me.btnPrintPreviewServisniNlog.Appearance.Image = My.Resources.DOC_PREVIEW
                    Me.btnPrintPreviewPrimka.Appearance.Image = My.Resources.DOC_PREVIEW
                Else
                    btnPrintPreviewPrimka.Text = "Servisna primka - A4"
                    btnPrintPreviewServisniNlog.Text = "Radni nalog - A4"
                    btnPrintPreviewServisniNlog.Appearance.Image = My.Resources.ispis
                    btnPrintPreviewPrimka.Appearance.Image = My.Resources.ispis
                End If

            End If


        Catch ex As Exception
            ' An error stops the remaining steps, so controls after the failing one keep the text
            ' they already had.
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

End Class
