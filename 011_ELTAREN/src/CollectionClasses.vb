' Classes that hold one finance or service record in public fields, load it from a data-access
' object built on G_ConString and send it back to that object to insert, update or delete.
' Constructors that take a key store it and call Refresh at once, so a missing record fails during
' construction. Each persistence method creates its own data-access instance per call, and no
' connection is kept between calls. Failures are rethrown as plain Exception objects, and some
' paths also show a message box before rethrowing or instead of throwing.
Imports Infragistics.Win.UltraWinGrid
Imports DRATATO

''' <summary>
''' One price-list entry keyed by ID; Refresh fills the fields from a joined row, and Insert and
''' Update pass the whole object to the CJENICI methods.
''' </summary>
Public Class FIN_CjenikItem

    Private m_oDB As DAL_DB_FINANCE

    Public ID As Integer
    Public COMPANY_ID As Integer
    Public COMPANY_NAME As String

    Public ART_ID As Integer
    Public ART_NAZIV As String
    Public ART_SIFRA As String
    Public ART_VPC As String

    Public ART_GROUP_ID As Integer
    Public ART_GROUP As String

    Public DISCOUNT As Double
    Public PRICE As Double
    Public [DESC] As String

    Public DATE_CREATED As Date
    Public USER_ID_CREATED As Integer
    Public TYPE_ID As Integer
    ''' <summary>
    ''' ID must be set before Refresh because Refresh looks the record up by the current ID.
    ''' </summary>
    Public Sub New(iID As Integer)
        ID = iID
        Refresh()
    End Sub

    ''' <summary>
    ''' Leaves every field at its default, so ID is 0 until Insert assigns the stored key.
    ''' </summary>
    Public Sub New()

    End Sub

    Public Sub Refresh()
        Try
            Dim oDB As New DAL_DB_FINANCE(G_ConString)
            Dim oRow As DataRow
            ' Only the first returned row is read; any further rows are ignored.
            Dim dtData As DataTable = oDB.CJENICI_GetByID(ID)


            ' When no row comes back, the method returns without error and all fields keep their
            ' previous values, unlike FIN_Recept.Refresh, which throws.
            If dtData.Rows.Count > 0 Then
                oRow = dtData.Rows(0)

                If Not oRow Is Nothing Then
                    ' ID is overwritten with the stored CJ_ID, and the name fields below come from
                    ' joined columns of the same row.
                    ID = GetValue(oRow, "CJ_ID")
                    COMPANY_ID = GetValue(oRow, "CJ_COMPANY_ID")
                    ART_ID = GetValue(oRow, "CJ_ART_ID")

                    ART_GROUP_ID = GetValue(oRow, "CJ_ART_GROUP_ID")
                    DISCOUNT = GetValue(oRow, "CJ_DISCOUNT")
                    PRICE = GetValue(oRow, "CJ_PRICE")
                    [DESC] = GetValue(oRow, "CJ_DESC")
                    DATE_CREATED = GetValue(oRow, "DATE_CREATED")
                    USER_ID_CREATED = GetValue(oRow, "USER_ID_CREATED")

                    COMPANY_NAME = GetStringValue(oRow, "CompanyName")

                    ' ART_VPC is declared as String, so the ART_PRICE value is stored in its text
                    ' form rather than as a number.
                    ART_VPC = GetValue(oRow, "ART_PRICE")
                    ART_SIFRA = GetStringValue(oRow, "ART_SIFRA")
                    ART_NAZIV = GetStringValue(oRow, "ART_NAZIV")
                    TYPE_ID = GetValue(oRow, "CJ_TYPE_ID")
                    ART_GROUP = GetStringValue(oRow, "AG_NAME")
                End If
            End If

        Catch ex As Exception
            ' Rethrows as a plain Exception carrying the original message, with the original
            ' exception as its inner exception. Callers cannot catch a specific exception type from these classes.
            Throw New Exception(ex.Message, ex)
        End Try
    End Sub
    Public Sub Insert()
        Dim oDB As New DAL_DB_FINANCE(G_ConString)
        Try
            ' Only ID is updated after the insert; joined fields such as COMPANY_NAME and
            ' ART_GROUP keep whatever the caller set until Refresh is called.
            ID = oDB.CJENICI_Insert(Me)

        Catch ex As Exception
            Throw New Exception(ex.Message, ex)
        End Try
    End Sub
    Public Sub Update()
        Dim oDB As New DAL_DB_FINANCE(G_ConString)
        Try

            oDB.CJENICI_Update(Me)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex)
        End Try
    End Sub
    Public Sub Delete()
        Dim oDB As New DAL_DB_FINANCE(G_ConString)
        Try

            ' Deletes by ID only; the object's fields, including ID, stay as they were.
            oDB.CJENICI_Delete(ID)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex)
        End Try
    End Sub

End Class
''' <summary>
''' Holds one record's header values plus the raw header and item tables from the same DataSet,
''' which Insert and Update reload after writing.
''' </summary>
Public Class FIN_Recept
    Public ID As Integer
    Public CONTACT_NAME As String
    Public CONTACT_ID As Guid

    Public POTVRDA_BROJ As String
    Public LABEL As String
    Public KATEGORIJA As String
    Public ISPOSTAVA_NAME As String
    Public ISPOSTAVA_ADDRESS As String
    Public ISPOSTAVA_TOWN As String
    Public ISPOSTAVA_ID As Integer

    Public MATICNI_BROJ_OSIURANIKA As String
    Public BROJ_DOPUNSKOG_OSIGURANJA As String
    Public DATUM_NARUDZBE_POMAGALA As Date
    Public DATUM_IZDAVANJA_POMAGALA As Date

    Public IZNOS_TOTAL As Double
    Public IZNOS_OSIURANE_OSOBE As Double
    Public IZNOS_DOPUNSKO As Double
    Public IZNOS_DOPUNSKO_PDV As Double
    Public IZNOS_OSNOVNO As Double
    Public IZNOS_OSNOVNO_PDV As Double

    Public DATE_CREATED As Date
    Public USER_CREATED_ID As Integer
    Public USER_CREATED As String

    Public AKTIVNOST_OSNOVNO As String
    Public AKTIVNOST_DOPUNSKO As String
    Public IDENTIFIKACIJA_OSIGURANIKA_1 As String
    Public IDENTIFIKACIJA_OSIGURANIKA_2 As String
    Public EU_ISKAZNICA_BROJ As String

    Public BILL_ID As Integer
    Public BILL_LABEL As String
    Public NAPOMENA As String
    Public SO_ID As Integer
    Public SO_LABEL As String

    Public HZZO_FILE_NUMBER As Integer
    Public HZZO_FILE_YEAR As Integer

    Public IS_FREE As Boolean
    Public dtStavke As DataTable
    Public dtZaglavlje As DataTable

    Public dtImput As DataTable
    Public Sub Refresh()
        Dim oDB As New DAL_DB_FINANCE(G_ConString)
        Try

            ' Table 0 is expected to hold the header row, and table 1 becomes dtStavke, so the
            ' DataSet must contain at least two tables whenever a header row exists.
            Dim ds As DataSet = oDB.RECEPT_GetByID(ID)
            If ds.Tables(0).Rows.Count > 0 Then

                ' Every field is read from the first row of table 0, including joined labels such
                ' as BL_LABEL, SO_LABEL and the ISPOSTAVA columns.
                ID = GetValue(ds.Tables(0).Rows(0), "RCPT_ID")
                LABEL = GetStringValue(ds.Tables(0).Rows(0), "RCPT_LABEL")
                CONTACT_NAME = GetValue(ds.Tables(0).Rows(0), "CONTACT_NAME")
                CONTACT_ID = GetValue(ds.Tables(0).Rows(0), "RCPT_CONTACT_ID")
                POTVRDA_BROJ = GetValue(ds.Tables(0).Rows(0), "RCPT_POTVRDA_BROJ")
                KATEGORIJA = GetValue(ds.Tables(0).Rows(0), "RCPT_KATEGORIJA")
                MATICNI_BROJ_OSIURANIKA = GetValue(ds.Tables(0).Rows(0), "RCPT_MATICNI_BROJ_OSIURANIKA")
                BROJ_DOPUNSKOG_OSIGURANJA = GetValue(ds.Tables(0).Rows(0), "RCPT_BROJ_DOPUNSKOG_OSIGURANJA")
                DATUM_NARUDZBE_POMAGALA = GetValue(ds.Tables(0).Rows(0), "RCPT_DATUM_NARUDZBE_POMAGALA")
                DATUM_IZDAVANJA_POMAGALA = GetValue(ds.Tables(0).Rows(0), "RCPT_DATUM_IZDAVANJA_POMAGALA")

                IZNOS_TOTAL = GetValue(ds.Tables(0).Rows(0), "RCPT_IZNOS_TOTAL")
                IZNOS_OSIURANE_OSOBE = GetValue(ds.Tables(0).Rows(0), "RCPT_IZNOS_OSIURANE_OSOBE")
                IZNOS_DOPUNSKO = GetValue(ds.Tables(0).Rows(0), "RCPT_IZNOS_DOPUNSKO")
                IZNOS_DOPUNSKO_PDV = GetValue(ds.Tables(0).Rows(0), "RCPT_IZNOS_DOPUNSKO_PDV")
                IZNOS_OSNOVNO = GetValue(ds.Tables(0).Rows(0), "RCPT_IZNOS_OSNOVNO")
                IZNOS_OSNOVNO_PDV = GetValue(ds.Tables(0).Rows(0), "RCPT_IZNOS_OSNOVNO_PDV")
                DATE_CREATED = GetValue(ds.Tables(0).Rows(0), "RCPT_DATE_CREATED")
                USER_CREATED_ID = GetValue(ds.Tables(0).Rows(0), "RCPT_USER_CREATED_ID")

                AKTIVNOST_OSNOVNO = GetValue(ds.Tables(0).Rows(0), "RCPT_AKTIVNOST_OSNOVNO")
                AKTIVNOST_DOPUNSKO = GetValue(ds.Tables(0).Rows(0), "RCPT_AKTIVNOST_DOPUNSKO")
                IDENTIFIKACIJA_OSIGURANIKA_1 = GetValue(ds.Tables(0).Rows(0), "RCPT_IDENTIFIKACIJA_OSIGURANIKA_1")
                IDENTIFIKACIJA_OSIGURANIKA_2 = GetValue(ds.Tables(0).Rows(0), "RCPT_IDENTIFIKACIJA_OSIGURANIKA_2")
                EU_ISKAZNICA_BROJ = GetValue(ds.Tables(0).Rows(0), "RCPT_EU_ISKAZNICA_BROJ")
                NAPOMENA = GetValue(ds.Tables(0).Rows(0), "RCPT_NAPOMENA")
                BILL_ID = GetValue(ds.Tables(0).Rows(0), "RCPT_BILL_ID")
                BILL_LABEL = GetStringValue(ds.Tables(0).Rows(0), "BL_LABEL")
                SO_ID = GetValue(ds.Tables(0).Rows(0), "RCPT_SO_ID")
                SO_LABEL = GetStringValue(ds.Tables(0).Rows(0), "SO_LABEL")
                ISPOSTAVA_ID = GetValue(ds.Tables(0).Rows(0), "RCPT_ISPOSTAVA_ID")
                ISPOSTAVA_NAME = GetStringValue(ds.Tables(0).Rows(0), "ISPOSTAVA_NAZIV")
                ISPOSTAVA_TOWN = GetStringValue(ds.Tables(0).Rows(0), "ISPOSTAVA_MJESTO")
                ISPOSTAVA_ADDRESS = GetStringValue(ds.Tables(0).Rows(0), "ISPOSTAVA_ULICA")
                HZZO_FILE_NUMBER = GetValue(ds.Tables(0).Rows(0), "RCPT_HZZO_FILE_NUMBER")
                HZZO_FILE_YEAR = GetValue(ds.Tables(0).Rows(0), "RCPT_HZZO_FILE_YEAR")
                IS_FREE = GetValue(ds.Tables(0).Rows(0), "RCPT_IS_FREE")
                ' The tables themselves are also kept, so callers can bind or read columns that
                ' have no matching field.
                dtZaglavlje = ds.Tables(0)
                dtStavke = ds.Tables(1)
                ' LABEL is trimmed only after all reads, so it holds no surrounding spaces.
                LABEL = LABEL.Trim

            Else
                ' This is raised inside the Try, so the Catch below rewraps it; the rewrapped
                ' exception's inner exception is Nothing and only the message remains.
                Throw New Exception("Izbrisan iz baze!!")
            End If

        Catch ex As Exception
            ' The new exception keeps only the message and the caught exception's own
            ' InnerException; the caught exception itself is not attached.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    ''' <summary>
    ''' Construction fails with an exception when the ID no longer matches a stored record, because
    ''' Refresh throws on an empty result.
    ''' </summary>
    Public Sub New(iID As Integer)
        ID = iID
        Refresh()
    End Sub

    Public Sub New()

    End Sub
    Public Sub Insert()
        Dim oDB As New DAL_DB_FINANCE(G_ConString)
        Try
            ID = oDB.RECEPT_Insert(Me)
            ' Reloading after the insert fills the joined labels and both tables from the store;
            ' if the reload fails, the insert has already happened and the exception still
            ' propagates.
            Refresh()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Sub Update()
        Dim oDB As New DAL_DB_FINANCE(G_ConString)
        Try

            oDB.RECEPT_Update(Me)
            ' Refreshes after writing, so any values the store changes on update are read back
            ' into the fields.
            Refresh()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Sub Delete()
        Dim oDB As New DAL_DB_FINANCE(G_ConString)
        Try

            ' RECEPT_Delete reports refusals through return codes: -1 and -2 each show an
            ' information message and leave the method. Any other value is treated as done with no
            ' further action, and in every case Delete returns normally, so a refusal is visible
            ' only through the message box.
            Dim iRet As Integer = oDB.RECEPT_Delete(ID)
            If iRet = -1 Then
                MessageBox.Show(GetErrorMessage("Dozvoljeno je brisanje samo zadnjeg recepta!"), "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            ElseIf iRet = -2 Then
                MessageBox.Show(GetErrorMessage("Nije dozvoljeno brisanje prodajnog naloga jer povezan s računima!"), "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

End Class
''' <summary>
''' One item line of a FIN_Recept, filled from a DataRow supplied by the caller and written through
''' the RECEPT_STAVKE methods.
''' </summary>
Public Class FIN_ReceptStavkaItem
    Private m_oDB As DAL_DB_FINANCE
    Private m_dtArtical As DataTable

    Public ID As Integer
    Public RECEPT_ID As Integer
    Public POMAGALO_ID As Integer
    Public TAX_ID As Integer
    Public TAX_VALUE As Double

    Public POMAGALO As String
    Public MPC As Double
    Public VPC As Double
    Public KOLICINA As Double
    Public IZNOS_STAVKE_MPC As Double
    Public DELETED As Boolean
    Public Sub New()

    End Sub
    ''' <summary>
    ''' RECEPT_ID comes from the iSELLER_ORDERID argument, not from the row, and a Nothing row
    ''' leaves every field at its default without throwing.
    ''' </summary>
    Public Sub New(oRow As DataRow, iSELLER_ORDERID As Integer)
        Try

            If Not oRow Is Nothing Then
                RECEPT_ID = iSELLER_ORDERID
                ID = GetValue(oRow, "ID")
                POMAGALO_ID = GetValue(oRow, "POMAGALO_ID")
                TAX_ID = GetValue(oRow, "TAX_ID")
                TAX_VALUE = GetValue(oRow, "TAX_VALUE")
                POMAGALO = GetValue(oRow, "POMAGALO")
                MPC = GetValue(oRow, "MPC")
                VPC = GetValue(oRow, "VPC")
                KOLICINA = GetValue(oRow, "KOLICINA")
                ' IZNOS_STAVKE_MPC is taken as stored in MPC_TOTAL; it is not computed here from
                ' MPC and KOLICINA.
                IZNOS_STAVKE_MPC = GetValue(oRow, "MPC_TOTAL")
                DELETED = GetValue(oRow, "DELETED")

            End If


        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Sub Insert()
        Dim oDB As New DAL_DB_FINANCE(G_ConString)
        Try
            ' Only ID is assigned from the insert result; the other fields keep the values that
            ' were sent.
            ID = oDB.RECEPT_STAVKE_Insert(Me)

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Sub Update()
        Dim oDB As New DAL_DB_FINANCE(G_ConString)
        Try

            oDB.RECEPT_STAVKE_Update(Me)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Sub Delete()
        Dim oDB As New DAL_DB_FINANCE(G_ConString)
        Try

            oDB.RECEPT_STAVKE_Delete(ID)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

End Class

''' <summary>
''' One catalogue entry loaded by key through the RECEPT_POMAGALA methods, with PDV read from the
''' joined tax value.
''' </summary>
Public Class FIN_ReceptPomagalo

    Public ID As Integer
    Public NAZIV As String
    Public SIFRA As String
    Public CIJENA_MPC As Double

    Public CIJENA_VPC As Double
    Public IS_ACTIVE As Double
    Public TAXES_ID As Integer
    Public PDV As Double

    ''' <summary>
    ''' Loads immediately; a missing record or a data-access failure shows a message box and then
    ''' also throws, so callers get both.
    ''' </summary>
    Public Sub New(iID As Integer)

        Dim oDB As New DAL_DB_FINANCE(G_ConString)
        Dim oRow As DataRow
        Try
            Dim dtData As DataTable = oDB.RECEPT_POMAGALA_GetByID(iID)

            If dtData.Rows.Count > 0 Then
                oRow = dtData.Rows(0)

                ID = GetValue(oRow, "PMG_ID")
                NAZIV = GetValue(oRow, "PMG_NAZIV")
                SIFRA = GetValue(oRow, "PMG_SIFRA")
                CIJENA_MPC = GetValue(oRow, "PMG_CIJENA_MPC")
                CIJENA_VPC = GetValue(oRow, "PMG_CIJENA_VPC")
                TAXES_ID = GetValue(oRow, "PMG_TAX_ID")
                ' PDV comes from the joined TAX_VALUE column, while TAXES_ID holds the key stored
                ' on the entry.
                PDV = GetValue(oRow, "TAX_VALUE")
                IS_ACTIVE = GetValue(oRow, "PMG_IS_ACTIVE")
            Else
                ' A new empty Exception is attached as the inner exception, so the Catch below
                ' rewraps with a non-Nothing inner exception.
                Throw New Exception("Ne postoji!", New Exception)
            End If
        Catch ex As Exception
            ' Every failure in the Try, not only the missing-row case, is shown to the user before
            ' it is rethrown.
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub


    Public Sub New()

    End Sub

    Public Sub Insert()
        Dim oDB As New DAL_DB_FINANCE(G_ConString)
        Try
            ID = oDB.RECEPT_POMAGALA_Insert(Me)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Sub Update()
        Dim oDB As New DAL_DB_FINANCE(G_ConString)
        Try

            oDB.RECEPT_POMAGALA_Update(Me)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Sub Delete()
        Dim oDB As New DAL_DB_FINANCE(G_ConString)
        Try

            oDB.RECEPT_POMAGALA_Delete(ID)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
End Class
''' <summary>
''' A record keyed by the Guid ID_UQ, checked and deleted through DAL_DB_SERVIS SRV_RADNJE methods.
''' </summary>
Public Class FIN_Napojnica

    Dim oDB As DAL_DB_SERVIS
    Public ID_UQ As Guid
    Public DATE_DOCUMENT As Date
    Public BL_FIS_NAPOJNICA_TOTAL As Double
    Public BL_FIS_NAPOJNICA_DATE As Date
    Public BL_FIS_NAPOJNICA_UUID As Guid
    Public BL_FIS_NAPOJNICA_IS_FISCALIZED As Boolean
    Public BL_NAPOJNICA_PAY_ID As Integer
    Public NAPOJNICA_PAY As String
    Public NAPOJNICA_PAYTYPE_FISKAL_SIGN As String
    Public BL_ID As Integer
    ''' <summary>
    ''' Refresh succeeds when the lookup returns at least one row; an empty result shows a message
    ''' box and throws.
    ''' </summary>
    Public Sub Refresh()
        Dim oDB As New DAL_DB_SERVIS(G_ConString)
        oDB = New DAL_DB_SERVIS(G_ConString)

        Try

            Dim dtData As DataTable = oDB.SRV_RADNJE_GetBY_ID(ID_UQ)


            If dtData.Rows.Count > 0 Then

            Else
                Throw New Exception("Ne postoji!", New Exception)
            End If


        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    ''' <summary>
    ''' Construction runs Refresh, so an unknown Guid causes a message box and an exception here.
    ''' </summary>
    Public Sub New(gID As Guid)
        ID_UQ = gID
        Refresh()
    End Sub
    Public Sub Update()
        oDB = New DAL_DB_SERVIS(G_ConString)
        Try

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Sub
    Public Sub Delete()
        oDB = New DAL_DB_SERVIS(G_ConString)
        Try

            ' Deletes by ID_UQ only; the object's fields stay as they were.
            oDB.SRV_RADNJE_Delete(ID_UQ)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Sub
    ''' <summary>
    ''' A Nothing grid row shows a message box and throws; a non-null row completes construction
    ''' with fields at their defaults.
    ''' </summary>
    Public Sub New(oRow As UltraGridRow)

        Try

            If oRow IsNot Nothing Then


            Else
                Throw New Exception("Ne postoji!", New Exception)
            End If


        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Throw New Exception(ex.Message, ex.InnerException)
        End Try


    End Sub
    Public Sub New()

    End Sub



End Class
