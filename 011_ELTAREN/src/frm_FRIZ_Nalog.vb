' Declares the state a Windows Forms dialog keeps (a mode number, a busy flag, a report form,
' running totals, number formatting, a nalog, a reservation and a data table) and frees its
' designer component container when the form is disposed.
Option Explicit On
Option Strict On

Imports Infragistics.Win.UltraWinGrid
Imports System.Xml.XPath
Imports System.Xml.Serialization.XmlSerializer
Imports System.Windows
Imports Infragistics.Win
Imports IzracunKamata
Imports Infragistics.Shared

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_FRIZ_Nalog
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Private m_mode As Integer

    Private IsBussy As Boolean

    Private m_frmRep As frm_Report
    Private TotalAccount As Double
    Private nfi As System.Globalization.NumberFormatInfo
    Private m_Nalog As SER_Nalog
    Private m_Rezervacija As REZ_ResoutceRezervacija
    Private m_dtDataSource As DataTable

    Private dTotal As Double
    Private dPDV As Double
    Private iDeleteResult As Integer

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are disposed only on an explicit Dispose call, not during finalization,
            ' and only if the designer created a container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Being in Finally, the base Form cleanup still runs even if disposing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
