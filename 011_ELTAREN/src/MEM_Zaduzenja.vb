''' <summary>
''' Holds one membership charge and moves it between its public fields and the database through
''' DAL_DB_CLANARINE. Refresh fills every field from the first row returned for ID, and the ID
''' constructor, Insert and Update all end by calling it, so joined names and the PLACENO and
''' OTVORENO amounts come back from the query. Insert first stores the ID that the data layer
''' returns. SetPozivNaBroj and SetOpisZaduzenja build the payment reference and description from
''' the period dates, TIP_ID, identification and names, so those fields must be set before either is
''' called. GetBillMail reads an address from the linked contact, and Delete reports when the data
''' layer refuses the removal.
''' </summary>
Public Class MEM_Zaduzenja

    Private m_oDB As DAL_DB_CLANARINE

    Public ID As Integer
    Public CONTACT_ID As System.Guid
    Public ContactName As String
    Public MEM_ID As Integer
    Public MEM_IDENTIFICATION As String
    Public COMPANY_ID As Integer
    Public COMPANY As String
    Public DATE_ZADUZENJA As Date
    Public DATUM_VALUTE As Date
    Public DATE_PERIOD_START As Date
    Public DATE_PERIOD_STOP As Date
    Public MEM_MTY_ID As Integer
    Public MTY_NAZIV As String
    Public DESCRIPTION As String
    Public POZIV_NA_BROJ As String
    Public IZNOS As Double
    Public OTVORENO As Double
    Public PLACENO As Double

    Public TIP_ID As Integer
    Public TIP_NAZIV As String

    Sub New(ByVal iID As Integer)
        Me.ID = iID

        Refresh()
    End Sub

    Sub New()

    End Sub

    Public Sub Refresh()
        m_oDB = New DAL_DB_CLANARINE(G_ConString)

        Try
            Dim dtData As DataSet = m_oDB.MEM_ZADUZENJA_GetByID(Me.ID)
            If dtData.Tables(0).Rows.Count > 0 Then

                Me.ID = GetValue(dtData.Tables(0).Rows(0), "ZAD_ID")
                Me.CONTACT_ID = GetValue(dtData.Tables(0).Rows(0), "ZAD_CONTACT_ID")
                Me.ContactName = GetValue(dtData.Tables(0).Rows(0), "ContactName")

                Me.MEM_MTY_ID = GetValue(dtData.Tables(0).Rows(0), "ZAD_MEM_MTY_ID")
                Me.MTY_NAZIV = GetValue(dtData.Tables(0).Rows(0), "MTY_NAZIV")

                Me.MEM_ID = GetValue(dtData.Tables(0).Rows(0), "ZAD_MEM_ID")
                Me.MEM_IDENTIFICATION = GetValue(dtData.Tables(0).Rows(0), "MEM_IDENTIFICATION")

                Me.DATE_ZADUZENJA = GetValue(dtData.Tables(0).Rows(0), "ZAD_DATE")
                Me.DATUM_VALUTE = GetValue(dtData.Tables(0).Rows(0), "ZAD_DATUM_VALUTE")

                Me.DATE_PERIOD_START = GetValue(dtData.Tables(0).Rows(0), "ZAD_DATE_PERIOD_START")
                Me.DATE_PERIOD_STOP = GetValue(dtData.Tables(0).Rows(0), "ZAD_DATE_PERIOD_STOP")

                Me.IZNOS = GetValue(dtData.Tables(0).Rows(0), "ZAD_IZNOS")
                Me.DESCRIPTION = GetValue(dtData.Tables(0).Rows(0), "ZAD_OPIS")
                Me.POZIV_NA_BROJ = GetValue(dtData.Tables(0).Rows(0), "ZAD_POZIV_NA_BROJ")

                Me.PLACENO = GetValue(dtData.Tables(0).Rows(0), "PLACENO")
                Me.OTVORENO = GetValue(dtData.Tables(0).Rows(0), "OTVORENO")

                Me.COMPANY_ID = GetValue(dtData.Tables(0).Rows(0), "ZAD_COMPANY_ID")
                Me.COMPANY = GetValue(dtData.Tables(0).Rows(0), "CompanyName")

                Me.TIP_ID = GetValue(dtData.Tables(0).Rows(0), "ZAD_TIP_ID")
                Me.TIP_NAZIV = GetValue(dtData.Tables(0).Rows(0), "ZT_NAZIV")
            Else
                Throw New Exception("Nema ZADUŽENJA!")
            End If
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Function GetBillMail() As String
        Dim r As String = ""
        Try
            If Not Me.CONTACT_ID.Equals(Nothing) Then
                Dim c As New BASE_Contact(Me.CONTACT_ID)
                If Not c.Email = "" Then
                    Return c.Email
                ElseIf Not c.EmailAlternative = "" Then
                    Return c.EmailAlternative
                End If
            End If
        Catch ex As Exception

        End Try
        Return r
    End Function
    Public Sub Insert()
        Dim m_oDB As New DAL_DB_CLANARINE(G_ConString)

        Try
            Me.ID = m_oDB.MEM_ZADUZENJA_Insert(Me)
            Refresh()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Sub Update()
        Dim m_oDB As New DAL_DB_CLANARINE(G_ConString)

        Try
            m_oDB.MEM_ZADUZENJA_Update(Me)
            Refresh()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Sub

    Public Sub Delete()
        Dim m_oDB As New DAL_DB_CLANARINE(G_ConString)

        Try
            Dim iRetVal As Integer = m_oDB.MEM_ZADUZENJA_Delete(Me.ID)

            If iRetVal = -1 Then
                MessageBox.Show(GetErrorMessage("Dozvoljeno je brisanje samo zadnjeg unosa!"), "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Sub

    Public Sub SetPozivNaBroj()

        Try
            ' ts.Days counts whole days from start to stop. The stop date is the period's last
            ' day, as the callers set it: a month from the 1st ends on the last day of that
            ' month, and a year from 1 January ends on 31 December.
            Dim ts As TimeSpan = Me.DATE_PERIOD_STOP.Subtract(Me.DATE_PERIOD_START)

            Me.DESCRIPTION = Me.ContactName & "   Br: " & Me.MEM_IDENTIFICATION & vbNewLine & Me.MTY_NAZIV
            If TIP_ID = 1 Then
                If Me.DATE_PERIOD_STOP.Date = Me.DATE_PERIOD_START.Date.AddMonths(1).AddDays(-1) Then
                    ' A one-month period gives identification-type-MMyy. For identification 123 and
                    ' type 4 that is 123-4- followed by the start month and two-digit year.
                    Me.POZIV_NA_BROJ = Me.MEM_IDENTIFICATION & "-" & Me.MEM_MTY_ID.ToString() & "-" & Me.DATE_PERIOD_START.ToString("MMyy")

                ElseIf Me.DATE_PERIOD_STOP.Date = Me.DATE_PERIOD_START.Date.AddYears(1).AddDays(-1) Then
                    Me.POZIV_NA_BROJ = Me.MEM_IDENTIFICATION & "-" & Me.MEM_MTY_ID.ToString() & "-" & Me.DATE_PERIOD_START.ToString("yyyy")
                ElseIf ts.Days > 30 Then
                    ' Periods over 30 days, other than one year, also add the start day after
                    ' month and year.
                    Me.POZIV_NA_BROJ = Me.MEM_IDENTIFICATION & "-" & Me.MEM_MTY_ID.ToString() & "-" & Me.DATE_PERIOD_START.ToString("MMyydd")
                Else
                    'custom
                    Me.POZIV_NA_BROJ = Me.MEM_IDENTIFICATION & "-" & Me.MEM_MTY_ID.ToString() & "-" & Me.DATE_PERIOD_START.ToString("MMyy")
                End If
            Else
                Me.POZIV_NA_BROJ = Me.MEM_IDENTIFICATION & "-" & Me.DATE_PERIOD_START.ToString("yyyyMMdd") & "-" & Me.TIP_ID.ToString()
            End If

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' For TIP_ID 1, only periods of one month or one year (stop on the period's last day) get the
    ''' purpose line. Other lengths keep just the name and membership type, plus the due date when
    ''' that setting is on.
    ''' </summary>
    Public Sub SetOpisZaduzenja()

        Try
            If TIP_ID = 1 Then
                Me.DESCRIPTION = Me.ContactName & "   Br: " & Me.MEM_IDENTIFICATION & vbNewLine & Me.MTY_NAZIV
                If Me.DATE_PERIOD_STOP.Date = Me.DATE_PERIOD_START.Date.AddMonths(1).AddDays(-1) Then
                    Me.DESCRIPTION = Me.DESCRIPTION & vbNewLine & SetControlStatic("Članarina za: ", "MEM_ZAD_HUB_PURPOSE", True) & Me.DATE_PERIOD_START.ToString("MM") & "/" & Me.DATE_PERIOD_START.ToString("yyyy")

                ElseIf Me.DATE_PERIOD_STOP.Date = Me.DATE_PERIOD_START.Date.AddYears(1).AddDays(-1) Then
                    Me.DESCRIPTION = Me.DESCRIPTION & vbNewLine & SetControlStatic("Članarina za: ", "MEM_ZAD_HUB_PURPOSE", True) & Me.DATE_PERIOD_START.ToString("yyyy")
                End If

                If G_Postavke_LOCAL.MEM_VIRMAN_ISPIS_VALUTA Then
                    Me.DESCRIPTION = Me.DESCRIPTION & vbNewLine & var_DatumValute & ": " & Me.DATUM_VALUTE.ToString("dd.MM.yyyy")
                End If
            Else
                Me.DESCRIPTION = Me.ContactName & "   Br: " & Me.MEM_IDENTIFICATION & vbNewLine & Me.MTY_NAZIV
                Me.DESCRIPTION = Me.DESCRIPTION & vbNewLine & Me.TIP_NAZIV
            End If

        Catch ex As Exception

        End Try

    End Sub

End Class
