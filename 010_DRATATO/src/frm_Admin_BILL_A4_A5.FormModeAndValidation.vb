' Handles the admin bill form's keyboard exit, tooltips, field validation and mode switching.
' SetMode records the requested mode and then switches the controls to edit or read-only state,
' setting whether Cancel is available. Each routine catches its own exceptions and shows them in
' an error message box, with a caption from SetControlStatic using "Greška" and the key
' "BASE_ERROR".
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Partial Public Class frm_Admin_BILL_A4_A5
    Inherits System.Windows.Forms.Form

    Private WithEvents cb_FIN_USE_NO_RABAT_TAMPLATE_FOR_VP_OFF_BILL As System.Windows.Forms.CheckBox
    Private WithEvents CheckBox16 As System.Windows.Forms.CheckBox
    Private WithEvents CheckBox9 As System.Windows.Forms.CheckBox
    Private WithEvents CheckBox10 As System.Windows.Forms.CheckBox
    Private WithEvents CheckBox13 As System.Windows.Forms.CheckBox
    Private WithEvents cb_FIN_SHOW_ON_BILL_BARCOD As System.Windows.Forms.CheckBox
    Private WithEvents cb_FIN_SHOW_ON_BILL_OZNAKA_DOBAVLJACA As System.Windows.Forms.CheckBox
    Private WithEvents cbFIN_PODRUZNICA_PRINT As System.Windows.Forms.CheckBox

    '----------------------------------------------------------------------------------------------------
    '   Operativna forms za ispis računa
    '----------------------------------------------------------------------------------------------------
#Region "Forms KeyDown ESC - izlaz "
    ''' <summary>
    ''' Escape closes the form and returns at once, so ShowPrecaci only sees other keys.
    ''' </summary>
    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.Escape Then
            Me.Close()
            Exit Sub
        End If
        ShowPrecaci(e)
    End Sub
#End Region

#Region "baza detaljno"

    Sub LoadStaticStrings()
        Try
            ttInfo.SetToolTip(Me.btnImageADD, "Postavi logo firme")
            ttInfo.SetToolTip(Me.btnImageDelete, "Poništi logo firme")

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Sub ClearAllTextBoxes()
        Try

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    'Kontroliraj da li sva upisana polja u bazu zadovoljavaju uvjete za upis.
    'Jesu li upisane pravilne vrijednosti, jesu li svi NOT NULL podaci upisani itd.
    'Korisno napravi upit prema bazi ako trebaš pretragu. NE DIRATI
    Function ValidateFields() As Boolean
        Try
            Dim success As Boolean = True
            Dim messages As String = ""

            ' Messages collected during the checks are shown only when a check has cleared
            ' success.
            If success = False Then
                MessageBox.Show(messages, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            Return success
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        ' Reached only after an exception, so a validation that throws counts as failed and the
        ' caller gets False.
        Return False
    End Function

    Sub SetMode(ByVal mode As Integer)
        ' Stored before the Try block, so m_mode holds the new value even if the control switching
        ' below throws.
        m_mode = mode
        Try

            ' Mode 3 clears fields before entering edit mode, mode 2 is read-only and mode 1 is
            ' editable with Cancel enabled. Any other value only updates m_mode and leaves the
            ' controls unchanged.
            If mode = 3 Then
                ClearAllTextBoxes()
                SetGUI_EditMode()
                btnCancel.Enabled = False
            ElseIf mode = 2 Then
                SetGUI_ReadOnlyMode()

                btnCancel.Enabled = False
            ElseIf mode = 1 Then
                SetGUI_EditMode()

                btnCancel.Enabled = True
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

End Class
