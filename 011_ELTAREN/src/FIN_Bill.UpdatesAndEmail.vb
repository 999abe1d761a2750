' Partial FIN_Bill members that persist bill changes, build e-mail parts, render the bill as a
' Base64 PDF and start the UBL 2.1 e-invoice export. Each update method creates a finance
' data-access object from the global connection string and passes it the bill or some of its
' fields. Most of them then call Refresh, so the in-memory fields match what was stored. Update
' and Delete run AutoTransferProlazno after a successful write, and Update also runs
' Loyaltytransfer, so both follow-on steps see the stored state. Most failures are rethrown, but
' the debt note, PDF and e-invoice methods show the message instead, and GetBillMail silently
' returns an empty string.
Imports Microsoft.Reporting.WinForms
Imports System.ComponentModel
Imports System.Web.Script.Serialization
Imports DRATATO
Imports System.IO
Imports System.Xml
Imports System.Security.Cryptography.Xml
Imports System.Net.Http
Imports Newtonsoft.Json
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography

Partial Public Class FIN_Bill

    Public Sub Update()
        Dim dal_fin As New DAL_DB_FINANCE(G_ConString)

        Try
            ' Order matters: the bill is written and reloaded before the transfer steps run, so
            ' they work from stored values rather than unsaved edits.
            dal_fin.BILL_Update(Me)
            Refresh()

            ''========= PROLAZNO
            AutoTransferProlazno()

            '' izdana pokladna 
            Loyaltytransfer()

        Catch ex As Exception
            ' Callers get a plain Exception carrying the original message and inner exception, not
            ' the original exception type or stack trace.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Sub CheckOpenAvans_and_upadte_reference()
        Dim dal_fin As New DAL_DB_FINANCE(G_ConString)

        Try
            dal_fin.BILLS_UpdateStornAvansReference(Me)
            Refresh()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Sub UpdateFiskal()
        Dim dal_fin As New DAL_DB_FINANCE(G_ConString)

        Try
            dal_fin.BILL_Update_Fiskal(Me)
            Refresh()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Sub UpdateFiskal2()
        Dim dal_fin As New DAL_DB_FINANCE(G_ConString)

        Try
            ' Only the ID and the two second-fiscalization fields are sent here, so other unsaved
            ' edits to the bill are not written by this call.
            dal_fin.BILL_Update_Fiskal_F2(ID, BL_FISK2_ID, BL_FISK2_DATE)
            Refresh()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub UpdateFiskal_EVID_DOC()
        Dim dal_fin As New DAL_DB_FINANCE(G_ConString)

        Try
            dal_fin.BILL_Update_Fiskal_F2_EVID_DOC(ID, Me.BL_FISK2_ID_POREZNA_EVID_DOC)
            Refresh()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub Update_NAPOJNICA()
        Dim dal_fin As New DAL_DB_FINANCE(G_ConString)

        Try
            dal_fin.BILL_Update_NAPOJNICA(Me)
            Refresh()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub UpdateZastitnikod()
        Dim dal_fin As New DAL_DB_FINANCE(G_ConString)

        Try
            ' No Refresh follows, so the object keeps the values the caller set rather than
            ' reloading them from the database.
            dal_fin.BILL_UpdateZastitniKod(Me)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub BILL_UpdateFIS_BILL_SEND()
        Dim dal_fin As New DAL_DB_FINANCE(G_ConString)

        Try
            dal_fin.BILL_UpdateFIS_BILL_SEND(Me)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub Update_Napomena_With_Debt()
        ' A bill with no partner (COMPANY_ID 0) gets no debt note and is not refreshed.
        If Me.COMPANY_ID = 0 Then Return ''nema partnera => nema duga 

        Dim dal_fin As New DAL_DB_FINANCE(G_ConString)
        Dim dblSaldoOnDate As Double
        Dim dt As DataTable
        Try
            dt = dal_fin.IZV_FIN_OTVORENI_IZNOS(Me)

            ' Reads the open balance from the first row only, so an empty result throws and lands
            ' in the catch below.
            dblSaldoOnDate = CDbl(GetValue(dt.Rows(0), "OTVORENO"))

            ' Only a positive open balance adds text, so a zero balance or a credit leaves the
            ' note unchanged.
            If dblSaldoOnDate > 0 Then
                Dim sText As String = SetControlStatic("Na dan izdavanja računa (ne uključujući ovaj račun), dug iznosi: XXXX " + G_Postavke_DB.BASE_VALUTA_ISO, "FIN_BILL_DEBT_TEXT", False)
                ' If the stored wording has no XXXX placeholder, the formatted balance is appended
                ' at the end; otherwise it replaces the placeholder.
                If sText.IndexOf("XXXX") = -1 Then
                    sText = sText & DoubleToString(dblSaldoOnDate)
                Else
                    sText = sText.Replace("XXXX", DoubleToString(dblSaldoOnDate))
                End If
                Me.DESCRIPTION = DESCRIPTION & vbNewLine & sText
                ' The note is appended on a new line, and Trim drops the leading line break when
                ' DESCRIPTION was empty.
                Me.DESCRIPTION = Me.DESCRIPTION.Trim
                dal_fin.BILL_Update_Napomena(Me)
            End If
            ' Refresh runs even when no text was written, so positive-balance or not, the object
            ' is reloaded.
            Refresh()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Public Sub UpdateTecaj()
        Dim dal_fin As New DAL_DB_FINANCE(G_ConString)

        Try
            dal_fin.BILL_Update_Tecaj(Me)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub Delete()
        Dim dal_fin As New DAL_DB_FINANCE(G_ConString)
        Dim iReturn As Integer

        Try
            ' A return of -1 means only the latest bill may be deleted and -2 means deletion is
            ' not allowed; any other value counts as success and triggers the transfer step.
            iReturn = dal_fin.BILL_Delete(Me.ID)

            If iReturn = -1 Then
                MessageBox.Show(GetErrorMessage("Dozvoljeno je brisanje samo zadnjeg računa!"),
                                "Info",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Information)
            ElseIf iReturn = -2 Then
                MessageBox.Show(GetErrorMessage("Nije dozvoljeno brisanje računa!"),
                                "Info",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Information)
            Else
                ''============= PROLAZNO
                AutoTransferProlazno()

            End If
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub FixBillToFiskal()
        Try

            ' The send time is reset on every call, while the UUID and protective code are
            ' generated only when blank, so repeated calls keep them.
            Me.Fisk_fis_vrijeme_slanja = Now
            If Me.Fisk_uuid.Trim = "" Then Me.Fisk_uuid = System.Guid.NewGuid.ToString()
            If Me.Fisk_zastitni_kod.Trim = "" Then
                ' The protective code is computed from the company OIB, document date, number,
                ' premise and device marks and the fiscal total, so those must be final before
                ' this runs.
                Me.Fisk_zastitni_kod = G_CERTIFIKAT.Dohvati_ZASTITNI_KOD(G_Postavke_DB.COMPANY.OIB, Me.DATE_DOCUMENT, CStr(BROJ), Me.Fisk_ozn_pos_pros, Me.Fisk_ozn_nap_uredaja, Me.Fisk_total)
            End If
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Sub

    Public Function GetBillMail() As String
        Dim sReturn As String = ""

        Try
            ' Lookup order: contact e-mail, then contact alternative e-mail, then company e-mail;
            ' the first non-empty one wins.
            If Me.CONTACT_ID <> New Guid Then
                Dim bc As New BASE_Contact(CONTACT_ID)
                If bc.Email <> "" Then Return bc.Email
                If bc.EmailAlternative <> "" Then Return bc.EmailAlternative
            End If

            If Me.COMPANY_ID <> 0 Then
                Dim bcp As New BASE_Company(COMPANY_ID, "")
                If bcp.EMAIL <> "" Then Return bcp.EMAIL
            End If
        Catch ex As Exception

        End Try

        ' Reached with an empty string when no address was found or a lookup failed.
        Return sReturn
    End Function

    Public Function GetBill_EMAIL_Message() As String
        Dim sReturn As String

        sReturn = SetControlStatic("Poštovani," & vbCrLf & "račun je u privitku mail -a." & vbCrLf & "Lijep pozdrav", "FIN_MAIL_BILL", False)

        Return sReturn
    End Function

    Public Function GetBill_EMAIL_SUBJECT() As String
        Dim sReturn As String

        ' The subject is the label, two spaces and the bill number.
        sReturn = SetControlStatic("Račun", "FIN_RACUN", False) + "  " + Me.BROJRACUNA

        Return sReturn
    End Function

    Public Function BILL_PDF_ConvertToBase64() As String
        Dim sReturn As String = ""
        Try
            Dim report = New LocalReport()
            Dim ispis As New frm_Report
            ' If the report cannot be prepared for this bill, no PDF is made and an empty string
            ' is returned.
            If ispis.FIN_ISPIS_Racun(report, Me, False, False, False) = False Then Return ""

            Dim file_path As String = System.IO.Path.GetTempPath
            Dim bprint As New BASE_PrintReport

            bprint.PrintReport(report, 0, file_path, "")
            ' The PDF is written to the temp folder under the report's DisplayName plus .PDF, and
            ' this path is rebuilt to read it back.
            file_path = file_path & CType(report, Microsoft.Reporting.WinForms.Report).DisplayName & ".PDF"

            file_path = file_path.Replace("\", "\\")
            Dim byte_file() As Byte = System.IO.File.ReadAllBytes(file_path)
            ' The whole file is read into memory and encoded; any failure is shown and an empty
            ' string returned.
            sReturn = Convert.ToBase64String(byte_file)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

        Return sReturn

    End Function

#Region "eRACUN standard UBL 2.1 - provjera podataka !!!"

    Public Function GetXML_e_RACUN() As XmlDocument
        Dim xmlRacun As XmlDocument = Nothing

        ' With And, every test is evaluated. For bill types other than 2 and 5 with no item rows,
        ' the totals are zeroed and saved before the error is thrown.
        If Me.BILL_TYPE_ID <> 2 And Me.BILL_TYPE_ID <> 5 And Me.m_dtArticals.Rows.Count = 0 Then 'ovo vrijedi samo za račun

            ''=== 12.08.2021.
            Me.Fisk_total = 0
            Me.PRICE_TOTAL = 0
            Me.PDV = 0
            Me.PRICE = 0
            Me.BL_TOTAL1 = 0
            Me.BL_TOTAL2 = 0
            Me.BL_TOTAL3 = 0
            ' This goes through Update, so the transfer steps also run for the zeroed bill.
            Me.Update()
            Throw New Exception("Greška GetXML_e_RACUN!  Račun bez stavki!!!")
        End If

        ' Only payment types whose PTF_OZNAKA is "T" may be exported.
        If GetPaymentType_PTF_OZNAKA_ByID(Me.PAYMENT_TYPE_ID) <> "T" Then Throw New Exception("Opcija nije dozvoljena za račun s načinom plaćanja: " + Me.PAYMENT_TYPE + "!")

        ' These precondition checks throw to the caller before any XML is built, unlike builder
        ' errors, which are only shown.
        If G_Postavke_DB.FIN_IS_IN_PDV = False Then
            If Me.PDV <> 0 Then Throw New Exception("Postavljeno da firma nije u sustavu pdv-a, a obračunat PDV!!!")
        End If

        If G_Postavke_DB.COMPANY_DATA_B2 = "" Then Throw New Exception("Nije postavljen tekst 'Podnožle računa'!")

        If G_Postavke_DB.COMPANY.ACCOUNT_NUMBER = "" Then Throw New Exception("Nije postavljen IBAN firme!")

        If G_Postavke_LOCAL.FIN_ERACUN_TYPE = 0 Then Throw New Exception("Nisu postavljene postavke za eRačun!")

        Try
            xmlRacun = GetXML_e_RACUN_UBL_21_FISKALIZACIJA2()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

        ' Nothing is returned when the builder failed.
        Return xmlRacun

    End Function

#End Region


End Class
