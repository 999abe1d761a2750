' Closes the item picker: when the choose button is clicked, values are copied from the grid's
' active row into the form's CHOSED_* fields, and the DialogResult is set to OK. The list kind in
' m_ListaTip decides which columns are read and which CHOSED_* fields get filled. Any field not
' named in the matching branch keeps its earlier value, so callers should read only the fields
' that fit the list they opened. The clear button empties only the search text.
Imports Infragistics.Win.UltraWinGrid
Imports DRATATO

Partial Public Class frm_ITEM_LIST
    Inherits System.Windows.Forms.Form

#Region "Birac"
    ''' <summary>
    ''' Turns the active grid row into results for the caller. If the active row is missing, the
    ''' handler stops early. If m_ListaTip matches no branch, CHOSED_ROWS is still set but the
    ''' dialog stays open, because DialogResult is never assigned.
    ''' </summary>
    Private Sub btnChose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChose.Click
        Try
            ' With no active row the handler exits before anything is stored. The form stays open
            ' and the previous CHOSED_* values stay as they were.
            If Me.grdItems.ActiveRow Is Nothing Then Exit Sub

            'prvo selected rows:
            Me.CHOSED_ROWS = Me.grdItems.Selected.Rows

            If Me.m_ListaTip = ListType.Equipment Then
                ' Equipment writes its key to CHOSED_ID_G instead of CHOSED_ID; the three
                ' EventType branches do the same. A caller for these lists must read CHOSED_ID_G.
                CHOSED_ID_G = GetValue(Me.grdItems.ActiveRow, "EQ_ID")
                CHOSED_NAME = GetValue(Me.grdItems.ActiveRow, "EQ_NAME_ADITIONAL")
                ' On a form shown modally, setting DialogResult to OK hides it and returns OK from
                ' ShowDialog. Each branch does this only after all of its fields are read.
                DialogResult = Windows.Forms.DialogResult.OK
            ElseIf Me.m_ListaTip = ListType.ProcedureType Then
                CHOSED_ID = GetValue(Me.grdItems.ActiveRow, "RT_ID")
                ' Procedure types also return a class key, which is kept apart from the row's own
                ' id.
                CHOSED_CLASS_ID = GetValue(Me.grdItems.ActiveRow, "RT_CLASS_ID")
                CHOSED_NAME = GetValue(Me.grdItems.ActiveRow, "RT_NAZIV")
                DialogResult = Windows.Forms.DialogResult.OK
            ElseIf Me.m_ListaTip = ListType.MovementType Then
                ' The MT_ID and MT_NAZIV column names are used here and again by MaterialType.
                ' Only m_ListaTip tells the two lists apart.
                CHOSED_ID = GetValue(Me.grdItems.ActiveRow, "MT_ID")
                CHOSED_NAME = GetValue(Me.grdItems.ActiveRow, "MT_NAZIV")
                DialogResult = Windows.Forms.DialogResult.OK
            ElseIf Me.m_ListaTip = ListType.BookingState Then
                CHOSED_ID = GetValue(Me.grdItems.ActiveRow, "BS_ID")
                CHOSED_NAME = GetValue(Me.grdItems.ActiveRow, "BS_NAZIV")
                ' Booking states return their default description in CHOSED_OPIS, next to the id
                ' and name.
                CHOSED_OPIS = GetValue(Me.grdItems.ActiveRow, "BS_DEFAULT_DESCRIPTION")
                DialogResult = Windows.Forms.DialogResult.OK
            ElseIf Me.m_ListaTip = ListType.SalesType Then
                CHOSED_ID = GetValue(Me.grdItems.ActiveRow, "SL_ID")
                CHOSED_NAME = GetValue(Me.grdItems.ActiveRow, "SL_NAZIV")
                DialogResult = Windows.Forms.DialogResult.OK
            ElseIf Me.m_ListaTip = ListType.PriceGroup Then
                CHOSED_ID = GetValue(Me.grdItems.ActiveRow, "ZT_ID")
                CHOSED_NAME = GetValue(Me.grdItems.ActiveRow, "ZT_NAZIV")
                ' CHOSED_IZNOS is shared. Price groups, partners, technological know-how and
                ' invoice levels each put their own column in it.
                CHOSED_IZNOS = GetValue(Me.grdItems.ActiveRow, "ZT_IZNOS")
                DialogResult = Windows.Forms.DialogResult.OK
            ElseIf Me.m_ListaTip = ListType.MediaType Then
                CHOSED_ID = GetValue(Me.grdItems.ActiveRow, "MMT_ID")
                CHOSED_NAME = GetValue(Me.grdItems.ActiveRow, "MMT_NAME")
                DialogResult = Windows.Forms.DialogResult.OK
            ElseIf Me.m_ListaTip = ListType.Article Then
                CHOSED_ID = GetValue(Me.grdItems.ActiveRow, "ART_ID")
                CHOSED_NAME = GetValue(Me.grdItems.ActiveRow, "ART_NAZIV")
                DialogResult = Windows.Forms.DialogResult.OK
            ElseIf Me.m_ListaTip = ListType.UnitMeasure Then
                CHOSED_ID = GetValue(Me.grdItems.ActiveRow, "PMG_ID")
                CHOSED_NAME = GetValue(Me.grdItems.ActiveRow, "PMG_NAZIV")
                DialogResult = Windows.Forms.DialogResult.OK
            ElseIf Me.m_ListaTip = ListType.BusinessType Then
                CHOSED_ID = GetValue(Me.grdItems.ActiveRow, "BT_ID")
                CHOSED_NAME = GetValue(Me.grdItems.ActiveRow, "BT_NAME")
                DialogResult = Windows.Forms.DialogResult.OK
            ElseIf Me.m_ListaTip = ListType.OfferType Or Me.m_ListaTip = ListType.InvoicesType Then
                CHOSED_ID = GetValue(Me.grdItems.ActiveRow, "SNR_ID")
                CHOSED_NAME = GetValue(Me.grdItems.ActiveRow, "SNR_NAME")
                DialogResult = Windows.Forms.DialogResult.OK
            ElseIf Me.m_ListaTip = ListType.PriceAggregateLevel Then
                CHOSED_ID = GetValue(Me.grdItems.ActiveRow, "AGM_ID")
                CHOSED_NAME = GetValue(Me.grdItems.ActiveRow, "AGM_NAME")
                DialogResult = Windows.Forms.DialogResult.OK
            ElseIf Me.m_ListaTip = ListType.Partner Then
                ' Partner is the widest branch. It fills the partner, contact, membership, amount
                ' and company fields, all from one row. A missing column here fails the whole
                ' pick.
                CHOSED_ID = GetValue(Me.grdItems.ActiveRow, "MEM_ID")
                CHOSED_NAME = GetValue(Me.grdItems.ActiveRow, "MEM_IDENTIFICATION")
                CHOSED_CONTACT_ID = GetValue(Me.grdItems.ActiveRow, "MEM_CONTACT_ID")
                CHOSED_CONTACT_NAME = GetValue(Me.grdItems.ActiveRow, "ContactName")

                ' Membership state, validity date and type name and id are read as they are, with
                ' no checks. Any conversion into the field types happens in GetValue or in the
                ' assignment.
                CHOSED_MEM_ACTIVE = GetValue(Me.grdItems.ActiveRow, "MEM_IS_ACTIVE")
                CHOSED_MEM_DATE_VALID = GetValue(Me.grdItems.ActiveRow, "MEM_DATE_VALIDITY")
                CHOSED_MEM_TYPE = GetValue(Me.grdItems.ActiveRow, "MTY_NAZIV")
                CHOSED_MEM_TYPE_ID = GetValue(Me.grdItems.ActiveRow, "MEM_MTY_ID")

                CHOSED_IZNOS = GetValue(Me.grdItems.ActiveRow, "MEM_IZNOS")

                CHOSED_COMPANY_ID = GetValue(Me.grdItems.ActiveRow, "MEM_COMPANY_ID")
                CHOSED_COMPANY_NAME = GetValue(Me.grdItems.ActiveRow, "CompanyName")

                DialogResult = Windows.Forms.DialogResult.OK
            ElseIf Me.m_ListaTip = ListType.EmailSample Or Me.m_ListaTip = ListType.DocumentArchive Or Me.m_ListaTip = ListType.DocumentsProtocol Or Me.m_ListaTip = ListType.PhoneArchive Then
                CHOSED_ID = GetValue(Me.grdItems.ActiveRow, "BD_ID")
                CHOSED_NAME = GetValue(Me.grdItems.ActiveRow, "BD_NAME")
                CHOSED_OPIS = GetValue(Me.grdItems.ActiveRow, "BD_OPIS")
                DialogResult = Windows.Forms.DialogResult.OK
            ElseIf Me.m_ListaTip = ListType.MaterialType Then
                CHOSED_ID = GetValue(Me.grdItems.ActiveRow, "MT_ID")
                CHOSED_NAME = GetValue(Me.grdItems.ActiveRow, "MT_NAZIV")
                ' For material types, CHOSED_OPIS holds the MT_SIFRA_VANJSKA column rather than a
                ' description text.
                CHOSED_OPIS = GetValue(Me.grdItems.ActiveRow, "MT_SIFRA_VANJSKA")
                DialogResult = Windows.Forms.DialogResult.OK
            ElseIf Me.m_ListaTip = ListType.PaymentInstruments Then
                CHOSED_ID = GetValue(Me.grdItems.ActiveRow, "PI_ID")
                CHOSED_NAME = GetValue(Me.grdItems.ActiveRow, "PI_NAZIV")
                CHOSED_OPIS = GetValue(Me.grdItems.ActiveRow, "PI_SIFRA")
                DialogResult = Windows.Forms.DialogResult.OK
            ElseIf Me.m_ListaTip = ListType.TaskGroup Then
                CHOSED_ID = GetValue(Me.grdItems.ActiveRow, "TG_ID")
                CHOSED_NAME = GetValue(Me.grdItems.ActiveRow, "TG_NAZIV")
                DialogResult = Windows.Forms.DialogResult.OK
            ElseIf Me.m_ListaTip = ListType.TehnologicalKnowHow Then
                CHOSED_ID = GetValue(Me.grdItems.ActiveRow, "TEH_ID")
                CHOSED_NAME = GetValue(Me.grdItems.ActiveRow, "TEH_NAZIV")
                ' Know-how puts its group name (TG_NAZIV) into CHOSED_OPIS. It returns two
                ' amounts: the VPC column in CHOSED_IZNOS and the NC column in CHOSED_IZNOS_2.
                CHOSED_OPIS = GetValue(Me.grdItems.ActiveRow, "TG_NAZIV")
                CHOSED_IZNOS = GetValue(Me.grdItems.ActiveRow, "TEH_PRICE_USER_SAT_VPC")
                CHOSED_IZNOS_2 = GetValue(Me.grdItems.ActiveRow, "TEH_PRICE_USER_SAT_NC")

                DialogResult = Windows.Forms.DialogResult.OK
            ElseIf Me.m_ListaTip = ListType.SalesObject Then
                CHOSED_ID = GetValue(Me.grdItems.ActiveRow, "SO_ID")
                ' The display name joins SO_NAZIV, " - " and SO_OZNAKA. For example, "Pump" and
                ' "P1" give "Pump - P1". The label is read with GetValueString here but with
                ' GetValue in the AsignedSalesObjects branch.
                CHOSED_NAME = GetValue(Me.grdItems.ActiveRow, "SO_NAZIV") + " - " + GetValueString(Me.grdItems.ActiveRow, "SO_OZNAKA")
                ' The serial number goes back through CHOSED_OPIS.
                CHOSED_OPIS = GetValue(Me.grdItems.ActiveRow, "SO_SERIJSKI_BROJ")
                DialogResult = Windows.Forms.DialogResult.OK
            ElseIf Me.m_ListaTip = ListType.UserAsign Then
                ' The id comes from TU_USER_ID, the assigned user's column, not from a row key of
                ' its own.
                CHOSED_ID = GetValue(Me.grdItems.ActiveRow, "TU_USER_ID")
                CHOSED_NAME = GetValue(Me.grdItems.ActiveRow, "USER_ASIGN")
                DialogResult = Windows.Forms.DialogResult.OK
            ElseIf Me.m_ListaTip = ListType.AsignedSalesObjects Then
                CHOSED_ID = GetValue(Me.grdItems.ActiveRow, "SO_ID")
                CHOSED_NAME = GetValue(Me.grdItems.ActiveRow, "SO_NAZIV") + " - " + GetValue(Me.grdItems.ActiveRow, "SO_OZNAKA")
                DialogResult = Windows.Forms.DialogResult.OK
            ElseIf Me.m_ListaTip = ListType.SalesObjectLocation Then
                CHOSED_ID = GetValue(Me.grdItems.ActiveRow, "SOL_ID")
                CHOSED_NAME = GetValue(Me.grdItems.ActiveRow, "SOL_NAZIV")
                DialogResult = Windows.Forms.DialogResult.OK
            ElseIf Me.m_ListaTip = ListType.SalesObjectType Then
                CHOSED_ID = GetValue(Me.grdItems.ActiveRow, "SOT_ID")
                CHOSED_NAME = GetValue(Me.grdItems.ActiveRow, "SOT_NAZIV")
                DialogResult = Windows.Forms.DialogResult.OK
            ElseIf Me.m_ListaTip = ListType.SalesObjectInvoiceLevel Then
                CHOSED_ID = GetValue(Me.grdItems.ActiveRow, "EV_ID")
                CHOSED_NAME = GetValue(Me.grdItems.ActiveRow, "EV_NAZIV")
                ' For invoice levels, CHOSED_IZNOS holds the EV_PERIOD_COUNT_DANA column, not a
                ' money amount.
                CHOSED_IZNOS = GetValue(Me.grdItems.ActiveRow, "EV_PERIOD_COUNT_DANA")
                DialogResult = Windows.Forms.DialogResult.OK
            ElseIf Me.m_ListaTip = ListType.PaymentsLabel Then
                CHOSED_ID = GetValue(Me.grdItems.ActiveRow, "PL_ID")
                CHOSED_NAME = GetValue(Me.grdItems.ActiveRow, "PL_NAME")
                ' Payment labels also return the PL_FINAL flag in CHOSED_IS_FINAL.
                CHOSED_IS_FINAL = GetValue(Me.grdItems.ActiveRow, "PL_FINAL")
                DialogResult = Windows.Forms.DialogResult.OK
            ElseIf Me.m_ListaTip = ListType.ReturnLabel Then
                CHOSED_ID = GetValue(Me.grdItems.ActiveRow, "RL_ID")
                CHOSED_NAME = GetValue(Me.grdItems.ActiveRow, "RL_NAZIV")
                DialogResult = Windows.Forms.DialogResult.OK
            ElseIf Me.m_ListaTip = ListType.ResurceUsers Then
                CHOSED_ID = GetValue(Me.grdItems.ActiveRow, "USR_ID")
                CHOSED_NAME = GetValue(Me.grdItems.ActiveRow, "USER_NAZIV")
                DialogResult = Windows.Forms.DialogResult.OK

            ElseIf Me.m_ListaTip = ListType.PlaneNameList Then
                CHOSED_ID = GetValue(Me.grdItems.ActiveRow, "ENL_ID")
                CHOSED_NAME = GetValue(Me.grdItems.ActiveRow, "ENL_NAME")
                DialogResult = Windows.Forms.DialogResult.OK
            ElseIf Me.m_ListaTip = ListType.EventType Then
                CHOSED_ID_G = GetValue(Me.grdItems.ActiveRow, "ET_ID")
                CHOSED_NAME = GetValue(Me.grdItems.ActiveRow, "ET_NAME")
                DialogResult = Windows.Forms.DialogResult.OK
            ElseIf Me.m_ListaTip = ListType.EventTypeProperty Then
                CHOSED_ID_G = GetValue(Me.grdItems.ActiveRow, "ETPV_ID")
                CHOSED_NAME = GetValue(Me.grdItems.ActiveRow, "ETPV_VALUE")
                DialogResult = Windows.Forms.DialogResult.OK
            ElseIf Me.m_ListaTip = ListType.EventTypeParticipant Then
                CHOSED_ID_G = GetValue(Me.grdItems.ActiveRow, "ETP_ID")
                CHOSED_NAME = GetValue(Me.grdItems.ActiveRow, "ETP_NAME")
                DialogResult = Windows.Forms.DialogResult.OK
            ElseIf Me.m_ListaTip = ListType.BoxLabel Then
                CHOSED_ID = GetValue(Me.grdItems.ActiveRow, "BL_ID")
                CHOSED_NAME = GetValue(Me.grdItems.ActiveRow, "BL_LABEL")
                DialogResult = Windows.Forms.DialogResult.OK
            ElseIf Me.m_ListaTip = ListType.Articles Then
                ' Articles reads the same ART_* columns as Article, so both list kinds give the
                ' same result fields.
                CHOSED_ID = GetValue(Me.grdItems.ActiveRow, "ART_ID")
                CHOSED_NAME = GetValue(Me.grdItems.ActiveRow, "ART_NAZIV")
                DialogResult = Windows.Forms.DialogResult.OK
            End If
        Catch ex As Exception
            ' A failure in any read is shown as a message. If it happens before the branch's
            ' DialogResult line, the form stays open, but fields already assigned keep their new
            ' values.
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        ' Only the search text is emptied. The grid selection, CHOSED_ROWS and the CHOSED_* values
        ' are left as they are, and the dialog is not closed.
        txtFind.Text = ""
    End Sub

#End Region

End Class
