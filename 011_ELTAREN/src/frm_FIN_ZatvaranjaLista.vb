' Each of the four public constructors hands the private one a document kind, ID and total, and
' the kind decides both which procedure fills the grid and which foreign key a new closing gets.
' On load, LoadData fills the grid, sums the paid amounts and prefills the rest. Adding or
' deleting writes straight to the database, sets IsChanged and calls LoadData again, so the shown
' totals always come from a fresh query.
#Region "Imports"
Imports DRATATO
Imports DRATATO.mod_Global
Imports DRATATO.mod_GUI
Imports DRATATO.mod_Functions
Imports DRATATO.Mod_Main
Imports Infragistics.Win.UltraWinGrid
#End Region

''' <summary>
''' Payments (closings, FIN_ZATVARANJA) of one document: an outgoing bill or advance, an incoming bill, a member
''' charge or a service order. Lists them, adds one for an amount and date, deletes the chosen one. IsChanged tells
''' the caller to reload the document.
''' </summary>
Public Class frm_FIN_ZatvaranjaLista

    ''' <summary>
    ''' The kind picks the DAL_DB_FINANCE procedure in LoadData and the FIN_Zatvaranje key field in
    ''' btnAdd_Click.
    ''' </summary>
    Private Enum eDOC
        BILL = 1
        ULAZNI_RACUN = 2
        ZADUZENJE = 3
        SERVISNI_NALOG = 4
    End Enum

    Private m_DocType As eDOC
    Private m_DocID As Integer
    Private m_Total As Double
    ''' <summary>
    ''' The sum of ZAT_IZNOS over the grid rows, rebuilt by every LoadData.
    ''' </summary>
    Private m_Placeno As Double
    Private m_dtResult As DataTable
    Public IsChanged As Boolean = False

#Region "Constructors"
    Public Sub New(ByVal oBill As FIN_Bill)
        Me.New(eDOC.BILL, oBill.ID, oBill.PRICE_TOTAL)
    End Sub

    Public Sub New(ByVal oBill As FIN_UlazniRacun)
        Me.New(eDOC.ULAZNI_RACUN, oBill.ID, oBill.TOTAL_MPC)
    End Sub

    Public Sub New(ByVal oZaduzenje As MEM_Zaduzenja)
        Me.New(eDOC.ZADUZENJE, oZaduzenje.ID, oZaduzenje.IZNOS)
    End Sub

    Public Sub New(ByVal oNalog As SER_Nalog)
        Me.New(eDOC.SERVISNI_NALOG, oNalog.ID, oNalog.PRICE_TOTAL)
    End Sub

    ''' <summary>
    ''' InitializeComponent runs before the fields are stored; nothing reads them until Load calls
    ''' LoadData.
    ''' </summary>
    Private Sub New(ByVal DocType As eDOC, ByVal iDocID As Integer, ByVal dTotal As Double)
        InitializeComponent()
        m_DocType = DocType
        m_DocID = iDocID
        m_Total = dTotal
    End Sub
#End Region

#Region "Form"
    Private Sub frm_FIN_ZatvaranjaLista_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            pan1.BackColor = Var_Color_PanelBackground
            pan2.BackColor = Var_Color_PanelBackground
            Me.BackColor = Var_Color_FormBackground
            Call SET_GUI_TITLE_MAIN(lblTitle)
            ' A new payment is dated today unless the user changes it.
            dtDatum.Value = Now
            LoadData()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>Fills the grid from the procedure of the document's kind and shows total, paid and rest.</summary>
    Private Sub LoadData()
        Dim oDB As New DAL_DB_FINANCE(G_ConString)
        Select Case m_DocType
            Case eDOC.BILL
                m_dtResult = oDB.ZATVARANJA_Get_By_Bill_ID(m_DocID)
            Case eDOC.ULAZNI_RACUN
                m_dtResult = oDB.ZATVARANJA_Get_By_UlazniRacunID(m_DocID)
            Case eDOC.ZADUZENJE
                m_dtResult = oDB.ZATVARANJA_Get_By_ZaduzenjeID(m_DocID)
            Case eDOC.SERVISNI_NALOG
                m_dtResult = oDB.ZATVARANJA_Get_By_SN_ID(m_DocID)
        End Select
        grdItems.DataSource = m_dtResult

        ' The reset is needed because LoadData runs again after each add or delete; without it the
        ' sum would keep growing.
        m_Placeno = 0
        For Each oRow As DataRow In m_dtResult.Rows
            ' A row with a null amount adds nothing to the paid sum.
            If Not IsDBNull(oRow("ZAT_IZNOS")) Then m_Placeno += CDbl(oRow("ZAT_IZNOS"))
        Next
        lblTotal.Text = DoubleToString(m_Total)
        lblPlaceno.Text = DoubleToString(m_Placeno)
        lblOstatak.Text = DoubleToString(m_Total - m_Placeno)
        ' The rest is rounded and floored at zero only for the prefill. Total 100 and paid 40.25
        ' shows rest 59.75 and prefills 59.75. Paid 120 shows rest -20 but prefills 0, which
        ' btnAdd_Click then refuses.
        txtIznos.Text = DoubleToString(Math.Max(0, Math.Round(m_Total - m_Placeno, 2)))
    End Sub
#End Region

#Region "Buttons"
    ''' <summary>Adds a payment of the amount typed; refuses an amount that is not a positive number.</summary>
    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        Try
            Dim dIznos As Double
            ' Zero, negative or unparsable text is refused, and nothing is written.
            If Not Double.TryParse(txtIznos.Text.Trim, dIznos) OrElse dIznos <= 0 Then
                MessageBox.Show("Unesite ispravan iznos!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtIznos.Focus()
                Exit Sub
            End If

            Dim oZat As New FIN_Zatvaranje
            oZat.DATUM = dtDatum.Value
            oZat.IZNOS = Math.Round(dIznos, 2)
            oZat.OPIS = txtOpis.Text.Trim
            oZat.USER_ID = G_Korisnik_Logged.ID
            Select Case m_DocType
                ' Only the key matching the document kind is set; the other keys keep their
                ' defaults.
                Case eDOC.BILL : oZat.BILL_ID = m_DocID
                Case eDOC.ULAZNI_RACUN : oZat.BILL_ULAZNI_ID = m_DocID
                Case eDOC.ZADUZENJE : oZat.ZADUZENJE_ID = m_DocID
                Case eDOC.SERVISNI_NALOG : oZat.SN_ID = m_DocID
            End Select
            oZat.Insert()

            ' The flag is set before the reload, so the caller still reloads if LoadData throws
            ' after the insert has succeeded.
            IsChanged = True
            txtOpis.Text = ""
            LoadData()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>Deletes the chosen payment after a confirmation.</summary>
    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        Try
            ' This guards against having no active row and against a row without a ZAT_ID value.
            If grdItems.ActiveRow Is Nothing OrElse grdItems.ActiveRow.Cells("ZAT_ID").Value Is Nothing Then
                MessageBox.Show("Odaberite zatvaranje!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If MessageBox.Show("Obrisati odabrano zatvaranje?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub

            Dim oZat As New FIN_Zatvaranje
            ' Only ID is filled before Delete is called.
            oZat.ID = CInt(grdItems.ActiveRow.Cells("ZAT_ID").Value)
            oZat.Delete()

            IsChanged = True
            LoadData()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
#End Region

End Class
