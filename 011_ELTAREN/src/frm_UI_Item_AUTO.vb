Imports DRATATO

''' <summary>
''' A visit (entry and exit) of a membership card: SetMode(3) and LoadClanskaIskaznica start a new
''' visit of the card, LoadData edits a stored one. "Spremi" inserts or updates m_UI_Item (the new
''' ID is read back) and sets bIsChanged. A visit without a card, or one that ends before it starts,
''' is refused. frm_UI_Item_NoEnd is the same card without the exit.
''' </summary>
Public Class frm_UI_Item_AUTO

    Public bIsChanged As Boolean = False
    Public m_UI_Item As New UI_Item
    Protected m_Mode As Integer = 1
    Protected m_HasEnd As Boolean = True

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>3 starts a new visit now, made by the logged user.</summary>
    Public Sub SetMode(ByVal iMode As Integer)
        m_Mode = iMode
        If iMode = 3 Then
            m_UI_Item = New UI_Item With {.DATUM_START = Now, .DATUM_STOP = Now, .USER_ID_CREATED = G_Korisnik_Logged.ID}
            ShowItem()
        End If
    End Sub

    ''' <summary>The card whose visit this is: its member and contact.</summary>
    Public Sub LoadClanskaIskaznica(ByVal iMEM_ID As Integer)
        If iMEM_ID <= 0 Then Exit Sub
        Dim oCard As New MEM_MembershipCard(iMEM_ID)
        m_UI_Item.MEM_ID = oCard.ID
        m_UI_Item.MEM_IDENTIFICATION = oCard.IDENTIFICATION
        m_UI_Item.CONTACT_ID = oCard.CONTACT_ID
        m_UI_Item.CONTACT = oCard.ContactName
        m_UI_Item.MEM_TYPE = oCard.TYPE
        ShowItem()
    End Sub

    Public Sub LoadData(ByVal oItem As UI_Item)
        m_Mode = 1
        m_UI_Item = oItem
        ShowItem()
    End Sub

    Private Sub ShowItem()
        lblClan.Text = (If(m_UI_Item.MEM_IDENTIFICATION, "") & "  " & If(m_UI_Item.CONTACT, "")).Trim
        dtStart.Value = If(m_UI_Item.DATUM_START = Nothing, Now, m_UI_Item.DATUM_START)
        dtStop.Value = If(m_UI_Item.DATUM_STOP = Nothing, dtStart.Value, m_UI_Item.DATUM_STOP)
        txtOpis.Text = If(m_UI_Item.OPIS, "")
        lblStop.Visible = m_HasEnd
        dtStop.Visible = m_HasEnd
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        If m_UI_Item.MEM_ID <= 0 Then
            MessageBox.Show("Nije odabrana članska iskaznica!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If m_HasEnd AndAlso dtStop.Value < dtStart.Value Then
            MessageBox.Show("Izlaz ne može biti prije ulaza!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.ActiveControl = dtStop
            Exit Sub
        End If
        Try
            m_UI_Item.DATUM_START = dtStart.Value
            m_UI_Item.DATUM_STOP = If(m_HasEnd, dtStop.Value, Nothing)
            m_UI_Item.OPIS = txtOpis.Text.Trim
            If m_UI_Item.ID > 0 Then
                m_UI_Item.Update()
            Else
                m_UI_Item.ID = New DAL_DB_ULAZI_IZLAZI(G_ConString).ULAZI_IZLAZI_Insert(m_UI_Item)
            End If
            bIsChanged = True
            Close()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub

    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Close()
    End Sub

End Class
