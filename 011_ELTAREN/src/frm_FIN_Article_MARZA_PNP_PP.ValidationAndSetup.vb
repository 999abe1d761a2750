' Prepares and checks an article-entry form: it fills the tax, article type and country controls
' from shared global data, switches the form between entry, read-only and edit states, and
' validates the fields before saving. SetMode is the entry point, and mode 3 creates a new
' FIN_Artical before LoadControls and local defaults run. ValidateFields reads m_Artical, and
' SetArtikalGrupa writes the chosen group into it, so an article must exist before either is
' called.
Imports DRATATO

Partial Public Class frm_FIN_Article_MARZA_PNP_PP
    Inherits System.Windows.Forms.Form

    Public m_Artical As FIN_Artical

    Dim m_mode As Integer

    ''' <summary>
    ''' Rates of the default tax group; set only when a positive default tax id exists, otherwise
    ''' they keep their previous values (0 on a fresh form).
    ''' </summary>
    Dim m_dPDV, m_dPNP As Double

    ''' <summary>
    ''' The checks run in a fixed order and stop at the first failure, which focuses that control
    ''' and shows one message; the result is True only when no check fires, and False on any
    ''' exception.
    ''' </summary>
    Public Function ValidateFields() As Boolean
        Try

            Dim bIsOK As Boolean = True
            Dim sMsg As String = ""

            If txtName.Text = "" Then
                sMsg = "Unesite ime artikla!"
                txtName.Focus()
                bIsOK = False
            ElseIf cmbTAX.SelectedIndex = -1 Then
                sMsg = "Odaberite pdv grupu!"
                cmbTAX.Focus()
                bIsOK = False
            ElseIf txtMjera.Text.Trim = "" Then
                sMsg = "Odaberite jedinicu mjere artikla!"
                txtMjera.Focus()
                bIsOK = False
            ElseIf cmbArticleType.SelectedIndex = -1 Then
                sMsg = "Odaberite tip artikla!"
                cmbArticleType.Focus()
                bIsOK = False
            ElseIf Not IsNumeric(nePriceVPC.Value) Then
                sMsg = "Cijena artikla mora biti numerička!"
                nePriceVPC.Focus()
                bIsOK = False
            ElseIf Not IsNumeric(nePriceMPC.Value) Then
                sMsg = "Cijena artikla mora biti numerička!"
                nePriceMPC.Focus()
                bIsOK = False
            ElseIf Not IsNumeric(nePriceMPC.Value) Then
                sMsg = "Cijena artikla mora biti numerička!"
                nePriceMPC.Focus()
                bIsOK = False
            ElseIf Not IsNumeric(nePriceMPC4.Value) Then
                sMsg = "Cijena artikla mora biti numerička!"
                nePriceMPC4.Focus()
                bIsOK = False
            ElseIf nePriceMPC4.Value > nePriceMPC.Value Then
                sMsg = "Cijena artikla s popustom ne može viti veća od početne cijene!"
                nePriceMPC4.Focus()
                bIsOK = False
            ElseIf G_Postavke_DB.FIN_ARTIKLI_GRUPA_OBLIGATORY And m_Artical.GROUP_ID = 0 Then  '' OVAKAV ARTIKL MORA BITI GRUPI
                sMsg = "Unesite grupu artikla!"
                btnListGroups.Focus()
                bIsOK = False
            ElseIf txtSifraKPD.Text.Trim <> "" Then
                If IsValidKpd(txtSifraKPD.Text.Trim) = False Then
                    sMsg = "Neispravan format KPD šifre!"
                    txtSifraKPD.Focus()
                    bIsOK = False
                End If
            End If


            'ispis mesage-a ako je došlo do greške
            If bIsOK = False And sMsg <> "" Then
                MessageBox.Show(sMsg, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

            Return bIsOK

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
            Return False
        End Try

    End Function

    Public Sub LoadControls()

        Try

            ' The shared tax table is loaded only on first use.
            If G_TaxGroups Is Nothing Then GetAllTaxes()

            Dim dvt As DataView = New DataView(G_TaxGroups)
            ' Only tax groups that are valid and not document-level are offered.
            dvt.RowFilter = "TAX_IS_VALID=1AND TAX_IS_DOCUMENT=0"

            cmbTAX.DataSource = dvt
            cmbTAX.DisplayMember = "TAX_NAME"
            cmbTAX.ValueMember = "TAX_ID"

            cmbArticleType.SelectedIndex = -1

            If G_Postavke_DB.DEFAULT_TAX_ID > 0 Then
                'PDV
                cmbTAX.Value = G_Postavke_DB.DEFAULT_TAX_ID
                m_dPDV = GetTaxValueByID(G_Postavke_DB.DEFAULT_TAX_ID)

                'PNP
                m_dPNP = GetTax_PNP_ValueByID(G_Postavke_DB.DEFAULT_TAX_ID)
            End If

            cmbState.DataSource = G_acscCountry
            cmbState.AutoCompleteMode = AutoCompleteMode.SuggestAppend

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    Public Sub SetMode(mode As Integer)
        Try

            m_mode = mode

            If m_mode = 3 Then

                'ARTIKL
                m_Artical = New FIN_Artical
                ClearAllTextBoxes()
                LoadControls()

                ' Defaults are applied after LoadControls, which resets the article type selection
                ' to -1.
                cmbArticleType.SelectedIndex = G_Postavke_LOCAL.FIN_ART_DEF_TYPE_INDEX
                txtMjera.Text = G_Postavke_LOCAL.FIN_ART_DEF_JM

                Me.Text = "Unos artikla"
                SetGUI_EditMode()

                ' The rights check runs after the form is filled; a user without rights sees a
                ' message and the form is disposed.
                If G_Korisnik_Logged.USR_CAN_ADMINISTRATE_ARTICALS Or G_Korisnik_Logged.IsAdmin Then

                Else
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
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Selects the first article type; any error is ignored.
    ''' </summary>
    Public Sub SetUslugaType()

        Try

            cmbArticleType.SelectedIndex = 0

        Catch ex As Exception

        End Try
    End Sub

    Public Sub SetArtikalGrupa(iGroupID As Integer)
        Try

            ' Ids of zero or below leave the current group and label unchanged.
            If iGroupID > 0 Then
                Dim artgrupa As FIN_ArticalGrupa = New FIN_ArticalGrupa(iGroupID)
                m_Artical.GROUP_ID = artgrupa.ID
                lblGrupa.Text = artgrupa.NAZIV
            End If

        Catch ex As Exception

        End Try
    End Sub


End Class
