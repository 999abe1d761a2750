''' <summary>
''' What the fiscalization settings of retail (frm_ADMIN_FISKALIZACIJA_MP, fields *_MP) and wholesale
''' (frm_ADMIN_FISKALIZACIJA_VEL, fields *_VP) share: the settings read (varConfig_FISKALIZACIJA, varConfig_CERTIFIKAT),
''' business premises and payment device chosen from their lists, the check of the sequence mark and, with
''' fiscalization on, of premises and device, and the writing of both files.
''' </summary>
Public Class frm_ADMIN_FISKALIZACIJA_BASE
    Inherits frm_ADMIN_SettingsBase

    Private m_PP As String
    Private m_NU As String

    ''' <param name="sSuffix">the suffix of the premises / device fields: _MP or _VP</param>
    Protected Sub New(ByVal sTitle As String, ByVal sSuffix As String)
        MyBase.New(sTitle)
        m_PP = "ID_PoslovnogProstora" & sSuffix
        m_NU = "ID_NaplIDatnog_Uredaja" & sSuffix
        If varConfig_FISKALIZACIJA Is Nothing Then Load_Postavke_FINANCE()
        If varConfig_CERTIFIKAT Is Nothing Then Init_Config_CERTIFIKAT()
    End Sub

    ''' <summary>The buttons that choose the premises and the device.</summary>
    Protected Sub AddPremisesActions()
        AddAction("Poslovni prostor...", AddressOf btnPP_Click)
        AddAction("Naplatni uređaj...", AddressOf btnNU_Click)
    End Sub

    Private Sub btnPP_Click(sender As Object, e As EventArgs)
        Dim frm As New frm_FIS_PoslovniProstorLista(True)
        If frm.ShowDialog() = DialogResult.OK AndAlso frm.CHOSED_ID > 0 Then CType(FieldControl(m_PP), NumericUpDown).Value = frm.CHOSED_ID
        frm.Dispose()
    End Sub

    Private Sub btnNU_Click(sender As Object, e As EventArgs)
        Dim iPP As Integer = CInt(CType(FieldControl(m_PP), NumericUpDown).Value)
        Dim frm As New frm_FIS_NaplatniUredjajLista(True, New FIS_PoslovniProstor(iPP))
        If frm.ShowDialog() = DialogResult.OK AndAlso frm.CHOSED_NU_ID > 0 Then
            CType(FieldControl(m_NU), NumericUpDown).Value = frm.CHOSED_NU_ID
            If frm.CHOSED_PP_ID > 0 Then CType(FieldControl(m_PP), NumericUpDown).Value = frm.CHOSED_PP_ID
        End If
        frm.Dispose()
    End Sub

    Protected Overrides Function ValidateData() As String
        Dim sOznaka As String = FieldControl("v_Oznaka_Slijednosti").Text.Trim.ToUpper
        If sOznaka <> "" AndAlso sOznaka <> "P" AndAlso sOznaka <> "N" Then Return "Oznaka slijednosti mora biti P (poslovni prostor) ili N (naplatni uređaj)!"
        FieldControl("v_Oznaka_Slijednosti").Text = sOznaka
        If CType(FieldControl("FIN_FISKAL_ACTIVE"), CheckBox).Checked Then
            If CType(FieldControl(m_PP), NumericUpDown).Value <= 0 Then Return "Odaberite poslovni prostor!"
            If CType(FieldControl(m_NU), NumericUpDown).Value <= 0 Then Return "Odaberite naplatni uređaj!"
        End If
        Return MyBase.ValidateData()
    End Function

    ''' <summary>Writes the fiscalization and certificate settings files; the certificate is read again with the saved password.</summary>
    Protected Sub SaveFiles()
        modFile_SaveObject_Serialized(varConfig_FISKALIZACIJA, G_ApplicationPath & "\" & str_CONFIG_FILE_NAME_Fiskalizacija)
        modFile_SaveObject_Serialized(varConfig_CERTIFIKAT, G_ApplicationPath & "\" & str_CONFIG_FILE_NAME_CertifikatSettings)
        Init_Config_GetCertificate()
    End Sub
End Class
