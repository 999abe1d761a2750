' Prepares a LocalReport for bill, service order, offer and reservation printouts. Each public
' builder points the report at a template (embedded, or a user file for the two template
' builders), binds tables through FIN_SetDataSources and, for embedded templates, fills header
' parameters through FIN_SetHeader. Builders return True when the report is ready. On an error or
' refusal they show a message and return False, so callers should render only on True.
Imports Microsoft.Reporting.WinForms

Partial Public Class frm_Report

    ''' <summary>Clears the report's data sources and adds the given (name, value) pairs plus the company settings (dtPostavke).</summary>
    Private Sub FIN_SetDataSources(ByVal myReport As LocalReport, ByVal ParamArray aSources() As Object)
        myReport.DataSources.Clear()
        ' Arguments are read as name, value pairs. With an odd count, the trailing name is
        ' skipped: 5 items give i = 0 and 2, leaving item 4 unused. An empty array runs no
        ' iterations, so only dtPostavke is bound.
        For i As Integer = 0 To aSources.Length - 2 Step 2
            myReport.DataSources.Add(New ReportDataSource With {.Name = CStr(aSources(i)), .Value = aSources(i + 1)})
        Next
        ' Appended last on every call, so every template built here can read the company settings.
        myReport.DataSources.Add(New ReportDataSource With {.Name = "dtPostavke", .Value = G_Postavke_DB.DT_DATA})
    End Sub

    ''' <summary>Company, title, document, date and partner as report parameters.</summary>
    Private Sub FIN_SetHeader(ByVal myReport As LocalReport, ByVal sTitle As String, ByVal sDocument As String, ByVal dDate As Date, ByVal sPartner As String)
        Dim lst As New List(Of ReportParameter)
        lst.Add(New ReportParameter("REP_COMPANY", If(G_Postavke_DB.COMPANY IsNot Nothing, G_Postavke_DB.COMPANY.CompanyName, "")))
        lst.Add(New ReportParameter("REP_COMPANY_DATA_B1", If(G_Postavke_DB.COMPANY_DATA_B1, "")))
        lst.Add(New ReportParameter("REP_TITLE", sTitle))
        lst.Add(New ReportParameter("REP_DOCUMENT", If(sDocument, "")))
        ' Date.MinValue means no date and prints as an empty string. Other dates use the current
        ' culture's short format.
        lst.Add(New ReportParameter("REP_DATE", If(dDate = Date.MinValue, "", dDate.ToShortDateString)))
        lst.Add(New ReportParameter("REP_PARTNER", If(sPartner, "")))
        myReport.SetParameters(lst)
        ' Slashes become underscores before illegal characters are removed. Title "Ambalaža" with
        ' document "15/1" gives "Ambalaža_15_1". A Nothing document leaves a trailing underscore.
        myReport.DisplayName = RemoveFileIlegalCharacters(sTitle & "_" & If(sDocument, "").Replace("/", "_"))
    End Sub

    Private Shared Function FIN_Partner(ByVal sCompany As String, ByVal sContact As String) As String
        ' The company wins unless it is Nothing or only spaces, in which case the contact is used.
        ' Both Nothing give "". The company is returned untrimmed.
        Return If(If(sCompany, "").Trim <> "", sCompany, If(sContact, ""))
    End Function

    ''' <summary>Warranty certificate of a bill: its items (ARTIKLI) and header, with the customer and bill date.</summary>
    Public Function FIN_JAMSTVO(ByRef myReport As LocalReport, ByVal oBill As FIN_Bill) As Boolean
        Try
            ' Clearing the file path leaves the embedded resource as the only template source.
            myReport.ReportPath = ""
            myReport.ReportEmbeddedResource = "ELTAREN.rpt_FIN_JAMSTVO.rdlc"
            FIN_SetDataSources(myReport, "ARTIKLI", oBill.dtArticals, "dtZaglavlje", oBill.dtZaglavlje)
            FIN_SetHeader(myReport, "Jamstveni list", oBill.BROJRACUNA, oBill.DATE_DOCUMENT, FIN_Partner(oBill.COMPANY_NAME, oBill.CONTACT_NAME))
            Return True
        Catch ex As Exception
            ' The inner exception's message is preferred because it carries the underlying cause.
            ' Any failure leaves the report partly set up.
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>Packaging of a bill (AMBALAZA); refuses a bill without packaging rows.</summary>
    Public Function FIN_ISPIS_AMBALAZA(ByRef myReport As LocalReport, ByVal oBill As FIN_Bill) As Boolean
        Try
            ' The check runs before the report is touched, so a bill without packaging leaves the
            ' previous template and sources in place.
            If oBill.dtAmbalaza Is Nothing OrElse oBill.dtAmbalaza.Rows.Count = 0 Then
                MessageBox.Show("Račun nema ambalaže!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If
            myReport.ReportPath = ""
            myReport.ReportEmbeddedResource = "ELTAREN.rpt_FIN_AMBALAZA.rdlc"
            FIN_SetDataSources(myReport, "AMBALAZA", oBill.dtAmbalaza, "dtZaglavlje", oBill.dtZaglavlje)
            FIN_SetHeader(myReport, "Ambalaža", oBill.BROJRACUNA, oBill.DATE_DOCUMENT, FIN_Partner(oBill.COMPANY_NAME, oBill.CONTACT_NAME))
            Return True
        Catch ex As Exception
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>Packaging and articles summed over a list of bills; sRacuni names the bills.</summary>
    Public Function FIN_ISPIS_AMBALAZA_LISTA_RN(ByRef myReport As LocalReport, ByVal dtAmbalaza As DataTable, ByVal dtArtikli As DataTable, ByVal sRacuni As String) As Boolean
        Try
            myReport.ReportPath = ""
            myReport.ReportEmbeddedResource = "ELTAREN.rpt_FIN_AMBALAZA_LISTA_RN.rdlc"
            FIN_SetDataSources(myReport, "AMBALAZA", dtAmbalaza, "ARTIKLI", dtArtikli)
            ' The bill list is printed as the document, and its slashes also shape the display
            ' name. The date is the current time and no partner is shown.
            FIN_SetHeader(myReport, "Ambalaža po računima", sRacuni, Now, "")
            Return True
        Catch ex As Exception
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>Confirmation of services done and goods delivered for a service order: its header and items.</summary>
    Public Function FIN_ISPIS_PotvrdaObavljenihUslugaDostavljeneRobe(ByRef myReport As LocalReport, ByVal oNalog As SER_Nalog) As Boolean
        Try
            myReport.ReportPath = ""
            myReport.ReportEmbeddedResource = "ELTAREN.rpt_FIN_PotvrdaObavljenihUslugaDostavljeneRobe.rdlc"
            ' The header table comes first here, and items are bound as dtSN_ARTIKLI. The names
            ' must match the dataset names in the template.
            FIN_SetDataSources(myReport, "dtZaglavlje", oNalog.dtZaglavlje, "dtSN_ARTIKLI", oNalog.dtArticals)
            FIN_SetHeader(myReport, "Potvrda obavljenih usluga i dostavljene robe", oNalog.BROJNALOGA, Now, FIN_Partner(oNalog.COMPANY_NAME, oNalog.CONTACT_NAME))
            Return True
        Catch ex As Exception
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>An offer printed on a user template (.rdlc file at sReportPath): dtArtikli, dtZaglavlje, dtPostavke.</summary>
    Public Function FIN_ISPIS_Predlozak_OFF(ByRef myReport As LocalReport, ByVal oOffer As FIN_Offer, ByVal sReportPath As String) As Boolean
        Try
            If If(sReportPath, "") = "" Then
                MessageBox.Show("Nije definiran predložak za ispis!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If
            ' The viewer is switched to local processing because the template is read from a file
            ' rather than a server.
            rptViewer.ProcessingMode = ProcessingMode.Local
            myReport.ReportPath = sReportPath
            ' Clearing the embedded resource makes the file path the template in use.
            myReport.ReportEmbeddedResource = ""
            ' Allows the user template to show images referenced outside the report, such as a
            ' logo file.
            myReport.EnableExternalImages = True
            ' Items are bound through a DataView over the offer's table. No header parameters are
            ' set, so the template must rely on the bound tables.
            FIN_SetDataSources(myReport, "dtArtikli", New DataView(oOffer.dtArticals), "dtZaglavlje", oOffer.dtZaglavlje)
            ' The label is appended to whatever DisplayName the report already carries, since
            ' FIN_SetHeader is not called here.
            myReport.DisplayName = myReport.DisplayName & "_" & oOffer.OFFER_LABEL
            Return True
        Catch ex As Exception
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>A reservation printed on a user template (cls_Predlozak): dtZaglavlje (the reservation) and dtPostavke.</summary>
    Public Function ISPIS_Predlozak_Rezervacija(ByRef myReport As LocalReport, ByVal oRez As REZ_ResoutceRezervacija, ByVal oPredlozak As cls_Predlozak) As Boolean
        Try
            ' Refuses when there is no template or its path is blank or only spaces. The report is
            ' left untouched.
            If oPredlozak Is Nothing OrElse If(oPredlozak.PATH, "").Trim = "" Then
                MessageBox.Show("Nije definiran predložak za ispis!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If
            rptViewer.ProcessingMode = ProcessingMode.Local
            myReport.ReportPath = oPredlozak.PATH
            myReport.ReportEmbeddedResource = ""
            myReport.EnableExternalImages = True
            ' A single pair is passed, so the template sees only dtZaglavlje and dtPostavke.
            FIN_SetDataSources(myReport, "dtZaglavlje", oRez.DT_ZAGLAVLJE)
            ' The display name is built from the template's name and the reservation ID.
            myReport.DisplayName = RemoveFileIlegalCharacters(oPredlozak.NAZIV & "_" & oRez.ID)
            Return True
        Catch ex As Exception
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

End Class
