' Loads, saves and deletes one record through the ZATVARANJA calls of DAL_DB_FINANCE, tying a
' transaction to an incoming bill, a bill or a MEM_Zaduzenja entry. The ID constructor fills every
' field from the first row that ZATVARANJA_GetByID returns. Insert and Update pass the whole
' object to the data layer and then call TransactionIBAN_TO_COMPANY. That call may copy the
' transaction's RACUN_DUZ_VJER onto the linked company's ACCOUNT_NUMBER after asking the user Yes
' or No. Delete needs only ID.
Imports DRATATO

Public Class FIN_Zatvaranje

    ''' <summary>
    ''' The constructor and each of Insert, Update and Delete assign a new instance here, so no call
    ''' depends on one made earlier.
    ''' </summary>
    Dim oDB As DAL_DB_FINANCE

    Private m_ID As Integer
    Public Property ID() As Integer
        Get
            Return m_ID
        End Get
        Set(ByVal Value As Integer)
            m_ID = Value
        End Set
    End Property

    Private m_USER_NAZIV As String
    Public Property USER_NAZIV() As String
        Get
            Return m_USER_NAZIV
        End Get
        Set(ByVal Value As String)
            m_USER_NAZIV = Value
        End Set
    End Property

    Private m_USER_ID As Integer
    Public Property USER_ID() As Integer
        Get
            Return m_USER_ID
        End Get
        Set(ByVal Value As Integer)
            m_USER_ID = Value
        End Set
    End Property

    Private m_TRANSACTION_ID As Integer
    Public Property TRANSACTION_ID() As Integer
        Get
            Return m_TRANSACTION_ID
        End Get
        Set(ByVal Value As Integer)
            m_TRANSACTION_ID = Value
        End Set
    End Property
    Private m_TRANSACTION_NAME As String
    Public Property TRANSACTION_NAME() As String
        Get
            Return m_TRANSACTION_NAME
        End Get
        Set(ByVal Value As String)
            m_TRANSACTION_NAME = Value
        End Set
    End Property

    ''' <summary>
    ''' These public fields have no property wrappers; among the shown code only the ID constructor
    ''' fills them.
    ''' </summary>
    Public TRANSACTION_ID2 As Integer
    Public TRANSACTION_NAME2 As String

    Private m_BILL_ID As Integer
    Public Property BILL_ID() As Integer
        Get
            Return m_BILL_ID
        End Get
        Set(ByVal Value As Integer)
            m_BILL_ID = Value
        End Set
    End Property

    Private m_BILL_NAME As String
    Public Property BILL_NAME() As String
        Get
            Return m_BILL_NAME
        End Get
        Set(ByVal Value As String)
            m_BILL_NAME = Value
        End Set
    End Property

    ''' <summary>
    ''' Filled from ZAT_BL_ID_2, with its name taken from the BL_LABEL_STORNO column.
    ''' </summary>
    Public BILL_2_ID As Integer
    Public BILL_2_NAME As String

    Public ZATVARANJE_ID As Integer
    Public ZATVARANJE_NAME As String

    Public BILL_ULAZNI_ID As Integer
    Public BILL_ULAZNI_ID2 As Integer
    Public BILL_ULAZNI As String

    Private m_DATE As DateTime
    Public Property DATUM() As DateTime
        Get
            Return m_DATE
        End Get
        Set(ByVal Value As DateTime)
            m_DATE = Value
        End Set
    End Property

    Private m_IZNOS As Double
    Public Property IZNOS() As Double
        Get
            Return m_IZNOS
        End Get
        Set(ByVal Value As Double)
            m_IZNOS = Value
        End Set
    End Property

    Public OPIS As String

    Public ZADUZENJE_ID As Integer

    Public SN_ID As Integer

    Public SN_LABEL As String

    ''' <summary>
    ''' Reads only Rows(0), so any further rows are ignored. Each GetValue result is put into a
    ''' typed property, so VB's implicit conversion decides how the column value becomes an Integer,
    ''' Double or DateTime.
    ''' </summary>
    Public Sub New(ByVal iID As Integer)

        oDB = New DAL_DB_FINANCE(G_ConString)

        Try
            Dim dt As DataTable
            dt = oDB.ZATVARANJA_GetByID(iID)

            ' An empty table throws "Ne postoji!" with an empty inner exception, which the Catch
            ' below shows and rethrows.
            If dt.Rows.Count > 0 Then

                Me.ID = iID
                Me.USER_NAZIV = GetValue(dt.Rows(0), "USER_NAZIV")
                Me.USER_ID = GetValue(dt.Rows(0), "ZAT_USER_ID")
                Me.TRANSACTION_ID = GetValue(dt.Rows(0), "ZAT_TR_ID")
                Me.BILL_ID = GetValue(dt.Rows(0), "ZAT_BL_ID")
                Me.DATUM = GetValue(dt.Rows(0), "ZAT_DATUM")
                Me.IZNOS = GetValue(dt.Rows(0), "ZAT_IZNOS")

                Me.BILL_NAME = GetValue(dt.Rows(0), "BL_LABEL")
                Me.TRANSACTION_NAME = GetValue(dt.Rows(0), "ZAT_TR_ID")

                Me.ZATVARANJE_ID = GetValue(dt.Rows(0), "ZAT_ZT_ID")
                Me.ZATVARANJE_NAME = GetValue(dt.Rows(0), "ZT_NAZIV")
                Me.BILL_2_ID = GetValue(dt.Rows(0), "ZAT_BL_ID_2")
                Me.BILL_2_NAME = GetValue(dt.Rows(0), "BL_LABEL_STORNO")
                Me.BILL_ULAZNI_ID = GetValue(dt.Rows(0), "ZAT_UR_ID")
                Me.BILL_ULAZNI = GetValue(dt.Rows(0), "UR_LABEL")

                Me.OPIS = GetStringValue(dt.Rows(0), "ZAT_OPIS")

                Me.ZADUZENJE_ID = GetValue(dt.Rows(0), "ZAT_ZAD_ID")

                Me.TRANSACTION_ID2 = GetValue(dt.Rows(0), "ZAT_TR_ID_2")
                Me.TRANSACTION_NAME2 = GetValue(dt.Rows(0), "ZAT_TR_ID_2")

                ' SN_ID and SN_LABEL are assigned without Me, but they are the same instance
                ' fields.
                SN_ID = GetValue(dt.Rows(0), "ZAT_SN_ID")
                SN_LABEL = GetValue(dt.Rows(0), "SN_LABEL")

            Else
                Throw New Exception("Ne postoji!", New Exception)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' The user has already seen the message box. The new exception keeps the message and
            ' the inner exception, but not the caught exception itself or its stack trace.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Sub

    ''' <summary>
    ''' Only one linked document is checked, in this order: incoming bill, then bill, then
    ''' MEM_Zaduzenja. The first positive ID wins even if its COMPANY_ID is zero. For example, with
    ''' BILL_ULAZNI_ID = 5 and BILL_ID = 9, only incoming bill 5 is checked, and bill 9 is never
    ''' looked at.
    ''' </summary>
    Sub TransactionIBAN_TO_COMPANY()
        Try
            If Me.TRANSACTION_ID > 0 Then
                Dim oTr As New FIN_Transaction(TRANSACTION_ID)

                ' A blank or whitespace-only transaction account leaves nothing to copy, so no
                ' company is loaded and no prompt appears.
                If oTr.RACUN_DUZ_VJER.Trim = "" Then Exit Sub

                If Me.BILL_ULAZNI_ID > 0 Then
                    Dim oUR As New FIN_UlazniRacun(Me.BILL_ULAZNI_ID)

                    If oUR.COMPANY_ID > 0 Then
                        Dim oCmp As New BASE_Company(oUR.COMPANY_ID, "")

                        ' VB's = treats Nothing as equal to "", so a company with no account value
                        ' also qualifies. A company that already has an account is never
                        ' overwritten.
                        If oCmp.ACCOUNT_NUMBER = "" Then
                            If MessageBox.Show("Želite li postaviti IBAN račun firme: '" & oCmp.CompanyName & "' na IBAN iz transakcije '" & oTr.RACUN_DUZ_VJER.Trim & "'?", "Upit", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                                oCmp.ACCOUNT_NUMBER = oTr.RACUN_DUZ_VJER.Trim
                                oCmp.Update_IBAN()
                            End If
                        End If
                    End If


                ElseIf Me.BILL_ID > 0 Then
                    Dim oBILL As New FIN_Bill(Me.BILL_ID)

                    If oBILL.COMPANY_ID > 0 Then
                        Dim oCmp As New BASE_Company(oBILL.COMPANY_ID, "")

                        If oCmp.ACCOUNT_NUMBER = "" Then
                            If MessageBox.Show("Želite li postaviti IBAN račun firme: '" & oCmp.CompanyName & "' na IBAN iz transakcije '" & oTr.RACUN_DUZ_VJER.Trim & "'?", "Upit", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                                oCmp.ACCOUNT_NUMBER = oTr.RACUN_DUZ_VJER.Trim
                                oCmp.Update_IBAN()
                            End If
                        End If
                    End If

                ElseIf Me.ZADUZENJE_ID > 0 Then
                    Dim oMem As New MEM_Zaduzenja(Me.ZADUZENJE_ID)

                    If oMem.COMPANY_ID > 0 Then
                        Dim oCmp As New BASE_Company(oMem.COMPANY_ID, "")

                        If oCmp.ACCOUNT_NUMBER = "" Then
                            If MessageBox.Show("Želite li postaviti IBAN račun firme: '" & oCmp.CompanyName & "' na IBAN iz transakcije '" & oTr.RACUN_DUZ_VJER.Trim & "'?", "Upit", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                                oCmp.ACCOUNT_NUMBER = oTr.RACUN_DUZ_VJER.Trim
                                oCmp.Update_IBAN()
                            End If
                        End If
                    End If


                End If


            End If

        Catch ex As Exception

        End Try
    End Sub

    Public Sub Insert()
        oDB = New DAL_DB_FINANCE(G_ConString)
        Try

            ' The ID returned by the data layer replaces any earlier ID, so the object refers to
            ' the new record afterwards.
            Me.ID = oDB.ZATVARANJA_Insert(Me)

            ' Runs only after the insert has returned, so the record is stored even if the user
            ' answers No.
            TransactionIBAN_TO_COMPANY()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub


    Public Sub Update()
        oDB = New DAL_DB_FINANCE(G_ConString)

        Try

            ' Sends every field of this object, so fields that the caller never set are written
            ' with their defaults.
            oDB.ZATVARANJA_Update(Me)
            TransactionIBAN_TO_COMPANY()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub Delete()
        oDB = New DAL_DB_FINANCE(G_ConString)

        Try
            ' Uses m_ID directly. An object that was never loaded or inserted passes 0. No IBAN
            ' step runs on delete.
            oDB.ZATVARANJA_Delete(Me.m_ID)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' A non-null row leaves every field at its default. Nothing shows "Ne postoji!" in a message
    ''' box and then throws.
    ''' </summary>
    Public Sub New(ByVal oRow As Infragistics.Win.UltraWinGrid.UltraGridRow)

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

    ''' <summary>
    ''' Leaves oDB unassigned. Insert, Update and Delete create their own data-layer instance, so
    ''' they work on an object built this way once the fields are set.
    ''' </summary>
    Public Sub New()

    End Sub

End Class
