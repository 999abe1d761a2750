''' <summary>
''' Transport cost of a travel order (PN_Trosak type 2): relation, the odometer at start and end, the amount per
''' km; kilometres = end - start, total = km x amount per km. SetMode(3)+SetPN opens a new one (the odometer starts
''' where the order's vehicle last stopped), LoadData a stored one.
''' </summary>
Public Class frm_PN_TrosPrijevoz

    ''' <summary>
    ''' Type 2 is stamped in SetMode and in Save.
    ''' </summary>
    Private Const TIP As Integer = 2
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

    ''' <summary>
    ''' Call after SetMode(3), which would otherwise replace the cost and lose PN_ID and the
    ''' prefilled odometer.
    ''' </summary>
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
        ' Only for a new cost whose order has a vehicle: the start reading comes from
        ' GetVoziloLastKM for that vehicle at the order's date, and the end is set equal to it.
        If m_Trosak.ID = 0 AndAlso oPutniNalog.VOZILO_ID > 0 Then
            m_Trosak.KM_SAT_START = m_Trosak.GetVoziloLastKM(oPutniNalog.VOZILO_ID, oPutniNalog.DATE_PUTNI_NALOG)
            m_Trosak.KM_SAT_STOP = m_Trosak.KM_SAT_START
        End If
        ' An empty relation defaults to the order's destination.
        If m_Trosak.ID = 0 AndAlso String.IsNullOrEmpty(m_Trosak.OPIS_TROSKA) Then m_Trosak.OPIS_TROSKA = oPutniNalog.ODREDISTE
    End Sub

    Private Sub LoadControls()
        btnLista.Visible = False
        txtOpis.Text = m_Trosak.OPIS_TROSKA
        ' Readings are shown without decimals.
        txtKmStart.Text = m_Trosak.KM_SAT_START.ToString("0")
        txtKmStop.Text = m_Trosak.KM_SAT_STOP.ToString("0")
        txtKmIznos.Text = m_Trosak.KM_IZNOS.ToString("#,##0.00")
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.Click
        Try
            Dim dStart, dStop, dKmIznos As Double
            ' All three must be non-negative numbers, and zero is allowed, including the amount
            ' per km.
            If Not ReadNumber(txtKmStart, "Km sat početak", dStart, False) OrElse Not ReadNumber(txtKmStop, "Km sat kraj", dStop, False) OrElse Not ReadNumber(txtKmIznos, "Iznos po km", dKmIznos, False) Then Exit Sub
            ' The end reading must be strictly greater than the start, so the equal readings
            ' prefilled by SetFromPN are refused until the end is changed.
            If dStop <= dStart Then
                MessageBox.Show("Km sat na kraju mora biti veći od početnog.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtKmStop.Focus()
                Exit Sub
            End If
            m_Trosak.OPIS_TROSKA = txtOpis.Text.Trim
            m_Trosak.KM_SAT_START = dStart
            m_Trosak.KM_SAT_STOP = dStop
            ' For example, start 12000, end 12350 and 0.50 per km give 350 km and an amount of
            ' 175.00.
            m_Trosak.KM_BROJ = dStop - dStart
            m_Trosak.KM_IZNOS = dKmIznos
            m_Trosak.IZNOS = Math.Round(m_Trosak.KM_BROJ * dKmIznos, 2)
            ' Transport is always in the home currency: the rate is 1 and the total equals the
            ' amount.
            m_Trosak.TECAJ = 1
            m_Trosak.TOTAL_IZNOS = m_Trosak.IZNOS
            Save()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

End Class
