' Configures a caller-supplied LocalReport for one of several financial and retail printouts. Each
' public function picks an embedded RDLC layout, clears the report's data sources and binds its
' own tables, then usually sends company header texts and a filter description from the global
' settings objects as report parameters. Every function returns True once the report is ready to
' render. On any exception it shows the message in a box and returns False. The payment-slip
' function also writes a barcode text and a barcode image string into every row before binding.
Imports Microsoft.Reporting.WinForms
Imports System.Data.SqlClient

Imports DRATATO

Partial Public Class frm_Report

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prepares the reminder layout for one customer: the rows come from dtResult, and the buyer
    ''' block is built from oFilter.CompanyID. myReport is changed in place, so the caller's viewer
    ''' shows the result.
    ''' </summary>
    Public Function FIN_ISPIS_OPOMENA(ByRef myReport As LocalReport _
                                                                    , ByVal dtResult As DataTable _
                                                                    , ByVal sFilter As String _
                                                                    , ByVal oFilter As BASE_FILTER
                                                                    ) As Boolean
        Try

            Dim rptEmbeded As String = "ELTAREN.rpt_FIN_OPOMENA.rdlc"
            myReport.ReportEmbeddedResource = rptEmbeded
            ' DisplayName is what LocalReport offers as the default file name on export, so
            ' characters that are illegal in file names are stripped from the company name.
            myReport.DisplayName = RemoveFileIlegalCharacters("OPOMENA_" & oFilter.CompanyName)

            myReport.DisplayName = RemoveFileIlegalCharacters(myReport.DisplayName)
            Dim rprDataSource As New ReportDataSource
            Dim ds As DataSet
            ' Clearing first means only the sources added below are bound, even if this
            ' LocalReport was set up earlier for another layout.
            myReport.DataSources.Clear()

            ' Each data source name must match a dataset name declared in the RDLC, or the report
            ' fails to render that region.
            rprDataSource.Name = "dtRacuniLista"
            Dim dv As New System.Data.DataView(dtResult)
            rprDataSource.Value = dv
            myReport.DataSources.Add(rprDataSource)

            rprDataSource = New ReportDataSource
            rprDataSource.Name = "dtPostavke"
            ' The settings table is bound as a second dataset, so the layout can read settings
            ' fields directly as well as through the parameters.
            rprDataSource.Value = G_Postavke_DB.DT_DATA
            myReport.DataSources.Add(rprDataSource)

            Dim myParams As New List(Of ReportParameter)
            Dim sCompany As String
            Dim DATA_B1 As String
            Dim DATA_B2 As String
            Dim sBuyer As String = ""


            sCompany = G_Postavke_DB.COMPANY.CompanyName
            DATA_B1 = G_Postavke_DB.COMPANY_DATA_B1
            DATA_B2 = G_Postavke_DB.COMPANY_DATA_B2

            ' Only the company ID identifies the buyer here; the name is passed empty and the
            ' printed details come from CreateCompanyDetailPrint.
            sBuyer = CreateCompanyDetailPrint(False, New BASE_Company(oFilter.CompanyID, ""), Nothing, False)

            myParams.Add(New ReportParameter("BUYER", sBuyer, True))

            myParams.Add(New ReportParameter("COMPANY", sCompany, True))
            myParams.Add(New ReportParameter("COMPANY_DATA_B1", DATA_B1, True))
            myParams.Add(New ReportParameter("COMPANY_DATA_B2", DATA_B2, True))
            myParams.Add(New ReportParameter("FILTER", sFilter, True))

            myParams.Add(New ReportParameter("IBAN", G_Postavke_DB.COMPANY.ACCOUNT_NUMBER, True))
            ' Zero selects Gainsboro as the header color. Any other value is read as a packed ARGB
            ' integer and sent as an HTML color; for example, &HFF336699 becomes "#336699".
            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                myParams.Add(New ReportParameter("HEADER_COLOR", System.Drawing.ColorTranslator.ToHtml(System.Drawing.Color.Gainsboro), True))
            Else
                myParams.Add(New ReportParameter("HEADER_COLOR", System.Drawing.ColorTranslator.ToHtml(System.Drawing.Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If

            ' SetParameters checks each name against the RDLC definition. A name the layout does
            ' not declare raises an exception, which lands in the Catch below and makes the
            ' function return False.
            myReport.SetParameters(myParams)

            Return True

        Catch ex As Exception
            ' The inner exception's message is shown when one exists, because the underlying cause
            ' is carried there. The caller only receives False.
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Binds dtResult as the single "dtRacuni" dataset for the customer ranking layout and sends
    ''' the company header, the filter text and the header color.
    ''' </summary>
    Public Function FIN_ISPIS_RangListaKupaca(ByRef myReport As LocalReport _
                                                            , ByVal dtResult As DataTable _
                                                            , ByVal sFilter As String
                                                            ) As Boolean
        Try

            Dim rptEmbeded As String = "ELTAREN.rpt_FIN_RangListaKupaca.rdlc"
            myReport.ReportEmbeddedResource = rptEmbeded

            Dim rprDataSource As New ReportDataSource
            Dim ds As DataSet

            rprDataSource.Name = "dtRacuni"
            Dim dv As New System.Data.DataView(dtResult)
            rprDataSource.Value = dv
            myReport.DataSources.Clear()
            myReport.DataSources.Add(rprDataSource)

            Dim myParams As New List(Of ReportParameter)
            Dim sCompany As String
            Dim DATA_B1 As String
            Dim DATA_B2 As String
            Dim sBuyer As String = ""


            sCompany = G_Postavke_DB.COMPANY.CompanyName
            DATA_B1 = G_Postavke_DB.COMPANY_DATA_B1
            DATA_B2 = G_Postavke_DB.COMPANY_DATA_B2


            myParams.Add(New ReportParameter("COMPANY", sCompany, True))
            myParams.Add(New ReportParameter("COMPANY_DATA_B1", DATA_B1, True))
            myParams.Add(New ReportParameter("COMPANY_DATA_B2", DATA_B2, True))
            myParams.Add(New ReportParameter("FILTER", sFilter, True))

            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                myParams.Add(New ReportParameter("HEADER_COLOR", System.Drawing.ColorTranslator.ToHtml(System.Drawing.Color.Gainsboro), True))
            Else
                myParams.Add(New ReportParameter("HEADER_COLOR", System.Drawing.ColorTranslator.ToHtml(System.Drawing.Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If

            myReport.SetParameters(myParams)

            Return True

        Catch ex As Exception
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Expects a DataSet with at least two tables: table 0 feeds "dtLista" and table 1 feeds
    ''' "dtTaxes". With fewer tables the index throws, and the function returns False after the
    ''' message box.
    ''' </summary>
    Public Function MP_ZPC_REKAPITULACIJA(ByRef myReport As LocalReport _
                                                            , ByVal dsResult As DataSet _
                                                            , ByVal sFilter As String
                                                            ) As Boolean
        Try

            Dim rptEmbeded As String = "ELTAREN.rpt_MP_ZPC_Rekapitulacija.rdlc"
            myReport.ReportEmbeddedResource = rptEmbeded
            myReport.DisplayName = "ZPC_REKAPITULACIJA"

            Dim rprDataSource As ReportDataSource

            myReport.DataSources.Clear()

            rprDataSource = New ReportDataSource
            rprDataSource.Name = "dtLista"
            rprDataSource.Value = dsResult.Tables(0)
            myReport.DataSources.Add(rprDataSource)


            rprDataSource = New ReportDataSource
            rprDataSource.Name = "dtTaxes"
            rprDataSource.Value = dsResult.Tables(1)
            myReport.DataSources.Add(rprDataSource)

            Dim myParams As New List(Of ReportParameter)
            Dim sCompany As String
            Dim DATA_B1 As String
            Dim DATA_B2 As String
            Dim sDateString As String = ""


            sCompany = G_Postavke_DB.COMPANY.CompanyName
            DATA_B1 = G_Postavke_DB.COMPANY_DATA_B1
            DATA_B2 = G_Postavke_DB.COMPANY_DATA_B2

            myParams.Add(New ReportParameter("COMPANY", sCompany, True))
            myParams.Add(New ReportParameter("COMPANY_DATA_B1", DATA_B1, True))
            myParams.Add(New ReportParameter("COMPANY_DATA_B2", DATA_B2, True))
            myParams.Add(New ReportParameter("FILTER", sFilter, True))
            ' Report parameter values are strings, so the local show-date setting is converted
            ' with CStr before it is passed.
            myParams.Add(New ReportParameter("SHOW_DATE_ISPIS", CStr(G_Postavke_LOCAL.SHOW_DATE_ISPIS), True))

            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                myParams.Add(New ReportParameter("HEADER_COLOR", System.Drawing.ColorTranslator.ToHtml(System.Drawing.Color.Gainsboro), True))
            Else
                myParams.Add(New ReportParameter("HEADER_COLOR", System.Drawing.ColorTranslator.ToHtml(System.Drawing.Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If

            myReport.SetParameters(myParams)

            Return True

        Catch ex As Exception
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Binds the invoice list and sends only the company and filter parameters. Unlike the reminder
    ''' and ranking layouts, it sends no header color.
    ''' </summary>
    Public Function FIN_ISPIS_RacuniLista(ByRef myReport As LocalReport _
                                                            , ByVal dtResult As DataTable _
                                                            , ByVal sFilter As String
                                                            ) As Boolean
        Try

            Dim rptEmbeded As String = "ELTAREN.rpt_FIN_RacuniLista.rdlc"
            myReport.ReportEmbeddedResource = rptEmbeded

            Dim rprDataSource As New ReportDataSource
            Dim ds As DataSet

            rprDataSource.Name = "dtRacuniLista"
            Dim dv As New System.Data.DataView(dtResult)
            rprDataSource.Value = dv
            myReport.DataSources.Clear()
            myReport.DataSources.Add(rprDataSource)

            Dim myParams As New List(Of ReportParameter)
            Dim sCompany As String
            Dim DATA_B1 As String
            Dim DATA_B2 As String
            Dim sBuyer As String = ""


            sCompany = G_Postavke_DB.COMPANY.CompanyName
            DATA_B1 = G_Postavke_DB.COMPANY_DATA_B1
            DATA_B2 = G_Postavke_DB.COMPANY_DATA_B2


            myParams.Add(New ReportParameter("COMPANY", sCompany, True))
            myParams.Add(New ReportParameter("COMPANY_DATA_B1", DATA_B1, True))
            myParams.Add(New ReportParameter("COMPANY_DATA_B2", DATA_B2, True))
            myParams.Add(New ReportParameter("FILTER", sFilter, True))


            myReport.SetParameters(myParams)

            Return True

        Catch ex As Exception
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Fills in barcode data for every row of dtResult, then binds only the rows with a nonzero
    ''' amount. bSHOWbACKGROUND chooses between the two layouts. dtResult itself is modified: it
    ''' gains two columns, and their values are overwritten on each call.
    ''' </summary>
    Public Function FIN_ISPIS_Uplatnice(ByRef myReport As LocalReport _
                                                            , ByVal dtResult As DataTable _
                                                            , Optional bSHOWbACKGROUND As Boolean = False
                                                            ) As Boolean

        Try
            Dim rptEmbeded As String

            If bSHOWbACKGROUND Then
                rptEmbeded = "ELTAREN.rptVirmanListPicture.rdlc"
            Else
                rptEmbeded = "ELTAREN.rptVirmanList.rdlc"
            End If


            myReport.ReportEmbeddedResource = rptEmbeded
            Dim rprDataSource As New ReportDataSource
            ' Columns are added only when missing, so calling this again on the same table reuses
            ' them instead of throwing on a duplicate column name.
            If Not dtResult.Columns.Contains("PDF417_TXT") Then
                dtResult.Columns.Add("PDF417_TXT")
            End If


            If Not dtResult.Columns.Contains("PDF417_IMG") Then
                dtResult.Columns.Add("PDF417_IMG")
            End If

            Dim sTXT As String
            Dim sImg As String = ""

            ' Each row gets a multi-line text, one field per line, in a fixed order: header,
            ' currency, amount, payer, recipient, IBAN, model, reference, purpose code and
            ' description. The order of the appends below is the order of the fields.
            For i As Integer = 0 To dtResult.Rows.Count - 1

                Try
                    sImg = ""
                    sTXT = ""

                    ' The first two lines are the fixed "HRVHUB30" header and the base currency
                    ' ISO code from the settings.
                    sTXT = "HRVHUB30" & vbCrLf & G_Postavke_DB.BASE_VALUTA_ISO & vbCrLf

                    Dim dIznos As Double
                    ' The amount is rounded to two decimals and then expressed in cents. For
                    ' example, 123.456 gives 123.46, then 12346.
                    dIznos = GetValue(dtResult.Rows(i), "UPLATNICA_IZNOS")
                    dIznos = Math.Round(dIznos, 2)
                    dIznos = Math.Round(dIznos * 100)

                    ' The cent value is left-padded with zeros to 15 characters, so 12346 becomes
                    ' "000000000012346".
                    Dim sIznos As String = dIznos.ToString.PadLeft(15, "0"c)
                    sTXT &= sIznos & vbCrLf

                    sTXT &= GetStringValue(dtResult.Rows(i), "PLATITELJ_LONG") & vbCrLf
                    sTXT &= GetStringValue(dtResult.Rows(i), "PRIMATELJ_LONG") & vbCrLf
                    sTXT &= GetStringValue(dtResult.Rows(i), "PRIMATELJ_IBAN") & vbCrLf
                    ' The settings table stores the model without its "HR" prefix, so the prefix
                    ' is added here.
                    sTXT &= "HR" & GetStringValue(dtResult.Rows(i), "PRIMATELJ_MODEL") & vbCrLf
                    sTXT &= GetStringValue(dtResult.Rows(i), "PRIMATELJ_POZIV_NA_BROJ") & vbCrLf

                    ' An empty purpose code is replaced with "COST", so that line is never blank.
                    If GetStringValue(dtResult.Rows(i), "SIFRA_NAMJENE") = "" Then
                        sTXT &= "COST" & vbCrLf
                    Else
                        sTXT &= GetStringValue(dtResult.Rows(i), "SIFRA_NAMJENE") & vbCrLf
                    End If

                    ' The description is the last field and gets no trailing line break.
                    sTXT &= GetStringValue(dtResult.Rows(i), "OPIS_PLACANJA")
                    dtResult.Rows(i)("PDF417_TXT") = sTXT

                    ' The finished text is turned into an image string that the layout displays
                    ' from the PDF417_IMG column. The text is also kept in PDF417_TXT.
                    sImg = Get_2D_BarCodeImageString(sTXT)
                    dtResult.Rows(i)("PDF417_IMG") = sImg


                Catch ex As Exception
                    ' Rethrowing sends any failure on a single row to the outer Catch. The whole
                    ' printout is abandoned, and rows already processed keep their new values.
                    sTXT = ""
                    Throw
                End Try

            Next

            ' Rows whose amount is zero still get barcode data, but this filter keeps them out of
            ' the report, so no empty slips are printed.
            Dim dvFilter As New DataView(dtResult)
            dvFilter.RowFilter = "NOT UPLATNICA_IZNOS=0"

            rprDataSource.Name = "dsUplatnice"
            rprDataSource.Value = dvFilter
            myReport.DataSources.Clear()
            myReport.DataSources.Add(rprDataSource)

            Return True

        Catch ex As Exception
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Same binding as the issued-invoice list, but with the incoming-invoice layout. It binds one
    ''' "dtRacuniLista" dataset and sends the company and filter parameters.
    ''' </summary>
    Public Function FIN_ISPIS_UlazniRacuniLista(ByRef myReport As LocalReport _
                                                            , ByVal dtResult As DataTable _
                                                            , ByVal sFilter As String
                                                            ) As Boolean
        Try

            Dim rptEmbeded As String = "ELTAREN.rpt_FIN_UlazniRacuniLista.rdlc"
            myReport.ReportEmbeddedResource = rptEmbeded

            Dim rprDataSource As New ReportDataSource
            Dim ds As DataSet

            rprDataSource.Name = "dtRacuniLista"
            Dim dv As New System.Data.DataView(dtResult)
            rprDataSource.Value = dv

            myReport.DataSources.Clear()
            myReport.DataSources.Add(rprDataSource)

            Dim myParams As New List(Of ReportParameter)
            Dim sCompany As String
            Dim DATA_B1 As String
            Dim DATA_B2 As String
            Dim sBuyer As String = ""


            sCompany = G_Postavke_DB.COMPANY.CompanyName
            DATA_B1 = G_Postavke_DB.COMPANY_DATA_B1
            DATA_B2 = G_Postavke_DB.COMPANY_DATA_B2


            myParams.Add(New ReportParameter("COMPANY", sCompany, True))
            myParams.Add(New ReportParameter("COMPANY_DATA_B1", DATA_B1, True))
            myParams.Add(New ReportParameter("COMPANY_DATA_B2", DATA_B2, True))
            myParams.Add(New ReportParameter("FILTER", sFilter, True))


            myReport.SetParameters(myParams)

            Return True

        Catch ex As Exception
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

    End Function

End Class
