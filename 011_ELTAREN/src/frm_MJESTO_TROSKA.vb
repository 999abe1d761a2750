' Edits one cost centre through overrides of the base form's hooks: NewItem supplies a blank
' record, ShowFields copies m_ImputObject into the controls, and ReadFields validates the code and
' copies the controls back. The code is checked against the cached G_MJESTA_TROSKA table, not
' against a fresh query.
Imports DRATATO

''' <summary>
''' Cost centre card (list 12, RM_MjestoTroska): name, code, sales-point mark, active and profit-centre
''' flags. A code already used by another cost centre is refused.
''' </summary>
Public Class frm_MJESTO_TROSKA

    Public Sub New(ByVal iTip As Integer, ByVal sCaptionNaziv As String, ByVal sCaptionSifra As String)
        ' The base form gets the list type; the name and code captions come from the caller.
        MyBase.New(iTip, 0, Nothing)
        InitializeComponentMT()
        lblNaziv.Text = sCaptionNaziv
        lblSifra.Text = sCaptionSifra
        Text = "Mjesto troška"
    End Sub

    Protected Overrides Function NewItem() As Object
        ' New cost centres start out active.
        Return New RM_MjestoTroska With {.IS_ACTIVE = True}
    End Function

    Protected Overrides Sub ShowFields()
        ' Missing text values are shown as empty boxes.
        txtSifra.Text = If(m_ImputObject.SIFRA, "")
        txtOznaka.Text = If(m_ImputObject.PP_OZNAKA_ODREDISTA, "")
        chkActive.Checked = m_ImputObject.IS_ACTIVE
        chkProfitni.Checked = m_ImputObject.IS_PROFITNI_CENTAR
    End Sub

    Protected Overrides Function ReadFields() As Boolean
        Dim sSifra As String = txtSifra.Text.Trim
        ' An empty code, or a cache that is not loaded, skips the uniqueness check, so several
        ' cost centres can have no code.
        If sSifra <> "" AndAlso G_MJESTA_TROSKA IsNot Nothing Then
            For Each r As DataRow In G_MJESTA_TROSKA.Rows
                ' The comparison trims and ignores case, so " ab1" clashes with "AB1". The edited
                ' record's own row is excluded by ID, so saving it unchanged does not clash with
                ' itself.
                If String.Equals(GetStringValue(r, "MT_SIFRA_VANJSKA").Trim, sSifra, StringComparison.OrdinalIgnoreCase) AndAlso GetValue(r, "MT_ID") <> m_ImputObject.ID Then
                    MessageBox.Show("Šifra već postoji!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.ActiveControl = txtSifra
                    Return False
                End If
            Next
        End If
        ' Fields are written only after the check passes, so a refused code leaves the object
        ' untouched.
        m_ImputObject.SIFRA = sSifra
        m_ImputObject.PP_OZNAKA_ODREDISTA = txtOznaka.Text.Trim
        m_ImputObject.IS_ACTIVE = chkActive.Checked
        m_ImputObject.IS_PROFITNI_CENTAR = chkProfitni.Checked
        Return True
    End Function

End Class
