''' <summary>
''' Counts for a stock-take from a list of scanned bar codes: one code per line, optionally "code;quantity"
''' (without a quantity each line counts 1). OK adds the counts to QUANTITY_STVARNO of the stock-take rows
''' whose ART_BAR_KOD matches and recomputes RAZLIKA; codes without a row are listed and nothing is changed.
''' </summary>
Public Class frm_RM_INVENTURA_IMPORT_BAR_CODE_LIST

    Private m_dtStavke As DataTable

    Public Sub New(ByVal dtStavke As DataTable)
        InitializeComponent()
        m_dtStavke = dtStavke
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        Try
            Dim oCounts As New Dictionary(Of String, Double)
            For Each sLine As String In txtCodes.Lines
                Dim sParts() As String = sLine.Split(";"c)
                Dim sCode As String = sParts(0).Trim
                If sCode = "" Then Continue For
                Dim dCount As Double = 1
                If sParts.Length > 1 AndAlso sParts(1).Trim <> "" Then
                    If Not Double.TryParse(sParts(1).Trim.Replace(",", "."), Globalization.NumberStyles.Any, Globalization.CultureInfo.InvariantCulture, dCount) Then
                        MessageBox.Show("Neispravna količina u retku: " & sLine, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If
                End If
                If oCounts.ContainsKey(sCode) Then oCounts(sCode) += dCount Else oCounts.Add(sCode, dCount)
            Next
            If oCounts.Count = 0 Then
                MessageBox.Show("Nema unesenih bar kodova!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' Every code must belong to a row before any row is changed.
            Dim oRows As New Dictionary(Of String, DataRow)
            Dim sMissing As String = ""
            For Each sCode As String In oCounts.Keys
                Dim oFound As DataRow = Nothing
                For Each r As DataRow In m_dtStavke.Rows
                    If Not CBool(GetValue(r, "DELETED")) AndAlso GetStringValue(r, "ART_BAR_KOD").Trim = sCode Then oFound = r : Exit For
                Next
                If oFound Is Nothing Then sMissing &= sCode & vbCrLf Else oRows.Add(sCode, oFound)
            Next
            If sMissing <> "" Then
                MessageBox.Show("Bar kodovi bez artikla na inventuri:" & vbCrLf & sMissing, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            For Each sCode As String In oCounts.Keys
                Dim oRow As DataRow = oRows(sCode)
                oRow("QUANTITY_STVARNO") = CDbl(GetValue(oRow, "QUANTITY_STVARNO")) + oCounts(sCode)
                oRow("RAZLIKA") = CDbl(oRow("QUANTITY_STVARNO")) - CDbl(GetValue(oRow, "QUANTITY_KNJIGOVOTSTVO"))
            Next
            DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

End Class
