' Declares the controls of a Windows Forms form built from Infragistics tab pages, panels,
' calendar combos, text and numeric editors, labels and buttons, with a Dispose override that
' releases the designer's component container. Beside the controls, the class keeps a few state
' fields: two Boolean flags, an Integer mode, a public change flag and a public SER_STROJEVIOPREMA
' reference.
Imports BaseTelravo
Imports System.Windows.Forms
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports BaseTelravo.cCONVERT
Imports Infragistics.Win.UltraWinDataSource
Imports Infragistics.Win.UltraWinEditors
Imports TwainLib
Imports System.Drawing.Printing
Imports ELTAREN.TempStrojEvidencije
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_SER_Stroj
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container exists only when components needing disposal were added, and when
        ' disposing is False the call comes from finalization, where managed objects must not be
        ' touched.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs in every case, so the form's own handle and child controls are
        ' released even when the container is skipped.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods declared with Handles attach to these controls, and Friend exposes
    ''' them to the rest of the assembly.
    ''' </summary>
    Friend WithEvents UltraTabPageControl7 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents pan3 As System.Windows.Forms.Panel
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents btnRekapNaloga As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnEvidencije As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents pan4 As System.Windows.Forms.Panel
    Friend WithEvents dtDATUM_NEXT_VALIDACIJA As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents dtDATUM_NEXT_NADZOR As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtPLAN_ODRZAVANJA As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtSASTAVNI_DJELOVI As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents neGODINA_PROIZVODNJE As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label

    ''' <summary>
    ''' These fields start as False, 0 or Nothing until other code assigns them.
    ''' </summary>
    Private FormClose_OK As Boolean
    Private m_mode As Integer
    ''' <summary>
    ''' Being Public, these two fields can be read or set from outside the form.
    ''' </summary>
    Public ISChanged As Boolean
    Public M_Stroj As SER_STROJEVIOPREMA
    Private m_CAN_ADMINISTRATE As Boolean
End Class
