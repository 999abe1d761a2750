''' <summary>
''' Export of a day's sales of one business premises for the Pantheon accounting program: the folder of
''' accounting files and the premises (G_Postavke_LOCAL), "Pregled" shows XX_EXPORT_PANTHEON of the chosen
''' day, "Izvoz" writes it as XML into the folder. Nothing outside this computer is contacted.
''' </summary>
Public Class frm_ADMIN_PANTHEON
    Inherits frm_ADMIN_SettingsBase

    ''' <summary>
    ''' Holds the last Pregled result. Izvoz writes only this set, so export needs a Pregled first,
    ''' and it writes what was shown even if the day or premises changed since.
    ''' </summary>
    Private m_dsExport As DataSet

    Public Sub New()
        MyBase.New("Izvoz - Pantheon")
        Dim l As Func(Of Object) = Function() G_Postavke_LOCAL
        AddField(l, "KNJIGOVODSTVO_FILE_PATH", "Mapa datoteka za knjigovodstvo", Nothing, True)
        AddField(l, "BO_PP_ID", "Poslovni prostor (ID)")
        AddDateRange()
        ' Only dtpFrom is used, so each export covers a single day.
        dtpTo.Visible = False
        dtpFrom.Value = Today
        AddGrid()
        AddAction("Izvoz", AddressOf btnExport_Click)
        AddAction("Pregled", AddressOf btnFind_Click)
        FinishLayout()
    End Sub

    Public Sub btnFind_Click(sender As Object, e As EventArgs)
        Try
            Dim oFilter As New BASE_FILTER
            oFilter.DateFrom = dtpFrom.Value.Date
            oFilter.POSLOVNI_PROSTOR_ID = CInt(CType(FieldControl("BO_PP_ID"), NumericUpDown).Value)
            ' The NumericUpDown value is truncated to an integer, and 0 or less counts as no
            ' premises chosen.
            If oFilter.POSLOVNI_PROSTOR_ID <= 0 Then
                MessageBox.Show("Odaberite poslovni prostor!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' This replaces the stored set even when the new query returns no tables, and then the
            ' grid gets Nothing.
            m_dsExport = New DAL_DB_FINANCE(G_ConString).EXPORT_PANTHEON(oFilter)
            ShowResult(If(m_dsExport.Tables.Count > 0, m_dsExport.Tables(0), Nothing))
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnExport_Click(sender As Object, e As EventArgs)
        Try
            ' Only the first table is checked for rows, but WriteXml below writes every table in
            ' the set.
            If m_dsExport Is Nothing OrElse m_dsExport.Tables.Count = 0 OrElse m_dsExport.Tables(0).Rows.Count = 0 Then
                MessageBox.Show("Nema podataka za izvoz!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim sFolder As String = FieldControl("KNJIGOVODSTVO_FILE_PATH").Text.Trim
            If sFolder = "" OrElse Not IO.Directory.Exists(sFolder) Then
                MessageBox.Show("Postavite postojeću mapu datoteka za knjigovodstvo!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' The file name takes the day from dtpFrom as it is now, not as it was at Pregled. A
            ' second export of the same day overwrites the earlier file.
            Dim sPath As String = IO.Path.Combine(sFolder, "PANTHEON_" & dtpFrom.Value.ToString("yyyyMMdd") & ".xml")
            m_dsExport.WriteXml(sPath, XmlWriteMode.WriteSchema)
            MessageBox.Show("Izvezeno u " & sPath, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
End Class
