Imports Microsoft
''' <summary>
''' DRATATO's own report window (ELTAREN's frm_BASE_Report holds only project reports and sits
''' above DRATATO): the methods fill a LocalReport with the report, its data and parameters; the
''' window shows rptViewer's report.
''' </summary>
Public Class frm_BASE_Report

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub frmReport_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        rptViewer.SetDisplayMode(Reporting.WinForms.DisplayMode.PrintLayout)
    End Sub

    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close() Else ShowPrecaci(e)
    End Sub

    ''' <summary>
    ''' The own company's header lines (name, address, OIB, account) for the reports.
    ''' </summary>
    Public Function GetReportHeader() As String
        Dim strHeader As String = ""
        Try
            If CStr(G_Postavke_DB.COMPANY_DATA_B1) <> "" Then
                strHeader = G_Postavke_DB.COMPANY_DATA_B1
            ElseIf G_Postavke_DB.COMPANY IsNot Nothing Then
                With G_Postavke_DB.COMPANY
                    strHeader = .CompanyName & vbNewLine & .ADDRES_STREET
                    strHeader = strHeader.Trim & vbNewLine & .ADDRES_POSTALCODE & " " & .ADDRESS_CITY
                    strHeader = strHeader.Trim & vbNewLine & "OIB: " & .OIB
                    strHeader = strHeader.Trim & vbNewLine & "Žiro rn.: " & .ACCOUNT_NUMBER
                End With
            End If
        Catch ex As Exception
        End Try
        Return strHeader
    End Function

    Private Sub SetHeaderParameters(ByVal myReport As Reporting.WinForms.LocalReport, ByVal sFilter As String)
        Dim oParams As New List(Of Reporting.WinForms.ReportParameter)()
        oParams.Add(New Reporting.WinForms.ReportParameter("HEADER", GetReportHeader(), True))
        oParams.Add(New Reporting.WinForms.ReportParameter("FILTER", sFilter, True))
        myReport.SetParameters(oParams)
    End Sub

    ''' <summary>
    ''' Calendar events list (frm_CRM_Kalendar print): the events table (in the order of their dates)
    ''' and the filter text; with bByUser in the order of the assigned user and the dates.
    ''' </summary>
    Public Sub Isp_KalendarList(ByRef myReport As Reporting.WinForms.LocalReport, ByVal oDT As DataTable, ByVal sFilter As String, Optional ByVal bByUser As Boolean = False)
        Try
            myReport.ReportEmbeddedResource = "DRATATO.rpt_CRM_KalendarList.rdlc"
            myReport.DisplayName = "Kalendar_Ispis"
            myReport.DataSources.Clear()
            If bByUser Then oDT = New DataView(oDT, "", "KORISNIK_DODJELJEN, KAL_DATUM_START", DataViewRowState.CurrentRows).ToTable()
            myReport.DataSources.Add(New Reporting.WinForms.ReportDataSource With {.Name = "dsKalendar", .Value = oDT})
            SetHeaderParameters(myReport, If(sFilter, ""))
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' A document template (RDLC file of the template) filled with one contact's data. False when
    ''' the template file is missing.
    ''' </summary>
    Public Function ISPIS_Predlozak_KONTAKT(ByRef myReport As Reporting.WinForms.LocalReport, ByVal oContact As BASE_Contact, ByVal oPredlozak As cls_Predlozak) As Boolean
        Try
            If oPredlozak.PATH = "" OrElse Not IO.File.Exists(oPredlozak.PATH) Then
                MessageBox.Show("Predložak nije pronađen: " & oPredlozak.PATH, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If
            myReport.ReportPath = oPredlozak.PATH
            Dim sName As String = If(oPredlozak.PRE_SAVE_FILENAME <> "", oPredlozak.PRE_SAVE_FILENAME, oPredlozak.NAZIV)
            myReport.DisplayName = (sName & "_" & oContact.GetContactFoolName()).Trim("_"c)
            myReport.DataSources.Clear()
            myReport.DataSources.Add(New Reporting.WinForms.ReportDataSource With {.Name = "dsContact", .Value = oContact.DT_CONTACT_DATA})
            SetHeaderParameters(myReport, "")
            Return True
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
            Return False
        End Try
    End Function
End Class
