' Asks for confirmation whenever the form is closing, unless m_mode is 2, and stops the close when
' the user does not confirm.
Imports DRATATO.mod_Language

Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinGrid
Imports System.Data.SqlClient

Partial Public Class frm_MEM_ClanskaIskaznicaZaduzenja
   Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
#End Region

#Region "Events"

   Private Sub MyFormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
      ' With m_mode equal to 2 no prompt is shown and the form closes directly.
      If Not m_mode = 2 Then
         If Not MessageBox.Show(SetControlStatic("Izlaz bez snimanja promjena?", "MESSAGE_EXIT_WITHOUT_SAVING", False), "Info", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
            ' Any answer other than OK, including dismissing the dialog, cancels the close and
            ' keeps the form open.
            e.Cancel = True
         End If
      End If
   End Sub

#End Region
End Class
