Partial Public Class frm_BASE_CompanySite_FOOL
    Inherits System.Windows.Forms.Form

    Private Sub btnDetail_Copy_Click(sender As Object, e As EventArgs) Handles btnDetail_Copy.Click
        Try
            Dim vCpyTxt As String = ""
            ' A failing field, such as a Nothing value hit by Trim, stops the list at that point.
            ' The dialog still opens with the lines gathered so far.
            Try
                ' The closing Trim removes the leading newline while the text is still empty, so
                ' the first line never starts blank.
                If (m_Company.CompanyName.Trim <> "") Then vCpyTxt = (vCpyTxt & vbNewLine & m_Company.CompanyName).Trim

                If (m_Company.ADDRES_STREET.Trim <> "") Then vCpyTxt = (vCpyTxt & vbNewLine & m_Company.ADDRES_STREET).Trim

                If (m_Company.ADDRESS_CITY.Trim <> "" Or m_Company.ADDRES_POSTALCODE.Trim <> "") Then vCpyTxt = (vCpyTxt & vbNewLine & m_Company.ADDRES_POSTALCODE & " " & m_Company.ADDRESS_CITY).Trim
                ' This line is added even when HeadCompanyName is empty.
                vCpyTxt = (vCpyTxt & vbNewLine & "Matična firma: " & m_Company.HeadCompanyName).Trim
                If (m_Company.OIB.Trim <> "") Then vCpyTxt = (vCpyTxt & vbNewLine & "OIB: " & m_Company.OIB).Trim

                If (m_Company.COMPANY_MB.Trim <> "") Then vCpyTxt = (vCpyTxt & vbNewLine & "Matični broj: " & m_Company.COMPANY_MB).Trim
                If (m_Company.PHONE.Trim <> "") Then vCpyTxt = (vCpyTxt & vbNewLine & "Telefon: " & m_Company.PHONE).Trim
                If (m_Company.FAX.Trim <> "") Then vCpyTxt = (vCpyTxt & vbNewLine & "FAX: " & m_Company.FAX).Trim
                If (m_Company.ACCOUNT_NUMBER.Trim <> "") Then vCpyTxt = (vCpyTxt & vbNewLine & "IBAN: " & m_Company.ACCOUNT_NUMBER).Trim
                If (m_Company.EMAIL.Trim <> "") Then vCpyTxt = (vCpyTxt & vbNewLine & "e - Mail: " & m_Company.EMAIL).Trim
                If (m_Company.WEB.Trim <> "") Then vCpyTxt = (vCpyTxt & vbNewLine & "WEB: " & m_Company.WEB).Trim
            Catch ex As Exception

            End Try

            Dim fHelp As frm_HELP_EditTxt_ORIG = New frm_HELP_EditTxt_ORIG(vCpyTxt, True, "Detalji firme", 500, False, True, False)
            fHelp.ShowDialog()
            ' A form shown with ShowDialog is not disposed when it closes, so it is released here.
            fHelp.Dispose()
        Catch ex As Exception

        End Try

    End Sub

    Private Sub lblTitle_TabIndexChanged(sender As Object, e As EventArgs) Handles lblTitle.TabIndexChanged
        mod_GUI.SET_GUI_LABEL_FONT_SIZE(sender)
    End Sub

End Class
