' Shows one of four daily-takings recapitulation tables in a grid and previews the recapitulation
' report. Load fetches the whole DataSet once, and a choice in the combo only rebinds the grid to
' the table at the same index, with no new query. GetFilterText supplies both the label text and
' the report header.
#Region "Imports"
Imports DRATATO
Imports DRATATO.mod_Global
Imports DRATATO.Mod_Main
#End Region

''' <summary>
''' Recapitulation of the daily takings of a business premises / payment device for the filter's period
''' (FIN_DNEVNI_UTRZAK_REKAPITULACIJA: REK, PT, KORISNIK, TAXES). The chosen result set is shown in the grid; Ispis
''' previews the recapitulation report. bSkipTransakcijski leaves out bills paid by bank transfer.
''' </summary>
Public Class frm_FIN_DNEVNI_BLAG_IZVJESTAJ_REKAPITULACIJA

    Private m_Filter As BASE_FILTER
    Private m_dsResult As DataSet

    Public Sub New(ByVal oFilter As BASE_FILTER, ByVal bSkipTransakcijski As Boolean)
        InitializeComponent()
        m_Filter = oFilter
        ' False leaves IS_TRANSAKCIJSKI as the caller set it, and True forces it on.
        If bSkipTransakcijski Then m_Filter.IS_TRANSAKCIJSKI = True
        lblFilter.Text = GetFilterText()
        cmbTable.DropDownStyle = ComboBoxStyle.DropDownList
        ' The item order must follow the table order, because index 0 shows Tables(0) and index 3
        ' shows Tables(3).
        cmbTable.Items.AddRange(New Object() {"Rekapitulacija", "Načini plaćanja", "Korisnici", "Porezi"})
    End Sub

    Private Function GetFilterText() As String
        Dim s As String = "Od " & m_Filter.DateFrom.ToString("dd.MM.yyyy. HH:mm") & " do " & m_Filter.DateTo.ToString("dd.MM.yyyy. HH:mm")
        If m_Filter.POSLOVNI_PROSTOR <> "" Then s &= ", poslovni prostor " & m_Filter.POSLOVNI_PROSTOR
        If m_Filter.NAPLATNI_UREDJAJ <> "" Then s &= ", naplatni uređaj " & m_Filter.NAPLATNI_UREDJAJ
        Return s
    End Function

    Private Sub frm_FIN_DNEVNI_BLAG_IZVJESTAJ_REKAPITULACIJA_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Me.BackColor = Var_Color_FormBackground
            pan1.BackColor = Var_Color_PanelBackground
            pan2.BackColor = Var_Color_PanelBackground
            m_dsResult = New DAL_DB_FINANCE(G_ConString).FIN_DNEVNI_UTRZAK_REKAPITULACIJA(m_Filter)
            ' With fewer than four tables printing stays off, but the grid still shows whichever
            ' tables exist.
            btnPrint.Enabled = m_dsResult.Tables.Count >= 4
            ' This raises SelectedIndexChanged, so the first table is bound only after the DataSet
            ' exists.
            cmbTable.SelectedIndex = 0
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub cmbTable_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTable.SelectedIndexChanged
        ' The bounds check stops an index with no matching table, or a failed load that left
        ' m_dsResult as Nothing, from throwing, and the grid keeps its data.
        If m_dsResult IsNot Nothing AndAlso cmbTable.SelectedIndex >= 0 AndAlso cmbTable.SelectedIndex < m_dsResult.Tables.Count Then
            grdItems.DataSource = m_dsResult.Tables(cmbTable.SelectedIndex)
        End If
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        Try
            Dim frmRep As New frm_Report
            If frmRep.MP_ISPIS_DnevniUtrzakRekapitulacija(frmRep.rptViewer.LocalReport, m_dsResult, GetFilterText()) Then frmRep.ShowDialog()
            frmRep.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
