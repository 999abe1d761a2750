Imports System.Data.SqlClient
Imports System.Web.Script.Serialization
Imports System.Security.Cryptography
Imports System.Drawing.Printing
Imports Newtonsoft.Json.Linq
Imports Newtonsoft.Json
Partial Public Class frm_ADMIN_SUPER_ADMIN
    Inherits System.Windows.Forms.Form

    Private Sub btnWEB_KEY_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWEB_KEY.Click
        Try

            Dim Fbr As New frm_HELP_EditTxt_ORIG(txtWEB_KEY.Text, True, "", 500, False, True, False)
            Fbr.Location = MousePosition
            ' Only OK stores anything; cancelling leaves both the box and the setting as they
            ' were.
            If Fbr.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                txtWEB_KEY.Text = Fbr.txtIMPUT.Text.Trim

                If G_Postavke_LOCAL Is Nothing Then
                    MessageBox.Show("Za postavljanje ove opcije korisnik mora biti logiran u sustav", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                Else
                    G_Postavke_LOCAL.WOOCOMERCE_KEY = Fbr.txtIMPUT.Text
                    ' This marks the local settings as changed.
                    is_PostavkeChanged = True
                End If

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnWEB_SECRET_Click(sender As Object, e As EventArgs) Handles btnWEB_SECRET.Click
        Try

            Dim Fbr As New frm_HELP_EditTxt_ORIG(txtWEB_SECRET.Text, True, "", 500, False, True, False)
            Fbr.Location = MousePosition
            If Fbr.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                txtWEB_SECRET.Text = Fbr.txtIMPUT.Text.Trim

                If G_Postavke_LOCAL Is Nothing Then
                    MessageBox.Show("Za postavljanje ove opcije korisnik mora biti logiran u sustav", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                Else
                    G_Postavke_LOCAL.WOOCOMERCE_SECRET = Fbr.txtIMPUT.Text
                    ' This marks the local settings as changed.
                    is_PostavkeChanged = True
                End If

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub cbWOOCOMERCE_CREATE_NEW_CheckedChanged(sender As Object, e As EventArgs) Handles cbWOOCOMERCE_CREATE_NEW.CheckedChanged

        Try
            ' Setting the checkbox while the form loads also raises CheckedChanged, and without
            ' this guard that would write to the database.
            If m_FORM_LOADED = False Then Exit Sub
            If Not G_Postavke_DB Is Nothing Then
                Dim LocSqlCon As New SqlConnection(G_ConString)
                Dim LocQuerry As String = ""

                If cbWOOCOMERCE_CREATE_NEW.Checked = True Then
                    ' There is no WHERE clause, so every row of DB_SETTINGS gets the flag.
                    LocQuerry = "UPDATE [DB_SETTINGS]  SET WOOCOMERCE_CREATE_NEW = 1"
                Else
                    LocQuerry = "UPDATE [DB_SETTINGS]  SET WOOCOMERCE_CREATE_NEW = 0"
                End If

                Dim LocSqlCom As New SqlCommand(LocQuerry, LocSqlCon)
                LocSqlCon.Open()
                LocSqlCom.ExecuteNonQuery()
                LocSqlCon.Close()
                MessageBox.Show("Postavljeno!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

                ' These reloads run only after a successful write, because an exception jumps
                ' straight to the message box.
                LoadPostavkeDB()
                LoadDBSettings()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

    Private Sub btnSidrene_Click(sender As Object, e As EventArgs) Handles btnSidrene.Click
        Try
            ' Clicks before the form has finished loading do nothing.
            If m_FORM_LOADED = False Then Exit Sub
            If Not G_Postavke_DB Is Nothing Then
                Dim LocSqlCon As New SqlConnection(G_ConString)
                ' Fills only articles with no reference price (zero or NULL), so a re-run never
                ' overwrites prices already set. The current ART_MPC becomes the reference price.
                ' Its date is the entry date if that falls after the fixed cutoff day, otherwise
                ' the cutoff day at midnight.
                Dim LocQuerry As String = "UPDATE ARTIKLI SET ART_MPC_SID=ART_MPC,ART_MPC_SID_DATE= case when ART_DATUM_UNOSA > '2026-9-10 23:59' then ART_DATUM_UNOSA else '2026-9-10' end WHERE ART_MPC_SID=0 OR ART_MPC_SID IS NULL"

                Dim LocSqlCom As New SqlCommand(LocQuerry, LocSqlCon)
                LocSqlCon.Open()
                LocSqlCom.ExecuteNonQuery()
                LocSqlCon.Close()
                MessageBox.Show("Postavljeno!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

                LoadPostavkeDB()
                LoadDBSettings()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        Try
            If m_FORM_LOADED = False Then Exit Sub
            If Not G_Postavke_DB Is Nothing Then
                Dim LocSqlCon As New SqlConnection(G_ConString)
                ' Touches only articles that already have a reference price, and rewrites just the
                ' date, never the price. This is the complement of the filter used by btnSidrene.
                ' The date rule is the same, with a different cutoff day.
                Dim LocQuerry As String = "UPDATE ARTIKLI SET ART_MPC_SID_DATE= case when ART_DATUM_UNOSA > '2025-5-2 23:59' then ART_DATUM_UNOSA else '2025-5-2' end WHERE NOT ART_MPC_SID=0 AND NOT ART_MPC_SID IS NULL"

                Dim LocSqlCom As New SqlCommand(LocQuerry, LocSqlCon)
                LocSqlCon.Open()
                LocSqlCom.ExecuteNonQuery()
                LocSqlCon.Close()
                MessageBox.Show("Postavljeno!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

                LoadPostavkeDB()
                LoadDBSettings()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

End Class
