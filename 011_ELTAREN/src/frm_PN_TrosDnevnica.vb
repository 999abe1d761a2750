''' <summary>
''' Daily allowance of a travel order (PN_Trosak type 1): country, departure and return, the allowance and its
''' rate. A full allowance for each 24 h, for the hours left half from 8 h and a full one from 12 h;
''' total = allowances x amount x rate. SetMode(3)+SetPN opens a new one with the order's allowance.
''' </summary>
Public Class frm_PN_TrosDnevnica

    Private Const TIP As Integer = 1
    Public ISChanged As Boolean = False
    Private m_mode As Integer
    Private m_Trosak As New PN_Trosak

    ''' <summary>3 opens a new cost of the order given with SetPN.</summary>
    Public Sub SetMode(ByVal iMode As Integer)
        m_mode = iMode
        If m_mode = 3 Then
            m_Trosak = New PN_Trosak
            m_Trosak.TIP_ID = TIP
            m_Trosak.TECAJ = 1
            LoadControls()
        End If
    End Sub

    Public Sub SetPN(ByVal oPutniNalog As PN_PutniNalog)
        m_Trosak.PN_ID = oPutniNalog.ID
        SetFromPN(oPutniNalog)
        LoadControls()
    End Sub

    Public Sub LoadData(ByVal oTrosak As PN_Trosak)
        m_mode = 2
        m_Trosak = oTrosak
        LoadControls()
    End Sub

    Private Function ReadNumber(ByVal oBox As Control, ByVal sName As String, ByRef dValue As Double, ByVal bPositive As Boolean) As Boolean
        If Not Double.TryParse(oBox.Text, dValue) OrElse dValue < 0 OrElse (bPositive AndAlso dValue = 0) Then
            MessageBox.Show(sName & ": upišite broj" & If(bPositive, " veći od nule.", "."), "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            oBox.Focus()
            Return False
        End If
        Return True
    End Function

    Private Sub Save()
        If m_Trosak.PN_ID <= 0 Then
            MessageBox.Show("Putni nalog nije snimljen.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        m_Trosak.TIP_ID = TIP
        If m_Trosak.ID > 0 Then m_Trosak.Update() Else m_Trosak.Insert()
        ISChanged = True
        Me.Close()
    End Sub

    Private Sub frm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Me.BackColor = Var_Color_FormBackground
        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground
    End Sub

    Private Sub SetFromPN(ByVal oPutniNalog As PN_PutniNalog)
        If m_Trosak.ID = 0 AndAlso m_Trosak.DNEVNICA = 0 Then m_Trosak.DNEVNICA = oPutniNalog.DNEVNICA
        If m_Trosak.ID = 0 AndAlso m_Trosak.DateStart.Year < 1900 AndAlso oPutniNalog.DATE_PUTNI_NALOG.Year > 1900 Then
            m_Trosak.DateStart = oPutniNalog.DATE_PUTNI_NALOG
            m_Trosak.DateStop = oPutniNalog.DATE_PUTNI_NALOG
        End If
    End Sub

    ''' <summary>Number of allowances for a trip of dHours hours.</summary>
    Public Shared Function GetBrojDnevnica(ByVal dHours As Double) As Double
        If dHours <= 0 Then Return 0
        Dim dFull As Double = Math.Floor(dHours / 24)
        Dim dRest As Double = dHours - dFull * 24
        If dRest >= 12 Then Return dFull + 1
        If dRest >= 8 Then Return dFull + 0.5
        Return dFull
    End Function

    Private Sub LoadControls()
        btnLista.Visible = False
        txtDrzava.Text = m_Trosak.DRZAVA
        dtStart.Value = If(m_Trosak.DateStart.Year < 1900, Now, m_Trosak.DateStart)
        dtStop.Value = If(m_Trosak.DateStop.Year < 1900, Now, m_Trosak.DateStop)
        txtDnevnica.Text = m_Trosak.DNEVNICA.ToString("#,##0.00")
        txtTecaj.Text = If(m_Trosak.TECAJ = 0, 1, m_Trosak.TECAJ).ToString("#,##0.000000")
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.Click
        Try
            Dim dDnevnica, dTecaj As Double
            If Not ReadNumber(txtDnevnica, "Iznos dnevnice", dDnevnica, True) OrElse Not ReadNumber(txtTecaj, "Tečaj", dTecaj, True) Then Exit Sub
            If dtStop.Value <= dtStart.Value Then
                MessageBox.Show("Povratak mora biti nakon polaska.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            m_Trosak.DRZAVA = txtDrzava.Text.Trim
            ' The country is stored by its id (PNT_DRZ_ID), found by the typed name in the country list; none found: the
            ' settings' home country.
            Dim aDrzava() As DataRow = New DAL_DB_BASE_MODUL(G_ConString).BASE_DRZAVE_GetByAll().Select("DRZ_NAZIV = '" & m_Trosak.DRZAVA.Replace("'", "''") & "'")
            m_Trosak.DRZAVA_ID = If(aDrzava.Length > 0, CInt(aDrzava(0)("DRZ_ID")), 0)
            m_Trosak.DateStart = dtStart.Value
            m_Trosak.DateStop = dtStop.Value
            m_Trosak.BR_SATI = Math.Floor((dtStop.Value - dtStart.Value).TotalHours)
            m_Trosak.BR_DNEVNICA = GetBrojDnevnica((dtStop.Value - dtStart.Value).TotalHours)
            m_Trosak.DNEVNICA = dDnevnica
            m_Trosak.TECAJ = dTecaj
            m_Trosak.IZNOS = Math.Round(m_Trosak.BR_DNEVNICA * dDnevnica, 2)
            m_Trosak.TOTAL_IZNOS = Math.Round(m_Trosak.IZNOS * dTecaj, 2)
            Save()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

End Class
