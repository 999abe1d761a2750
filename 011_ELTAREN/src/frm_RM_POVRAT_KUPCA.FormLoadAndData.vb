' Backs a customer-return document form: it asks for confirmation on close, styles the panels and
' labels on load, puts the cursor in the items grid's add row, and fills the item and
' dependent-cost tables either from a stored RM_Document or from a FIN_Bill's articles. The
' methods share m_DODUMENT, m_mode and the m_ds_Stavke and m_ds_ZavisniTroskovi tables. LoadData
' switches the form to mode 2, which also makes closing skip the prompt. Both loaders fill the
' tables first and only then call Recalculate_Document_Data and grdStavke.UpdateData.
Imports Infragistics.Win
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinGrid
Imports DRATATO

Partial Public Class frm_RM_POVRAT_KUPCA
    Inherits System.Windows.Forms.Form

#Region "GLOBALES"

#End Region

#Region "Controls EVENTS"

    ''' <summary>
    ''' Mode 2 closes without asking. In any other mode, OK lets the form close and Cancel sets
    ''' e.Cancel so the form stays open.
    ''' </summary>
    Private Sub MyFormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If (m_mode = 2) Then
        Else
            Dim result As DialogResult = MessageBox.Show(mod_Language.SetControlStatic("Izlaz bez snimanja promjena?", "MESSAGE_EXIT_WITHOUT_SAVING", False), "Info", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
            If (result = DialogResult.OK) Then
            Else
                e.Cancel = True
            End If
        End If
    End Sub

    Private Sub uctrlAccount_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Static strings are applied before the styling calls below.
        LoadStaticStrings()

        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground
        pan3.BackColor = Var_Color_PanelBackground
        pan4.BackColor = Var_Color_PanelBackground
        Me.BackColor = Var_Color_FormBackground

        mod_GUI.SET_GUI_TITLE_MAIN(lblTitle)
        mod_GUI.SET_GUI_TITLE_SMALL(lblTitle1)
        mod_GUI.SET_GUI_TITLE_SMALL(lblTitle2)
        mod_GUI.SET_GUI_TITLE_SMALL(lblTitle3)
        mod_GUI.SET_GUI_TITLE_SMALL(lblTitle4)
        mod_GUI.SET_GUI_TITLE_SMALL(lblTitle5)

        mod_GUI.SET_GUI_LABEL_LINK(lblCompany, False)
        mod_GUI.SET_GUI_LABEL_LINK(lblContact, False)

        mod_GUI.SET_GUI_LABEL_LINK(lblUserCreated, False)
        mod_GUI.SET_GUI_LABEL_VALUE(lblDateCreated, False)


        mod_GUI.SET_GUI_LABEL_VALUE(lblSKLADISTA, False)
        mod_GUI.SET_GUI_LABEL_VALUE(lblDocLabel, False)

        mod_GUI.SET_GUI_LABEL_LINK(lblOtpremnica, False)
        mod_GUI.SET_GUI_LABEL_LINK(lblStornedByDocument, False)
        mod_GUI.SET_GUI_LABEL_LINK(lblSN, False)
        mod_GUI.SET_GUI_LABEL_LINK(lblSO, False)

        ' In modes 1 and 3 the focus step is posted with BeginInvoke, so it runs from the message
        ' queue after this Load handler finishes rather than inside it.
        If (m_mode = 1 Or m_mode = 3) Then
            'kad je novi dokument, stavi oznaku moda artikli grid
            grdStavke.BeginInvoke(New MethodInvoker(AddressOf EnterEditModeOnAddRow))
        End If

    End Sub

    ''' <summary>
    ''' Picks the add-row cell to start in. Search index 1 with Show_SIFRA selects CODE. Index 2
    ''' with SHOW_BAR_KOD and an existing ART_BAR_KOD column selects ART_BAR_KOD. Every other
    ''' combination selects NAZIV; for example, index 2 without that column falls back to NAZIV. Any
    ''' exception is swallowed, so the grid may simply stay unfocused.
    ''' </summary>
    Private Sub EnterEditModeOnAddRow()
        Try
            'fokus na grid
            If grdStavke.DisplayLayout.Override.AllowAddNew <> AllowAddNew.No Then
                grdStavke.Focus()
                ' Checked first because looking up a column that the add row lacks would throw
                ' instead of falling back to NAZIV.
                Dim ART_BAR_KOD_EXISTS = grdStavke.Rows.TemplateAddRow.Cells.Exists("ART_BAR_KOD")

                If varConfig_FISKALIZACIJA.MP_ARTIKAL_SEARCH_INDEX = 1 And G_Postavke_LOCAL.Show_SIFRA Then
                    grdStavke.ActiveCell = grdStavke.Rows.TemplateAddRow.Cells("CODE")
                ElseIf varConfig_FISKALIZACIJA.MP_ARTIKAL_SEARCH_INDEX = 2 And G_Postavke_LOCAL.SHOW_BAR_KOD And ART_BAR_KOD_EXISTS Then
                    grdStavke.ActiveCell = grdStavke.Rows.TemplateAddRow.Cells("ART_BAR_KOD")
                Else
                    grdStavke.ActiveCell = grdStavke.Rows.TemplateAddRow.Cells("NAZIV")
                End If

                ' The active cell is put into edit mode, then the grid's Update action runs.
                grdStavke.PerformAction(UltraGridAction.EnterEditMode, False, False) 'enter edit control mode (get focus)
                grdStavke.PerformAction(UltraGridAction.Update, False, False) 'apply 
            End If

        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region "LOAD DATA"

    ''' <summary>
    ''' The ID is stored before the name lookup, so if the lookup throws, the ID stays changed while
    ''' the name and label keep their old values; the error is swallowed silently.
    ''' </summary>
    Public Sub SetSkladiste(ByVal iID As Integer)
        Try
            m_DODUMENT.SKLADISTE_ID = iID
            m_DODUMENT.SKLADISTE_NAME = mod_Functions.GetSkladisteName_BySklad_ID(iID)
            lblSKLADISTA.Text = m_DODUMENT.SKLADISTE_NAME
        Catch ex As Exception
        End Try
    End Sub

    Public Sub LoadStaticStrings()
        Try
            ttInfo.SetToolTip(btnRecalculate_PRICES, "Rekalkulacija nabavnih cijena")

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Order matters here: controls are cleared and mode 2 is set before the new document replaces
    ''' m_DODUMENT. Each source item row is then copied into m_ds_Stavke with its derived price
    ''' fields.
    ''' </summary>
    Public Sub LoadData(ByVal myDoc As RM_Document)
        Try
            ClearControls()
            SetMode(2)
            m_ds_Stavke.Rows.Clear()

            m_DODUMENT = myDoc

            lblTitle.Text = "Povrat kupca broj:" & m_DODUMENT.DOC_ZAGLAVLJE_LABEL
            Me.Text = "ID = " & m_DODUMENT.DOC_ZAGLAVLJE_ID.ToString

            dtDateDocument.Value = m_DODUMENT.DATE_DOCUMENT
            lblSKLADISTA.Text = m_DODUMENT.SKLADISTE_NAME
            lblContact.Text = m_DODUMENT.CONTACT_NAME
            lblCompany.Text = m_DODUMENT.COMPANY_NAME

            lblStornedByDocument.Text = m_DODUMENT.DOC_ZAGLAVLJE_STORNED_BY_LABEL
            lblOtpremnica.Text = m_DODUMENT.DOC_ZAGLAVLJE_STORNED_LABEL

            txtDescription.Text = m_DODUMENT.DESCRIPTION
            lblDocLabel.Text = m_DODUMENT.DOC_ZAGLAVLJE_LABEL
            lblSN.Text = m_DODUMENT.SERVISNI_NALOG_LABEL
            lblSO.Text = m_DODUMENT.SO_LABEL

            ' Overrides the label set a few lines above, so an empty document label shows as "-".
            If (m_DODUMENT.DOC_ZAGLAVLJE_LABEL = "") Then
                lblDocLabel.Text = "-"
            Else
                lblDocLabel.Text = m_DODUMENT.DOC_ZAGLAVLJE_LABEL
            End If
            lblUserCreated.Text = m_DODUMENT.USER_CREATED
            lblDateCreated.Text = DateToString(m_DODUMENT.DATE_CREATED, False)

            If (Not m_DODUMENT.dtStavke Is Nothing) Then

                For i = 0 To m_DODUMENT.dtStavke.Rows.Count - 1 Step 1
                    ' Each row has its own Try, so a row with a missing column or a bad value
                    ' shows a message and is skipped, while rows already added stay in the table.
                    Try
                        Dim myStRow As DataRow = m_ds_Stavke.NewRow()
                        myStRow.Item("ID") = m_DODUMENT.dtStavke.Rows(i).Item("SDS_ID")
                        myStRow.Item("NAZIV") = m_DODUMENT.dtStavke.Rows(i).Item("ART_NAZIV")
                        myStRow.Item("OPIS") = m_DODUMENT.dtStavke.Rows(i).Item("SDS_STAVKA_OPIS")
                        myStRow.Item("ARTIKAL_ID") = m_DODUMENT.dtStavke.Rows(i).Item("SDS_ART_ID")
                        myStRow.Item("CODE") = m_DODUMENT.dtStavke.Rows(i).Item("ART_SIFRA")

                        myStRow.Item("QUANTITY") = m_DODUMENT.dtStavke.Rows(i).Item("SDS_COUNT")
                        myStRow.Item("RABAT") = m_DODUMENT.dtStavke.Rows(i).Item("SDS_DISCOUNT")

                        myStRow.Item("JED_MJERE") = m_DODUMENT.dtStavke.Rows(i).Item("SDS_MJERA")

                        myStRow.Item("PRICE_JED_PRODAJNI") = m_DODUMENT.dtStavke.Rows(i).Item("SDS_PRICE_JED_PRODAJNI")
                        myStRow.Item("PRICE_JED_PRODAJNI_MPC") = m_DODUMENT.dtStavke.Rows(i).Item("SDS_PRICE_JED_PRODAJNI_MPC")

                        myStRow.Item("PRICE") = GetValue(m_DODUMENT.dtStavke.Rows(i), "SDS_PRICE_JED")
                        ' Discounted selling price: a PRICE_JED_PRODAJNI of 100 with RABAT 10
                        ' gives 100 - 1000/100 = 90.
                        myStRow.Item("PRICE_RABAT") = myStRow.Item("PRICE_JED_PRODAJNI") - ((myStRow.Item("PRICE_JED_PRODAJNI") * myStRow.Item("RABAT")) / 100)
                        myStRow.Item("PRICE_ZAV") = GetValue(m_DODUMENT.dtStavke.Rows(i), "SDS_PRICE_JED_ZAVISNI")
                        myStRow.Item("PRICE_TOT") = GetValue(m_DODUMENT.dtStavke.Rows(i), "SDS_PRICE_JED_TOTAL")

                        ' Margin in percent of PRICE_JED_PRODAJNI over PRICE_TOT: 120 over 100
                        ' gives 120/100*100 - 100 = 20.
                        myStRow.Item("MARZA") = (((myStRow.Item("PRICE_JED_PRODAJNI")) / (myStRow.Item("PRICE_TOT"))) * 100) - 100

                        ' TOTAL uses the source unit price SDS_PRICE_JED, while TOTAL_VPC uses the
                        ' selling price net of discount. With a price of 100, quantity 2 and RABAT
                        ' 10, TOTAL_VPC is 100*2*0.9 = 180.
                        myStRow.Item("TOTAL") = myStRow.Item("PRICE") * GetValue(m_DODUMENT.dtStavke.Rows(i), "SDS_COUNT")
                        myStRow.Item("TOTAL_VPC") = myStRow.Item("PRICE_JED_PRODAJNI") * GetValue(m_DODUMENT.dtStavke.Rows(i), "SDS_COUNT") * (1 - (myStRow.Item("RABAT") / 100))

                        Dim PDV As Double = GetValue(m_DODUMENT.dtStavke.Rows(i), "TAX_VALUE")
                        Dim PDV_ID As Integer = GetValue(m_DODUMENT.dtStavke.Rows(i), "SDS_TAX_ID")

                        myStRow.Item("PDV") = PDV
                        myStRow.Item("PDV_ID") = PDV_ID
                        myStRow.Item("DELETED") = False
                        myStRow.Item("DELETE") = "BRIŠI"
                        m_ds_Stavke.Rows.Add(myStRow)
                        ' Called after Rows.Add, so each loaded row ends up with RowState
                        ' Unchanged.
                        myStRow.AcceptChanges()

                    Catch ex As Exception
                        SHOW_EXCEPTION_MESSAGE(ex.Message)
                    End Try
                Next
                Recalculate_Document_Data()
                grdStavke.UpdateData()
            End If

            ' Dependent costs are filled into m_ds_ZavisniTroskovi from the SDZ_ columns, after
            ' the items.
            If (Not m_DODUMENT.dtZavisniTroskovi Is Nothing) Then

                For i = 0 To m_DODUMENT.dtZavisniTroskovi.Rows.Count - 1 Step 1
                    Try
                        ' Rows.Add() attaches an empty row first and fills it afterwards, unlike
                        ' the item loop, which builds the row with NewRow and adds it once it is
                        ' complete.
                        Dim myStRow As DataRow = m_ds_ZavisniTroskovi.Rows.Add()
                        myStRow.Item("ID") = GetValue(m_DODUMENT.dtZavisniTroskovi.Rows(i), "SDZ_ID")
                        myStRow.Item("OPIS") = GetValue(m_DODUMENT.dtZavisniTroskovi.Rows(i), "SDZ_OPIS")
                        myStRow.Item("PRICE") = GetValue(m_DODUMENT.dtZavisniTroskovi.Rows(i), "SDZ_PRICE")
                        myStRow.Item("DELETED") = False
                        myStRow.Item("DELETE") = "BRIŠI"
                        myStRow.AcceptChanges()


                    Catch ex As Exception
                        SHOW_EXCEPTION_MESSAGE(ex.Message)
                    End Try
                Next
                ' Runs the recalculation again, now with the dependent costs present. When both
                ' tables exist, the document is recalculated twice.
                Recalculate_Document_Data()
                grdStavke.UpdateData()
            End If


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the items from a bill's articles without calling SetMode and without replacing
    ''' m_DODUMENT, so the description still comes from whatever document is already loaded. The
    ''' date is reset to Now, and the warehouse and company labels are blanked.
    ''' </summary>
    Public Sub Load_Bill_Articles(ByVal oBill As FIN_Bill)
        Try

            ClearControls()
            m_ds_Stavke.Rows.Clear()

            dtDateDocument.Value = Now
            lblSKLADISTA.Text = ""
            lblCompany.Text = ""

            txtDescription.Text = m_DODUMENT.DESCRIPTION

            For i = 0 To oBill.dtArticals.Rows.Count - 1 Step 1
                Try
                    ' Each row gets ID 0 and is never AcceptChanged, so it keeps RowState Added,
                    ' unlike rows loaded by LoadData.
                    Dim myStRow As DataRow = m_ds_Stavke.Rows.Add()
                    myStRow.Item("ID") = 0
                    myStRow.Item("NAZIV") = oBill.dtArticals.Rows(i).Item("ART_NAZIV")
                    myStRow.Item("OPIS") = oBill.dtArticals.Rows(i).Item("BA_ART_OPIS")

                    myStRow.Item("ARTIKAL_ID") = oBill.dtArticals.Rows(i).Item("BA_ART_ID")
                    myStRow.Item("CODE") = oBill.dtArticals.Rows(i).Item("ART_SIFRA")

                    myStRow.Item("QUANTITY") = oBill.dtArticals.Rows(i).Item("BA_COUNT")
                    myStRow.Item("RABAT") = oBill.dtArticals.Rows(i).Item("BA_DISCOUNT")

                    myStRow.Item("JED_MJERE") = oBill.dtArticals.Rows(i).Item("BA_MJERA")
                    myStRow.Item("PRICE_JED_PRODAJNI") = GetValue(oBill.dtArticals.Rows(i), "BA_PRICE")
                    ' Discounted bill price: BA_PRICE 50 with BA_DISCOUNT 20 gives 50 - 50*20/100
                    ' = 40. That value also becomes PRICE_TOT, and TOTAL is 40 times BA_COUNT.
                    myStRow.Item("PRICE_RABAT") = GetValue(oBill.dtArticals.Rows(i), "BA_PRICE") - (GetValue(oBill.dtArticals.Rows(i), "BA_PRICE") * GetValue(oBill.dtArticals.Rows(i), "BA_DISCOUNT") / 100)
                    myStRow.Item("PRICE_TOT") = myStRow.Item("PRICE_RABAT")

                    myStRow.Item("TOTAL") = myStRow.Item("PRICE_RABAT") * GetValue(oBill.dtArticals.Rows(i), "BA_COUNT")
                    myStRow.Item("PDV") = GetValue(oBill.dtArticals.Rows(i), "TAX_VALUE")
                    myStRow.Item("PDV_ID") = GetValue(oBill.dtArticals.Rows(i), "BA_TAX_ID")
                    myStRow.Item("DESCRIPTION_ADDITIONAL") = GetValue(oBill.dtArticals.Rows(i), "BA_ART_OPIS2")
                    myStRow.Item("DELETED") = False
                    myStRow.Item("DELETE") = "BRIŠI"
                Catch ex As Exception
                    SHOW_EXCEPTION_MESSAGE(ex.Message)
                End Try

            Next

            'RECALCULATE DOCUMENT
            Recalculate_Document_Data()
            ' The document is recalculated once, after all bill articles have been copied.
            grdStavke.UpdateData()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

#End Region

End Class
