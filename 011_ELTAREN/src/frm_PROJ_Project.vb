' Holds the designer half of a partial Windows Forms class. It covers how the designer's component
' container is disposed and declares the WithEvents control fields that the designer setup and
' event handlers work with. The last three fields carry form state that is shared with the other
' part of the class.
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Shared
Imports System.ComponentModel
Imports System.Math

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_PROJ_Project
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes sure the base form is still disposed even if disposing the
        ' component container throws.
        Try
            ' Components are released only on an explicit Dispose (disposing True), not during
            ' finalization. The container is Nothing when the designer created no container-owned
            ' components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Calling the base last releases the form's own handle and child controls after the
            ' container has been cleaned up.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because the fields are WithEvents, Handles clauses bind to whatever control is currently
    ''' assigned, so reassigning a field moves the event wiring with it.
    ''' </summary>
    Friend WithEvents btnListStatusi As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label3 As Label
    Friend WithEvents lblCompany As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblContact As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnListContacts As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnListComp As Infragistics.Win.Misc.UltraButton
    Friend WithEvents statCompany As Label
    Friend WithEvents statContact As Label
    Friend WithEvents UltraTabControl2 As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage5 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabSharedControlsPage6 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabSharedControlsPage7 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl7 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents txtDescription As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblUpit As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label12 As Label
    Friend WithEvents lblPonuda As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label10 As Label
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents statMail As Label
    Friend WithEvents cbMail As CheckBox
    Friend WithEvents statEmail As Label
    Friend WithEvents cbEmail As CheckBox
    Friend WithEvents statPouzece As Label
    Friend WithEvents cbPouzece As CheckBox
    Friend WithEvents Label2 As Label
    Friend WithEvents cbUred As CheckBox
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents pan6 As Panel
    Friend WithEvents lblDateStop As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblDateStart As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnDokumenti As Infragistics.Win.Misc.UltraButton
    ''' <summary>
    ''' DoWork runs on a thread-pool thread, so controls must not be touched there. ProgressChanged
    ''' and RunWorkerCompleted are raised on the thread that called RunWorkerAsync.
    ''' </summary>
    Friend WithEvents bwFileCount As System.ComponentModel.BackgroundWorker
    Friend WithEvents btnAkcije As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnListOffers As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblPonPrih As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents cbKurir As CheckBox

    ''' <summary>
    ''' Defaults to 0 until it is assigned.
    ''' </summary>
    Private m_mode As Integer
    ''' <summary>
    ''' Public, so code outside the form can set the project; it is Nothing until assigned.
    ''' </summary>
    Public m_Project As PROJ_Project
    ''' <summary>
    ''' A class-level Dim is Private, and the view stays Nothing until it is assigned.
    ''' </summary>
    Dim m_dvTasks As DataView

End Class
