' Prepares Report Viewer LocalReport objects for printing cash-desk documents, cash-desk lists,
' membership cards and two stock or margin summaries. Each method follows the same pattern. It
' picks an rdlc definition, binds the caller's DataTable through a DataView under the dataset name
' the template expects, and fills a list of ReportParameter values from its arguments and the
' global settings object G_Postavke_DB (company name and data lines, header colour, logo). Each
' returns True once the report is configured. On any exception it shows the message and returns
' False, so the caller should check the result before rendering. The definition is assigned before
' SetParameters in every method, because parameters are checked against the loaded definition.
Imports System.Drawing.Printing
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinTree
Imports Microsoft.Reporting.WinForms
Imports DRATATO

Imports WooCommerceNET
Imports WooCommerceNET.WooCommerce.v2

Partial Public Class frm_Report
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills myReport for a single cash-desk payment slip from one FIN_Transaction. Only the
    ''' settings table is bound as a data source, so everything specific to the slip reaches the
    ''' template through parameters.
    ''' </summary>
    Public Function BLG_UplatnicaIspis(ByRef myReport As LocalReport, oTransaction As FIN_Transaction) As Boolean
        Try
            Dim sCustomReport As String = "ELTAREN.rpt_BLAG_Uplatnica.rdlc"

            ' The definition has to be set before SetParameters further down. LocalReport rejects
            ' parameter names its definition does not declare, and that exception would end in the
            ' Catch with a False result.
            myReport.ReportEmbeddedResource = sCustomReport
            If sCustomReport = "" Then
                MessageBox.Show("Nije definiran predložak za ispis!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If

            ' DisplayName is the default name the viewer offers when the report is exported. For
            ' example, label "42/1" gives "UPLATNICA_42/1".
            myReport.DisplayName = "UPLATNICA_" & oTransaction.TR_LABEL

            'zaglavlje ispisa
            Dim myReportParameters As New List(Of ReportParameter)

            ' The partner text is built in two passes: first from the company, then extended or
            ' replaced using the contact. A COMPANY_ID of 0 means no company, and the text starts
            ' empty.
            Dim sPartner As String = ""
            If oTransaction.COMPANY_ID = 0 Then
                sPartner = ""
            Else
                ' The company record is loaded by its ID, giving text shaped like "<company name>
                ' OIB: <company OIB>".
                Dim oCompany As New BASE_Company(oTransaction.COMPANY_ID, "")
                sPartner = oCompany.CompanyName & " OIB: " & oCompany.OIB
            End If

            If Not oTransaction.CONTACT_ID.Equals(Nothing) Then
                Dim oPartnersContact As New BASE_Contact(oTransaction.CONTACT_ID)
                ' Without a company, the contact's name replaces the text. " OIB: ..." is appended
                ' only when the contact record has a non-empty OIB, so the result is either
                ' "<contact> OIB: <oib>" or just "<contact>".
                If oTransaction.COMPANY_ID = 0 Then
                    Dim sCompanyClass As String = ""

                    sPartner = oTransaction.CONTACT_NAME
                    If oPartnersContact.OIB <> "" Then
                        sPartner &= " OIB: " & oPartnersContact.OIB
                    End If
                Else
                    ' With a company, the contact name is appended after a comma: "<company name>
                    ' OIB: <company OIB>, <contact>".
                    sPartner &= ", " & oTransaction.CONTACT_NAME
                End If
            End If
            myReportParameters.Add(New ReportParameter("PARTNER", sPartner, True))

            Dim sCompanyName As String = G_Postavke_DB.COMPANY.CompanyName
            Dim sCompanyData As String = G_Postavke_DB.COMPANY_DATA_B1
            myReportParameters.Add(New ReportParameter("COMPANY", sCompanyName, True))
            myReportParameters.Add(New ReportParameter("COMPANY_DATA_B1", sCompanyData, True))

            myReportParameters.Add(New ReportParameter("BROJ", oTransaction.TR_LABEL, True))
            myReportParameters.Add(New ReportParameter("DATUM", DateToString(oTransaction.DATE_VALUTA, False), True))
            ' CStr formats the Double with the current culture, so the template receives text. For
            ' example, 150.5 becomes "150,5" under a comma-decimal culture, and any arithmetic in
            ' the template has to convert it back.
            myReportParameters.Add(New ReportParameter("IZNOS", CStr(oTransaction.IZNOS), True))
            myReportParameters.Add(New ReportParameter("SVRHA", oTransaction.OPIS_TRANSAKCIJE, True))
            myReportParameters.Add(New ReportParameter("BLAGAJNA", oTransaction.BLAGAJNA, True))

            'COMPANY_LOGO
            If G_Postavke_DB.COMPANY_LOGO Is Nothing Or G_Postavke_DB.FIN_PRINT_LOGO = False Then
                ' An empty string is passed both when no logo is stored and when FIN_PRINT_LOGO is
                ' off. The COMPANY_LOGO parameter is therefore always supplied; otherwise it
                ' carries the stored image bytes as Base64 text.
                myReportParameters.Add(New ReportParameter("COMPANY_LOGO", "", True))
            Else
                Dim imageBase64String As String = System.Convert.ToBase64String(G_Postavke_DB.COMPANY_LOGO)
                myReportParameters.Add(New ReportParameter("COMPANY_LOGO", imageBase64String, True))
            End If

            myReport.SetParameters(myReportParameters)
            ' Clearing removes data sources left on the same LocalReport by an earlier printout,
            ' so only dtPostavke stays bound. Its name must match the dataset name declared in the
            ' rdlc.
            myReport.DataSources.Clear()

            Dim rdsPostavke As New ReportDataSource
            rdsPostavke.Name = "dtPostavke"
            rdsPostavke.Value = G_Postavke_DB.DT_DATA
            myReport.DataSources.Add(rdsPostavke)

            Return True
        Catch ex As Exception
            ' When the exception wraps another one, the inner message is shown because it holds
            ' the specific cause. In both cases the caller receives False.
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Configures the cash-desk report from the caller's rows plus the opening balance, turnover,
    ''' closing balance and balance date. The three amounts arrive already computed and nothing here
    ''' derives them from dtResult, so they print exactly as passed.
    ''' </summary>
    Public Function BLG_ISPIS_BlagajnickiIzvjestaj(ByRef myReport As LocalReport, dtResult As DataTable, sFilter As String,
                                                   dSaldoPrijasnji As Double, dPromet As Double, dSaldo As Double, datDatumSaldo As String) As Boolean
        Try
            Dim sCustomReport As String = "ELTAREN.rpt_BLG_BlagajnickiIzvjestaj.rdlc"

            myReport.ReportEmbeddedResource = sCustomReport

            'podaci za izvještaj
            Dim rdsVeleprodaja As ReportDataSource
            rdsVeleprodaja = New ReportDataSource
            rdsVeleprodaja.Name = "BL"

            ' The DataView has no row filter or sort, so every row of dtResult reaches the
            ' template in table order. The name "BL" must match the template's dataset.
            Dim dvVeleprodaja As DataView = New DataView(dtResult)
            rdsVeleprodaja.Value = dvVeleprodaja
            ' Clear runs after the new source is built but before it is added, leaving exactly BL
            ' and dtPostavke on the report.
            myReport.DataSources.Clear()
            myReport.DataSources.Add(rdsVeleprodaja)

            'postavke
            Dim rdsPostavke As ReportDataSource
            rdsPostavke = New ReportDataSource
            rdsPostavke.Name = "dtPostavke"
            rdsPostavke.Value = G_Postavke_DB.DT_DATA
            myReport.DataSources.Add(rdsPostavke)

            'zaglavlje ispisa 
            Dim myReportParameters As New List(Of ReportParameter)

            Dim sPotpisnaOsoba As String = ""

            Dim sCompanyName As String = G_Postavke_DB.COMPANY.CompanyName
            Dim sCompanyData As String = G_Postavke_DB.COMPANY_DATA_B1
            Dim sCompanyData2 As String = G_Postavke_DB.COMPANY_DATA_B2

            myReportParameters.Add(New ReportParameter("COMPANY", sCompanyName, True))
            myReportParameters.Add(New ReportParameter("COMPANY_DATA_B1", sCompanyData, True))
            myReportParameters.Add(New ReportParameter("COMPANY_DATA_B2", sCompanyData2, True))

            myReportParameters.Add(New ReportParameter("FILTER", sFilter, True))
            ' All three balances become culture-formatted text through CStr, the same way as the
            ' slip amount.
            myReportParameters.Add(New ReportParameter("SALDO_PRIJASNJI", CStr(dSaldoPrijasnji), True))
            myReportParameters.Add(New ReportParameter("SALDO", CStr(dSaldo), True))
            myReportParameters.Add(New ReportParameter("PROMET", CStr(dPromet), True))
            ' datDatumSaldo is a string that CDate parses with the current culture. Text that is
            ' not a date raises InvalidCastException, which the Catch turns into a message and a
            ' False result.
            myReportParameters.Add(New ReportParameter("DATE_SALDO", DateToString(CDate(datDatumSaldo), False), True))

            'HEADER_COLOR
            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                myReportParameters.Add(New ReportParameter("HEADER_COLOR", System.Drawing.ColorTranslator.ToHtml(System.Drawing.Color.Gainsboro), True))
            Else
                myReportParameters.Add(New ReportParameter("HEADER_COLOR", System.Drawing.ColorTranslator.ToHtml(System.Drawing.Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If

            myReport.SetParameters(myReportParameters)

            Return True
        Catch ex As Exception
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Takes the same arguments and sends the same parameters under the same dataset name as the
    ''' cash-desk report; only the template differs. Unlike that report it does not bind dtPostavke,
    ''' so this template cannot read settings from a dataset. Parameters added here must also be
    ''' declared in the rdlc.
    ''' </summary>
    Public Function BLG_ISPIS_ListaUplata(ByRef myReport As LocalReport, dtResult As DataTable, sFilter As String,
                                                   dSaldoPrijasnji As Double, dPromet As Double, dSaldo As Double, datDatumSaldo As String) As Boolean
        Try
            Dim sCustomReport As String = "ELTAREN.rpt_BLG_ListaUplata.rdlc"

            myReport.ReportEmbeddedResource = sCustomReport

            'podaci za izvještaj
            Dim rdsVeleprodaja As ReportDataSource
            rdsVeleprodaja = New ReportDataSource
            rdsVeleprodaja.Name = "BL"

            Dim dvVeleprodaja As DataView = New DataView(dtResult)
            rdsVeleprodaja.Value = dvVeleprodaja
            ' Only BL is bound after this clear, because no dtPostavke source is added in this
            ' method.
            myReport.DataSources.Clear()
            myReport.DataSources.Add(rdsVeleprodaja)

            'zaglavlje ispisa 
            Dim myReportParameters As New List(Of ReportParameter)

            Dim sPotpisnaOsoba As String = ""

            Dim sCompanyName As String = G_Postavke_DB.COMPANY.CompanyName
            Dim sCompanyData As String = G_Postavke_DB.COMPANY_DATA_B1
            Dim sCompanyData2 As String = G_Postavke_DB.COMPANY_DATA_B2

            myReportParameters.Add(New ReportParameter("COMPANY", sCompanyName, True))
            myReportParameters.Add(New ReportParameter("COMPANY_DATA_B1", sCompanyData, True))
            myReportParameters.Add(New ReportParameter("COMPANY_DATA_B2", sCompanyData2, True))

            myReportParameters.Add(New ReportParameter("FILTER", sFilter, True))
            myReportParameters.Add(New ReportParameter("SALDO_PRIJASNJI", CStr(dSaldoPrijasnji), True))
            myReportParameters.Add(New ReportParameter("SALDO", CStr(dSaldo), True))
            myReportParameters.Add(New ReportParameter("PROMET", CStr(dPromet), True))
            ' Same culture-dependent date parsing as the cash-desk report. An unparsable date
            ' string makes the method return False.
            myReportParameters.Add(New ReportParameter("DATE_SALDO", DateToString(CDate(datDatumSaldo), False), True))

            'HEADER_COLOR
            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                myReportParameters.Add(New ReportParameter("HEADER_COLOR", System.Drawing.ColorTranslator.ToHtml(System.Drawing.Color.Gainsboro), True))
            Else
                myReportParameters.Add(New ReportParameter("HEADER_COLOR", System.Drawing.ColorTranslator.ToHtml(System.Drawing.Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If

            myReport.SetParameters(myReportParameters)

            Return True
        Catch ex As Exception
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Payout-list twin of BLG_ISPIS_ListaUplata. It has identical parameters, the BL dataset and
    ''' no dtPostavke, and differs only in the embedded template name.
    ''' </summary>
    Public Function BLG_ISPIS_ListaIsplata(ByRef myReport As LocalReport, dtResult As DataTable, sFilter As String,
                                                   dSaldoPrijasnji As Double, dPromet As Double, dSaldo As Double, datDatumSaldo As String) As Boolean
        Try
            Dim sCustomReport As String = "ELTAREN.rpt_BLG_ListaIsplata.rdlc"

            myReport.ReportEmbeddedResource = sCustomReport

            'podaci za izvještaj
            Dim rdsVeleprodaja As ReportDataSource
            rdsVeleprodaja = New ReportDataSource
            rdsVeleprodaja.Name = "BL"

            Dim dvVeleprodaja As DataView = New DataView(dtResult)
            rdsVeleprodaja.Value = dvVeleprodaja
            ' Clearing first drops any dtPostavke or other source left from a previous report on
            ' this LocalReport.
            myReport.DataSources.Clear()
            myReport.DataSources.Add(rdsVeleprodaja)

            'zaglavlje ispisa 
            Dim myReportParameters As New List(Of ReportParameter)

            Dim sPotpisnaOsoba As String = ""

            Dim sCompanyName As String = G_Postavke_DB.COMPANY.CompanyName
            Dim sCompanyData As String = G_Postavke_DB.COMPANY_DATA_B1
            Dim sCompanyData2 As String = G_Postavke_DB.COMPANY_DATA_B2

            myReportParameters.Add(New ReportParameter("COMPANY", sCompanyName, True))
            myReportParameters.Add(New ReportParameter("COMPANY_DATA_B1", sCompanyData, True))
            myReportParameters.Add(New ReportParameter("COMPANY_DATA_B2", sCompanyData2, True))

            myReportParameters.Add(New ReportParameter("FILTER", sFilter, True))
            myReportParameters.Add(New ReportParameter("SALDO_PRIJASNJI", CStr(dSaldoPrijasnji), True))
            myReportParameters.Add(New ReportParameter("SALDO", CStr(dSaldo), True))
            myReportParameters.Add(New ReportParameter("PROMET", CStr(dPromet), True))
            myReportParameters.Add(New ReportParameter("DATE_SALDO", DateToString(CDate(datDatumSaldo), False), True))

            'HEADER_COLOR
            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                myReportParameters.Add(New ReportParameter("HEADER_COLOR", System.Drawing.ColorTranslator.ToHtml(System.Drawing.Color.Gainsboro), True))
            Else
                myReportParameters.Add(New ReportParameter("HEADER_COLOR", System.Drawing.ColorTranslator.ToHtml(System.Drawing.Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If

            myReport.SetParameters(myReportParameters)

            Return True
        Catch ex As Exception
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

    End Function

#Region "Clanstvo"
    ''' <summary>
    ''' Prints a membership card for one MEM_MembershipCard. The template comes from the
    ''' CARD_TEMPLATE_PATH setting: an empty path selects the embedded default, and anything else is
    ''' treated as a file path.
    ''' </summary>
    Public Function IspisIskaznice(ByRef myReport As LocalReport, oIskaznica As MEM_MembershipCard) As Boolean
        Try
            Dim sCustomReport As String = G_POSTAVKE_MEMBERSHIP.CARD_TEMPLATE_PATH

            If sCustomReport = "" Then
                sCustomReport = "ELTAREN.rpt_MEM_Iskaznica.rdlc"
                myReport.ReportEmbeddedResource = sCustomReport
            Else
                ' A configured path is applied to the form's own rptViewer.LocalReport, while the
                ' embedded resource is cleared on myReport and the parameters are set on myReport.
                ' Both refer to the same report only when the caller passes rptViewer.LocalReport
                ' as myReport.
                rptViewer.ProcessingMode = ProcessingMode.Local
                rptViewer.LocalReport.ReportPath = G_POSTAVKE_MEMBERSHIP.CARD_TEMPLATE_PATH
                myReport.ReportEmbeddedResource = ""
                ' External images are enabled only for the file-based template, so such templates
                ' can show images referenced by path. The embedded branch leaves this setting
                ' unchanged.
                rptViewer.LocalReport.EnableExternalImages = True
            End If

            If sCustomReport = "" Then
                MessageBox.Show("Nije definiran predložak za ispis!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If

            ' Name, address, ZIP, town and OIB all come from the contact loaded by the card's
            ' CONTACT_ID. COMPANY, type, group and number come from the card itself.
            Dim oKontakt As New BASE_Contact(oIskaznica.CONTACT_ID)

            'podaci za report
            Dim myReportParameters As New List(Of ReportParameter)

            myReportParameters.Add(New ReportParameter("KONTAKT_IME", oKontakt.FIRST_NAME, True))
            myReportParameters.Add(New ReportParameter("KONTAKT_PREZIME", oKontakt.FamilyName, True))
            myReportParameters.Add(New ReportParameter("COMPANY", oIskaznica.CompanyName, True))

            myReportParameters.Add(New ReportParameter("CLANARINA_TIP", oIskaznica.TYPE, True))
            myReportParameters.Add(New ReportParameter("CLANARINA_GRUPA", oIskaznica.GRUPA, True))
            myReportParameters.Add(New ReportParameter("CLANARINA_NBR", oIskaznica.IDENTIFICATION, True))

            myReportParameters.Add(New ReportParameter("KONTAKT_ADRESA", oKontakt.Street, True))
            myReportParameters.Add(New ReportParameter("KONTAKT_ZIP", oKontakt.ZIP, True))
            myReportParameters.Add(New ReportParameter("KONTAKT_GRAD", oKontakt.Town, True))
            myReportParameters.Add(New ReportParameter("KONTAKT_OIB", oKontakt.OIB, True))

            'barcode
            Dim sBarCodeFile As String

            ' The barcode encodes IDENTIFICATION, the same value sent as CLANARINA_NBR, so the
            ' printed number and the scanned code match. The helper's string result is passed on
            ' unchanged as IMG_BARCODE.
            sBarCodeFile = GetBarCodeImageString(oIskaznica.IDENTIFICATION, 960, 145, False)

            myReportParameters.Add(New ReportParameter("IMG_BARCODE", sBarCodeFile, True))

            'slika
            If oKontakt.Image Is Nothing Then
                myReportParameters.Add(New ReportParameter("IMG_SLIKA", "", True))
            Else
                Dim imageBase64String As String = System.Convert.ToBase64String(oKontakt.Image)
                myReportParameters.Add(New ReportParameter("IMG_SLIKA", imageBase64String, True))
            End If

            myReport.SetParameters(myReportParameters)

            Return True
        Catch ex As Exception
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

    End Function
#End Region

    ''' <summary>
    ''' Binds the caller's rows as dataset "dt_RUC" with a fixed TITLE, and adds the header colour
    ''' and the logo. Unlike the cash-desk lists, it passes no balances or dates and does not bind
    ''' dtPostavke.
    ''' </summary>
    Public Function FIN_RUC_RN_PO_SN(ByRef myReport As LocalReport, dtResult As DataTable, sFilter As String) As Boolean
        Try
            Dim sCustomReport As String = "ELTAREN.rpt_FIN_RUC_RN_PO_SN.rdlc"

            myReport.ReportEmbeddedResource = sCustomReport

            Dim rdsPodaci As ReportDataSource
            rdsPodaci = New ReportDataSource
            rdsPodaci.Name = "dt_RUC"

            Dim dvPodaci As DataView = New DataView(dtResult)
            rdsPodaci.Value = dvPodaci
            myReport.DataSources.Clear()
            myReport.DataSources.Add(rdsPodaci)

            'zaglavlje ispisa 
            Dim myReportParameters As New List(Of ReportParameter)

            Dim sPotpisnaOsoba As String = ""

            Dim sCompanyName As String = G_Postavke_DB.COMPANY.CompanyName
            Dim sCompanyData As String = G_Postavke_DB.COMPANY_DATA_B1
            Dim sCompanyData2 As String = G_Postavke_DB.COMPANY_DATA_B2

            myReportParameters.Add(New ReportParameter("COMPANY", sCompanyName, True))
            myReportParameters.Add(New ReportParameter("COMPANY_DATA_B1", sCompanyData, True))
            myReportParameters.Add(New ReportParameter("COMPANY_DATA_B2", sCompanyData2, True))

            myReportParameters.Add(New ReportParameter("FILTER", sFilter, True))
            ' The title is fixed text, so the caller cannot change it; sFilter is the only
            ' caller-supplied header text.
            myReportParameters.Add(New ReportParameter("TITLE", "Izračun RUC-a", True))

            'HEADER_COLOR
            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                myReportParameters.Add(New ReportParameter("HEADER_COLOR", System.Drawing.ColorTranslator.ToHtml(System.Drawing.Color.Gainsboro), True))
            Else
                ' Same colour rule as the cash-desk reports: 0 means Gainsboro, and any other
                ' value is read as ARGB and converted to "#RRGGBB".
                myReportParameters.Add(New ReportParameter("HEADER_COLOR", System.Drawing.ColorTranslator.ToHtml(System.Drawing.Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If

            'COMPANY_LOGO
            If G_Postavke_DB.COMPANY_LOGO Is Nothing Or G_Postavke_DB.FIN_PRINT_LOGO = False Then
                myReportParameters.Add(New ReportParameter("COMPANY_LOGO", "", True))
            Else
                Dim imageBase64String As String = System.Convert.ToBase64String(G_Postavke_DB.COMPANY_LOGO)
                myReportParameters.Add(New ReportParameter("COMPANY_LOGO", imageBase64String, True))
            End If


            myReport.SetParameters(myReportParameters)

            Return True
        Catch ex As Exception
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Shares its parameter set with FIN_RUC_RN_PO_SN. It differs only in the template, the dataset
    ''' name "dtList" and the fixed title, so a parameter change in one is not carried over to the
    ''' other.
    ''' </summary>
    Public Function FIN_ISPIS_ARTIKALA_STANJE(ByRef myReport As LocalReport, dtResult As DataTable, sFilter As String) As Boolean
        Try
            Dim sCustomReport As String = "ELTAREN.rpt_FIN_UtrosakRepromaterijala.rdlc"

            myReport.ReportEmbeddedResource = sCustomReport

            Dim rdsPodaci As ReportDataSource
            rdsPodaci = New ReportDataSource
            rdsPodaci.Name = "dtList"

            Dim dvPodaci As DataView = New DataView(dtResult)
            rdsPodaci.Value = dvPodaci
            myReport.DataSources.Clear()
            ' Only dtList is bound after the clear; the template cannot see the settings table.
            myReport.DataSources.Add(rdsPodaci)

            'zaglavlje ispisa 
            Dim myReportParameters As New List(Of ReportParameter)

            Dim sPotpisnaOsoba As String = ""

            Dim sCompanyName As String = G_Postavke_DB.COMPANY.CompanyName
            Dim sCompanyData As String = G_Postavke_DB.COMPANY_DATA_B1
            Dim sCompanyData2 As String = G_Postavke_DB.COMPANY_DATA_B2

            myReportParameters.Add(New ReportParameter("COMPANY", sCompanyName, True))
            myReportParameters.Add(New ReportParameter("COMPANY_DATA_B1", sCompanyData, True))
            myReportParameters.Add(New ReportParameter("COMPANY_DATA_B2", sCompanyData2, True))

            myReportParameters.Add(New ReportParameter("FILTER", sFilter, True))
            ' The title text is fixed here rather than taken from the caller, the same way as in
            ' FIN_RUC_RN_PO_SN.
            myReportParameters.Add(New ReportParameter("TITLE", "Rekapitulacija repromaterijala po normativima prodanih artikala", True))

            'HEADER_COLOR
            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                myReportParameters.Add(New ReportParameter("HEADER_COLOR", System.Drawing.ColorTranslator.ToHtml(System.Drawing.Color.Gainsboro), True))
            Else
                myReportParameters.Add(New ReportParameter("HEADER_COLOR", System.Drawing.ColorTranslator.ToHtml(System.Drawing.Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If

            'COMPANY_LOGO
            If G_Postavke_DB.COMPANY_LOGO Is Nothing Or G_Postavke_DB.FIN_PRINT_LOGO = False Then
                myReportParameters.Add(New ReportParameter("COMPANY_LOGO", "", True))
            Else
                Dim imageBase64String As String = System.Convert.ToBase64String(G_Postavke_DB.COMPANY_LOGO)
                myReportParameters.Add(New ReportParameter("COMPANY_LOGO", imageBase64String, True))
            End If


            myReport.SetParameters(myReportParameters)

            Return True
        Catch ex As Exception
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

    End Function
End Class
