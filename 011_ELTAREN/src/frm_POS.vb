' Declares the form's designer-created controls and timers, the fields it keeps per instance, and
' the Dispose override that releases the designer's component container. Fields marked WithEvents
' can have their events bound to handlers through Handles clauses.
Imports Microsoft.Reporting.WinForms
Imports Newtonsoft.Json
Imports DRATATO
Imports DRATATO.BASE_User
Imports ELTAREN.cls_ps2_barcode_receiver
Imports System.Data.SqlClient
Imports System.Drawing.Printing

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_POS
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnPrint As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnPP As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnBlagajna As Infragistics.Win.Misc.UltraButton
    Friend WithEvents bwUnsigned As System.ComponentModel.BackgroundWorker
    Friend WithEvents lblUnfiscal As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents lblPovratnaNaknada As Label
    Friend WithEvents btnRUC As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnSaveStavke As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnSO_List As Infragistics.Win.Misc.UltraButton
    Friend WithEvents TimerUnsigned As Timer
    Friend WithEvents lbl_Time As Label
    Friend WithEvents lbl_date As Label
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents TimerTime As Timer

#Region "DECLARATIONS"
    Public Event Logoff As LogoffEventHandler

    Private m_mode As Integer ' 0-ADD;1-DEL;2-PREV;3-NEXT

    Private IsBussy As Boolean

    Public ISChanged As Boolean

    Private m_frmRep As frm_Report

    Private TotalAccount As Double

    ''' <summary>
    ''' Declared with Dim at class level, so it is Private to this form.
    ''' </summary>
    Dim nfi As System.Globalization.NumberFormatInfo

    Private m_Bill As FIN_Bill
    Private m_dtDataSource As DataTable

    Private dTotal As Double
    Private dPDV As Double
    Private dPNP As Double ' porez na promet u ugostiteljstvu
    Private dPN As Double ' popust na cijenu
    Private dPopust As Double

    ''' <summary>
    ''' Because this is WithEvents, assigning a new list form moves any Handles-bound handlers from
    ''' the old instance to the new one.
    ''' </summary>
    Private WithEvents m_FRM_LIST_ARTICALS As frm_FIN_ArticleList

    Private iDeleteResult As Integer '0-NOT DELETE;1-DELETE;2-BUTTON DELETE ALL

    Private m_User As DRATATO.BASE_User

    Private m_COMPANY_RABAT As Double

    Public FIS_CUST_ As Object

    Public PS2_barcode_lisener As cls_ps2_barcode_receiver

    ''' <summary>
    ''' Shared, so every open instance of this form uses one scanner object rather than one each.
    ''' </summary>
    Private Shared M_SCENER As CoreScanner.CCoreScanner

    Private m_dtSTAVKE_SAVED As DataTable
#End Region

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes sure the base Dispose still runs if disposing the components throws.
        Try
            ' Managed components are released only on an explicit Dispose call, not when disposing
            ' is False, and only if the container was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
