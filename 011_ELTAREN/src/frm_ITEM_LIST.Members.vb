Imports DRATATO

''' <summary>
''' The list-type names frm_ITEM_LIST's parts compare m_ListaTip with, and its grid layout handler.
''' The numbers are the ones the numeric branches of DisplayData and btnRefresh_Click use, matched by
''' the cache or the columns each named branch reads (e.g. BILL_TYPES/BusinessType read BT_*, the
''' G_BILL_TYPES cache, number 1). Names whose list the code does not show are given the remaining
''' reload-only numbers, so that every number the refresh knows is reached from SetData.
''' </summary>
Partial Public Class frm_ITEM_LIST

    Public Enum eLists
        BILL_TYPES = 1
        SERVISI_RADNJE = 2
        SERVISI_RADNJE_ELEMENTI = 3
        ARTICLE_GROUPS = 4
        MEMBERSHIPS_ALL = 5
        FIN_BILL_DESCRIPTIONS = 6
        POS_TOUCH_GRUPE = 7
        TROSKOVI_SPECIFIKACIJE = 9
        TEHNOLOGIJA = 10
        TEHNOLOGIJA_GRUPE = 11
        FIN_MJESTO_TROSKA = 12
        TROSKOVI = 13
        FIN_PLANS = 14
        MEMBERSHIPS_GROUPS = 15
        FIN_PRO_LISTS = 27
        TASK_TEAMS = 28
        MEMBERSHIP_CATEGORY_TYPES = 41
        ARTICLES = 43
        FIN_ZADUZENJA_TIPOVI = 50
        FIN_FISCAL_GROUPS = 51
        FIN_SKLADISTA_LOKACIJE = 53
        BILL_SPECIFICATIONS = 56
        FIN_RESOURCE_TYPES = 60
        FIN_RESOURCE_LOCATIONS = 61
        FIN_ITEMS_FOR_SELL = 62
        FIN_MEASUREMENT_TYPES = 63
        MEM_MEMBERSHIP_TERMINALS = 68
        FIN_POMAGALA = 40
        ' reload-only lists
        OPREMA_TIPOVI = 18
        SERVISI_TIPOVI = 19
        FIN_PUTNI_NALOZI_STATUS = 20
        SERVISI_PROTOKOLI = 21
        CONTACTS = 22
        MEMBERSHIPS = 23
        FIN_BILL_SALES = 24
        ARTICLE_ATTRIBUTES_MAIN = 16
        ARTICLE_ATTRIBUTES_CHILD = 17
        FIN_DOC_TYPES = 31
        FIN_LINKED_DOCS = 32
        OPREMA_HISTORY_TEXT = 33
        ANALITIC_SCHEMES = 34
        TASK_TYPES = 35
        TASK_STATUSES = 36
        FIN_PURCHASE_GRUPE = 54
        FIN_REFERENCES_OBRADA = 65
        ARTICLE_CATEGORY_TYPES = 8
    End Enum

    ''' <summary>The same list numbers under the names btnChose_Click uses (matched by the columns it reads).</summary>
    Public Enum ListType
        BusinessType = 1
        OfferType = 2
        InvoicesType = 3
        PriceAggregateLevel = 4
        Partner = 5
        EmailSample = 6
        PaymentInstruments = 9
        TehnologicalKnowHow = 10
        TaskGroup = 11
        MovementType = 12
        ProcedureType = 60
        MaterialType = 68
        DocumentArchive = 15
        SalesObject = 16
        AsignedSalesObjects = 13
        SalesObjectLocation = 17
        SalesObjectType = 18
        SalesObjectInvoiceLevel = 19
        ResurceUsers = 23
        PaymentsLabel = 27
        UserAsign = 14
        PlaneNameList = 31
        EventType = 32
        EventTypeProperty = 33
        EventTypeParticipant = 34
        Equipment = 35
        BoxLabel = 36
        UnitMeasure = 40
        Article = 43
        PriceGroup = 50
        DocumentsProtocol = 51
        SalesType = 53
        BookingState = 56
        ReturnLabel = 61
        PhoneArchive = 62
        MediaType = 63
        Articles = 65
    End Enum

    Public Enum LIST_TYPES
        ARTIKAL_GROUP_MAIN = 4
    End Enum

    ''' <summary>Lists opened from a row of another list: a touch group's articles, an evidence type's users.</summary>
    Public Enum ENUM_FORM_ID
        EQ_ARC_ITEMS = 8
        ENTERPRISE_USERS_GROUP = 26
    End Enum

    ''' <summary>
    ''' Key columns (…ID) are shown only while "detail" is checked; cbDetail_CheckedChanged calls this
    ''' with Nothing for both arguments, so the grid is read from the form.
    ''' </summary>
    Private Sub grdItems_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdItems.InitializeLayout
        Try
            If grdItems.DisplayLayout.Bands.Count = 0 Then Exit Sub
            For Each col As Infragistics.Win.UltraWinGrid.UltraGridColumn In grdItems.DisplayLayout.Bands(0).Columns
                If col.Key.ToUpper.EndsWith("_ID") OrElse col.Key.ToUpper = "ID" OrElse col.Key.ToUpper.EndsWith("_ID_G") Then
                    col.Hidden = Not cbDetail.Checked
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub

End Class
