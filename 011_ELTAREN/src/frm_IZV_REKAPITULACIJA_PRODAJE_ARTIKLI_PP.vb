' Declares the designer-managed part of a Windows Form: a Dispose override, check boxes, panels,
' labels and buttons held as WithEvents fields, and private fields for a filter, a filter string,
' a result view, a progress form and a result table.
Imports System.Data.SqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_IZV_REKAPITULACIJA_PRODAJE_ARTIKLI_PP
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Disposes the component container only on an explicit Dispose call, not during
        ' finalization; the base Dispose below runs either way.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblResult As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cbSelectAll As System.Windows.Forms.CheckBox
    Friend WithEvents cbKomisioniArtikli As System.Windows.Forms.CheckBox
    Friend WithEvents cbArtikalProizvodnja As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' WithEvents lets methods attach to this worker's events through Handles clauses.
    ''' </summary>
    Friend WithEvents bwWORK As System.ComponentModel.BackgroundWorker
    Friend WithEvents panUser As System.Windows.Forms.Panel
    Friend WithEvents lblUserAssign As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnListUsers As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cbUser As System.Windows.Forms.CheckBox
    Friend WithEvents panSkladiste As System.Windows.Forms.Panel
    Friend WithEvents lblSkladiste As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnListaSkladista As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cbSklasiste As System.Windows.Forms.CheckBox
    Friend WithEvents cbGroupArtikli As System.Windows.Forms.CheckBox

    Private m_Filter As DRATATO.BASE_FILTER
    Private m_FilterIspis As String
    Private m_dvResult As DataView
    ''' <summary>
    ''' Public fields, so any code holding this form can read or set the bill ID and grid row
    ''' collection.
    ''' </summary>
    Public CHOSED_BILL_ID As Integer
    Public CHOSED_ROWS As Infragistics.Win.UltraWinGrid.SelectedRowsCollection

    Dim _FRM_PROGRESS As DRATATO.frm_HELP_PROGRES

#Region "BackgroundWorker"
    ''' <summary>
    ''' Held at class level, so a table assigned here stays reachable after the method that filled
    ''' it returns.
    ''' </summary>
    Dim M_DT_RES As DataTable

#End Region

End Class
