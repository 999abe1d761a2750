' Hosts a full-window report viewer and prepares its local reports for work orders, a book of
' norms, membership cards and membership statistics. Each public function takes a LocalReport,
' points it at an RDLC template, swaps its data sources for the caller's tables under the dataset
' names the template expects, and then sets the parameters. They return True when the report is
' ready and False after showing an error box. Company details, logo and header colour come from
' the shared G_Postavke_DB settings, so every report gets the same header.
Imports Microsoft.Reporting.WinForms
Imports DRATATO

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_Report
    Inherits System.Windows.Forms.Form

    'Obrazac prepušta (Dispose) da očisti popis komponenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Child components are disposed only on an explicit Dispose, not when called from a
        ' finalizer.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Zahtjevan za Windows Forms Designer
    Private components As System.ComponentModel.IContainer

    'NAPOMENA: sljedeća procedura zahtjevana je za Windows Form Designer
    'Može se izmijeniti pomoću Windows Form Designer.  
    'Ne mijenjajte je s pomoću uređivača koda.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim ReportDataSource1 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Me.rptViewer = New Microsoft.Reporting.WinForms.ReportViewer()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'rptViewer
        '
        Me.rptViewer.Dock = System.Windows.Forms.DockStyle.Fill
        ReportDataSource1.Value = Nothing
        Me.rptViewer.LocalReport.DataSources.Add(ReportDataSource1)
        Me.rptViewer.LocalReport.ReportEmbeddedResource = "TELRAVO.rptBill.rdlc"
        Me.rptViewer.Location = New System.Drawing.Point(0, 0)
        Me.rptViewer.Margin = New System.Windows.Forms.Padding(0)
        Me.rptViewer.Name = "rptViewer"
        Me.rptViewer.Size = New System.Drawing.Size(1000, 483)
        Me.rptViewer.TabIndex = 0
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.rptViewer, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 483.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1000, 483)
        Me.TableLayoutPanel1.TabIndex = 1
        '
        'frm_Report
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(1000, 483)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frm_Report"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ispis"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    ''' <summary>
    ''' Public so that callers can hand rptViewer.LocalReport to the functions below. The designer
    ''' gives it a placeholder data source and template, which each function replaces.
    ''' </summary>
    Public WithEvents rptViewer As Microsoft.Reporting.WinForms.ReportViewer
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel

    Private Sub frmReport_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Try
            ' Print layout shows page breaks as they will be printed. Any failure here is
            ' swallowed, so the form still opens with the viewer's default display mode.
            rptViewer.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
        Catch ex As Exception

        End Try

    End Sub

    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        ' KeyPreview is on, so the form sees keys before the focused viewer, and Escape closes the
        ' window even while the report has focus.
        If e.KeyCode = Keys.Escape Then
            Me.Close()
            Exit Sub
        Else
            ' Every other key is passed on to ShowPrecaci with the original event arguments.
            mod_Functions.ShowPrecaci(e)
        End If
    End Sub

    Public Sub New()
        InitializeComponent()
    End Sub

#Region "RADNI NALOZI"
    ''' <summary>
    ''' Expects dsImput to hold at least three tables. Header, items and warehouse documents are
    ''' taken by index 0, 1 and 2, and a set with fewer tables throws, lands in the Catch and
    ''' returns False.
    ''' </summary>
    Public Function WO_ISPIS(ByRef myReport As LocalReport, ByVal dsImput As DataSet) As Boolean
        Try

            ' A fixed embedded resource name, so the empty-path branch below is not reached here.
            Dim sRepPath As String = "ELTAREN.rpt_RadniNalog.rdlc"
            myReport.ReportEmbeddedResource = sRepPath

            If sRepPath = "" Then
                MessageBox.Show("Nije definiran predložak za ispis!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If

            ' Clearing first removes data sources left by a previously shown report, so only the
            ' three added below remain.
            myReport.DataSources.Clear()
            Dim rptDS As New ReportDataSource

            ' The name must equal the dataset name inside the RDLC, or the viewer cannot bind this
            ' table.
            rptDS.Name = "dtWO" ' Name of Dataset 
            rptDS.Value = dsImput.Tables(0)

            myReport.DataSources.Add(rptDS)

            rptDS = New ReportDataSource()
            rptDS.Name = "dtWO_STAVKE" ' Name of Dataset 
            rptDS.Value = dsImput.Tables(1)
            myReport.DataSources.Add(rptDS)

            rptDS = New ReportDataSource()
            rptDS.Name = "dtSKL_DOK" ' Name of Dataset 
            rptDS.Value = dsImput.Tables(2)
            myReport.DataSources.Add(rptDS)

            'PARAMETRI
            Dim repPar As New List(Of ReportParameter)

            ' DisplayName is the default file name when the report is exported, so it is passed
            ' through RemoveFileIlegalCharacters.
            myReport.DisplayName = "RN"
            myReport.DisplayName = DRATATO.mod_Functions.RemoveFileIlegalCharacters(myReport.DisplayName)
            ' The third argument True marks each parameter as visible.
            repPar.Add(New ReportParameter("COMPANY", G_Postavke_DB.COMPANY.CompanyName, True))
            repPar.Add(New ReportParameter("COMPANY_DATA_B1", G_Postavke_DB.COMPANY_DATA_B1, True))
            repPar.Add(New ReportParameter("COMPANY_DATA_B2", G_Postavke_DB.COMPANY_DATA_B2, True))

            If G_Postavke_DB.SET_SIFRA_ISPIS = True Then
                ' The Boolean goes through the string-valued ReportParameter constructor, so the
                ' template receives the text "True" or "False".
                repPar.Add(New ReportParameter("PRINT_SIFRA", True, True))
            Else
                repPar.Add(New ReportParameter("PRINT_SIFRA", False, True))
            End If


            ' An empty string tells the template there is no logo, either because none is stored
            ' or because printing it is switched off.
            If G_Postavke_DB.COMPANY_LOGO Is Nothing Or G_Postavke_DB.FIN_PRINT_LOGO = False Then
                repPar.Add(New ReportParameter("COMPANY_LOGO", "", True))
            Else
                ' The logo bytes travel as Base64 text because report parameters carry only
                ' strings. For example, 3 bytes become 4 characters.
                Dim MyBase64 As String = Convert.ToBase64String(G_Postavke_DB.COMPANY_LOGO)
                repPar.Add(New ReportParameter("COMPANY_LOGO", MyBase64, True))
            End If

            ' Zero means no header colour is configured, so Gainsboro is used instead.
            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                repPar.Add(New ReportParameter("HEADER_COLOR", System.Drawing.ColorTranslator.ToHtml(System.Drawing.Color.Gainsboro), True))
            Else
                ' The integer is read as ARGB and ToHtml keeps only RGB. For example, &HFF3366CC
                ' and &H3366CC both give "#3366CC".
                repPar.Add(New ReportParameter("HEADER_COLOR", System.Drawing.ColorTranslator.ToHtml(System.Drawing.Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If


            ' Every parameter name here must be declared in the template. An undeclared name makes
            ' SetParameters throw, which sends control to the Catch.
            myReport.SetParameters(repPar)

            Return True

        Catch ex As Exception
            ' The inner exception is shown when present, because reporting errors often wrap the
            ' real cause. Data sources set before the failure stay on the report.
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Same flow as WO_ISPIS, with one data table and an extra FILTER parameter.
    ''' </summary>
    Public Function WO_KNJIGA_NORMATIVA(ByRef myReport As LocalReport, ByVal dtImput As DataTable, ByVal sFilter As String) As Boolean
        Try

            Dim sRepPath As String = "ELTAREN.rpt_KnjigaNormativa.rdlc"
            myReport.ReportEmbeddedResource = sRepPath

            If sRepPath = "" Then
                MessageBox.Show("Nije definiran predložak za ispis!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If

            myReport.DataSources.Clear()
            Dim rptDS As New ReportDataSource

            rptDS.Name = "dtNormativi" ' Name of Dataset 
            ' The caller's table is bound as a whole, with no copy or filtering done here.
            rptDS.Value = dtImput

            myReport.DataSources.Add(rptDS)

            'PARAMETRI
            Dim repPar As New List(Of ReportParameter)

            myReport.DisplayName = "RN"
            myReport.DisplayName = DRATATO.mod_Functions.RemoveFileIlegalCharacters(myReport.DisplayName)
            repPar.Add(New ReportParameter("COMPANY", G_Postavke_DB.COMPANY.CompanyName, True))
            repPar.Add(New ReportParameter("COMPANY_DATA_B1", G_Postavke_DB.COMPANY_DATA_B1, True))
            repPar.Add(New ReportParameter("COMPANY_DATA_B2", G_Postavke_DB.COMPANY_DATA_B2, True))

            If G_Postavke_DB.SET_SIFRA_ISPIS = True Then
                repPar.Add(New ReportParameter("PRINT_SIFRA", True, True))
            Else
                repPar.Add(New ReportParameter("PRINT_SIFRA", False, True))
            End If

            ' sFilter is passed through unchanged, presumably as text describing the selection the
            ' table came from.
            repPar.Add(New ReportParameter("FILTER", sFilter, True))

            If G_Postavke_DB.COMPANY_LOGO Is Nothing Or G_Postavke_DB.FIN_PRINT_LOGO = False Then
                repPar.Add(New ReportParameter("COMPANY_LOGO", "", True))
            Else
                Dim MyBase64 As String = Convert.ToBase64String(G_Postavke_DB.COMPANY_LOGO)
                repPar.Add(New ReportParameter("COMPANY_LOGO", MyBase64, True))
            End If

            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                repPar.Add(New ReportParameter("HEADER_COLOR", System.Drawing.ColorTranslator.ToHtml(System.Drawing.Color.Gainsboro), True))
            Else
                repPar.Add(New ReportParameter("HEADER_COLOR", System.Drawing.ColorTranslator.ToHtml(System.Drawing.Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If


            myReport.SetParameters(repPar)

            Return True

        Catch ex As Exception
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

    End Function
#End Region

#Region "FID"
    ''' <summary>
    ''' Uses an external template when a card template path is configured, and the embedded 3_7
    ''' template otherwise.
    ''' </summary>
    Public Function MEM_Print_CLANSKA_ISKAZNICA_3_7(ByRef myReport As LocalReport, ByVal dtRes As DataTable) As Boolean
        Try
            ' An empty configured path selects the embedded template, so sRepPath is never empty
            ' by the later check.
            Dim sRepPath As String = G_POSTAVKE_MEMBERSHIP.CARD_TEMPLATE_PATH
            If sRepPath = "" Then
                sRepPath = "ELTAREN.rptNaljepnice_3_7.rdlc"
                myReport.ReportEmbeddedResource = sRepPath
            Else
                ' The external path is set on this form's own rptViewer.LocalReport, not on
                ' myReport. It therefore reaches myReport only when the caller passed
                ' rptViewer.LocalReport.
                rptViewer.ProcessingMode = ProcessingMode.Local
                rptViewer.LocalReport.ReportPath = G_POSTAVKE_MEMBERSHIP.CARD_TEMPLATE_PATH
                ' The embedded resource name is cleared so that the ReportPath set above is the
                ' template that gets loaded.
                myReport.ReportEmbeddedResource = ""
                rptViewer.LocalReport.EnableExternalImages = True
            End If

            If sRepPath = "" Then
                MessageBox.Show("Nije definiran predložak za ispis!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If

            ' The display name is set before the data, and no file-name cleaning is applied here.
            myReport.DisplayName = "ISKAZNICA"

            Dim repDS As New ReportDataSource
            repDS.Name = "dtIskaznice" ' Name of Dataset 
            repDS.Value = dtRes
            myReport.DataSources.Clear()
            myReport.DataSources.Add(repDS)

            Dim repPar As New List(Of ReportParameter)
            ' An empty list is passed, so no company, logo or colour parameters are sent to the
            ' card template.
            myReport.SetParameters(repPar)

            Return True
        Catch ex As Exception
            ' Unlike the other functions, only the outer exception message is shown, with a
            ' caption from SetControlStatic.
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function
#End Region

#Region "MEMBERSHIP"
    ''' <summary>
    ''' Binds one table from _REP_DATA and adds a chart image and totals. DisplayName is not
    ''' assigned, so the report keeps its previous value.
    ''' </summary>
    Public Function MEM_IZV_POSJETE_PO_DANIMA(ByRef myReport As LocalReport, _REP_DATA As FIN_REPORT) As Boolean
        Try
            Dim sRepPath As String = "ELTAREN.rpt_MEM_IZV_POSJETE_PO_DANIMA.rdlc"
            myReport.ReportEmbeddedResource = sRepPath

            myReport.DataSources.Clear()
            Dim rptDS As New ReportDataSource
            rptDS.Name = "dtIzvjestaj" ' Name of Dataset 
            ' DT_TIMPUT must match the "dtIzvjestaj" dataset of the visit template.
            rptDS.Value = _REP_DATA.DT_TIMPUT
            myReport.DataSources.Add(rptDS)

            'PARAMETRI
            Dim repPar As New List(Of ReportParameter)
            Dim FILTER As String = ""
            Dim COMPANY_NAME As String = G_Postavke_DB.COMPANY.CompanyName
            Dim COMPANY_B1 As String = G_Postavke_DB.COMPANY_DATA_B1
            Dim COMPANY_B2 As String = G_Postavke_DB.COMPANY_DATA_B2

            repPar.Add(New ReportParameter("COMPANY", COMPANY_NAME, True))
            repPar.Add(New ReportParameter("COMPANY_DATA_B1", COMPANY_B1, True))
            repPar.Add(New ReportParameter("COMPANY_DATA_B2", COMPANY_B2, True))

            ' FILTER_ISPIS is printed as given.
            repPar.Add(New ReportParameter("FILTER", _REP_DATA.FILTER_ISPIS, True))

            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                repPar.Add(New ReportParameter("HEADER_COLOR", Drawing.ColorTranslator.ToHtml(Color.Gainsboro), True))
            Else
                repPar.Add(New ReportParameter("HEADER_COLOR", Drawing.ColorTranslator.ToHtml(Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If

            ' IMAGE_1 is converted to bytes and then to Base64, for the same string-only reason as
            ' the logo. If IMAGE_1 cannot be converted, the whole function returns False.
            repPar.Add(New ReportParameter("GRAF_IMAGE", Convert.ToBase64String(DRATATO.mod_Functions.ImageToBytes(_REP_DATA.IMAGE_1)), True))

            ' The count and value totals are passed as parameters, not taken from the table, so
            ' they must agree with DT_TIMPUT.
            repPar.Add(New ReportParameter("COUNT_TOTAL", _REP_DATA.COUNT_TOTAL, True))
            repPar.Add(New ReportParameter("COUNT_TOTAL_WORKED", _REP_DATA.COUNT_WORKED, True))
            repPar.Add(New ReportParameter("VALUE_TOTAL", _REP_DATA.VALUE_TOTAL, True))
            repPar.Add(New ReportParameter("SHOW_DATE_ISPIS", G_Postavke_LOCAL.SHOW_DATE_ISPIS, True))

            myReport.SetParameters(repPar)
            Return True
        Catch ex As Exception
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Binds measurement rows for a ranking with a caller-supplied title. There is no logo or chart
    ''' parameter.
    ''' </summary>
    Public Function MEM_IZV_MJERENJA_RANK(ByRef myReport As LocalReport, _REP_DATA As FIN_REPORT) As Boolean
        Try
            Dim sRepPath As String = "ELTAREN.rpt_MEM_MJERENJA_RANK.rdlc"
            myReport.ReportEmbeddedResource = sRepPath

            myReport.DataSources.Clear()
            Dim rptDS As New ReportDataSource
            rptDS.Name = "dtMjerenja" ' Name of Dataset 
            rptDS.Value = _REP_DATA.DT_TIMPUT
            myReport.DataSources.Add(rptDS)

            ' Gives exported files the name "Mjerenja", without cleaning.
            myReport.DisplayName = "Mjerenja"

            'PARAMETRI
            Dim repPar As New List(Of ReportParameter)
            Dim FILTER As String = ""
            Dim COMPANY_NAME As String = G_Postavke_DB.COMPANY.CompanyName
            Dim COMPANY_B1 As String = G_Postavke_DB.COMPANY_DATA_B1
            Dim COMPANY_B2 As String = G_Postavke_DB.COMPANY_DATA_B2

            repPar.Add(New ReportParameter("COMPANY", COMPANY_NAME, True))
            repPar.Add(New ReportParameter("COMPANY_DATA_B1", COMPANY_B1, True))
            repPar.Add(New ReportParameter("COMPANY_DATA_B2", COMPANY_B2, True))

            repPar.Add(New ReportParameter("FILTER", _REP_DATA.FILTER_ISPIS, True))
            ' REPORT_TITLE lets one template serve different rankings.
            repPar.Add(New ReportParameter("REPORT_TITLE", _REP_DATA.REPORT_TITLE, True))
            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                repPar.Add(New ReportParameter("HEADER_COLOR", Drawing.ColorTranslator.ToHtml(Color.Gainsboro), True))
            Else
                repPar.Add(New ReportParameter("HEADER_COLOR", Drawing.ColorTranslator.ToHtml(Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If
            repPar.Add(New ReportParameter("SHOW_DATE_ISPIS", G_Postavke_LOCAL.SHOW_DATE_ISPIS, True))

            myReport.SetParameters(repPar)
            Return True
        Catch ex As Exception
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Binds a member's measurements together with a second table for the member's card data, plus
    ''' a chart image.
    ''' </summary>
    Public Function MEM_IZV_MJERENJA_CLAN(ByRef myReport As LocalReport, _REP_DATA As FIN_REPORT) As Boolean
        Try
            Dim sRepPath As String = "ELTAREN.rpt_MEM_MJERENJA_CLAN.rdlc"
            myReport.ReportEmbeddedResource = sRepPath


            myReport.DataSources.Clear()
            Dim rptDS As New ReportDataSource
            rptDS.Name = "dtMjerenja" ' Name of Dataset 
            rptDS.Value = _REP_DATA.DT_TIMPUT
            myReport.DataSources.Add(rptDS)

            ' A new ReportDataSource object is needed here. Reusing the first object would change
            ' the source already added under "dtMjerenja".
            rptDS = New ReportDataSource
            rptDS.Name = "dtIskaznica" ' Name of Dataset 
            rptDS.Value = _REP_DATA.DT_TIMPUT_2
            myReport.DataSources.Add(rptDS)

            myReport.DisplayName = "Mjerenja"

            'PARAMETRI
            Dim repPar As New List(Of ReportParameter)
            Dim FILTER As String = ""

            ' Parameters are matched by name, so adding GRAF_IMAGE first does not affect how the
            ' template receives it.
            repPar.Add(New ReportParameter("GRAF_IMAGE", Convert.ToBase64String(DRATATO.mod_Functions.ImageToBytes(_REP_DATA.IMAGE_1)), True))
            Dim COMPANY_NAME As String = G_Postavke_DB.COMPANY.CompanyName
            Dim COMPANY_B1 As String = G_Postavke_DB.COMPANY_DATA_B1
            Dim COMPANY_B2 As String = G_Postavke_DB.COMPANY_DATA_B2

            repPar.Add(New ReportParameter("COMPANY", COMPANY_NAME, True))
            repPar.Add(New ReportParameter("COMPANY_DATA_B1", COMPANY_B1, True))
            repPar.Add(New ReportParameter("COMPANY_DATA_B2", COMPANY_B2, True))

            repPar.Add(New ReportParameter("FILTER", _REP_DATA.FILTER_ISPIS, True))
            repPar.Add(New ReportParameter("REPORT_TITLE", _REP_DATA.REPORT_TITLE, True))
            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                repPar.Add(New ReportParameter("HEADER_COLOR", Drawing.ColorTranslator.ToHtml(Color.Gainsboro), True))
            Else
                repPar.Add(New ReportParameter("HEADER_COLOR", Drawing.ColorTranslator.ToHtml(Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If
            repPar.Add(New ReportParameter("SHOW_DATE_ISPIS", G_Postavke_LOCAL.SHOW_DATE_ISPIS, True))

            ' Runs only after both data sources are attached. A failure here still leaves them
            ' attached when False is returned.
            myReport.SetParameters(repPar)
            Return True
        Catch ex As Exception
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

#End Region

End Class
