' Declares the controls and private state of the frm_PN_PutniNalog Windows Forms form as a
' designer-generated partial class. Three sets of add, detail and delete buttons are declared next
' to three UltraGrid controls, and Infragistics text, numeric and calendar editors and labels hold
' single values. Every control is declared WithEvents, so handler methods elsewhere in the class
' can attach to its events with Handles clauses. The Declarations region adds a mode, the current
' PN_PutniNalog, a DataView and two integer IDs.
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_PN_PutniNalog
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

#Disable Warning IDE1006 ' Naming Styles
#Enable Warning IDE1006 ' Naming Styles
#Disable Warning IDE1006 ' Naming Styles
#Enable Warning IDE1006 ' Naming Styles
    ''' <summary>
    ''' This add, detail and delete set is declared just before grdDnevnice; the btnDetai prefix is
    ''' the declared name, so handlers must match it exactly.
    ''' </summary>
    Friend WithEvents btnDeleteDnev As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnDetaiDnev As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnAddDnev As Infragistics.Win.Misc.UltraButton
#Disable Warning IDE1006 ' Naming Styles
    Friend WithEvents grdDnevnice As Infragistics.Win.UltraWinGrid.UltraGrid
#Enable Warning IDE1006 ' Naming Styles
    Friend WithEvents pan5 As System.Windows.Forms.Panel
    ''' <summary>
    ''' Second button set, declared next to grdTrosakPrijevoz.
    ''' </summary>
    Friend WithEvents btnDeletePut As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnDetaiPut As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnAddPut As Infragistics.Win.Misc.UltraButton
#Disable Warning IDE1006 ' Naming Styles
    Friend WithEvents grdTrosakPrijevoz As Infragistics.Win.UltraWinGrid.UltraGrid
#Enable Warning IDE1006 ' Naming Styles
    Friend WithEvents pan6 As System.Windows.Forms.Panel
    ''' <summary>
    ''' Third button set, declared next to grdRest.
    ''' </summary>
    Friend WithEvents btnDeleteRest As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnDetaiRest As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnAddRest As Infragistics.Win.Misc.UltraButton
#Disable Warning IDE1006 ' Naming Styles
    Friend WithEvents grdRest As Infragistics.Win.UltraWinGrid.UltraGrid
#Enable Warning IDE1006 ' Naming Styles
    Friend WithEvents pan7 As System.Windows.Forms.Panel
    Friend WithEvents btnIzvjestaj As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblTrosakUkupno As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents lblCompanyName As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblContact As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblVozilo As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblBrojPN As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtTroskoviTerete As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtOdrediste As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtIzvjestaj As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtZadatak As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents numTrajanje As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents numDNEVNICA As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents dtDatePN As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents txtDescription As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents dtIsplata As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents UltraCalendarCombo1 As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label

#Region "Declarations"

    ''' <summary>
    ''' Dim at class level gives Private access, and the value starts at 0 until some code assigns
    ''' it.
    ''' </summary>
    Dim m_mode As Integer

    ''' <summary>
    ''' Holds Nothing until a PN_PutniNalog is assigned, so code that reads it must run after that
    ''' assignment.
    ''' </summary>
    Private m_PutniNalog As PN_PutniNalog

    Private m_dvArticals As DataView

    ''' <summary>
    ''' Like m_duplicate_nalog_ID below, this starts at 0, so 0 cannot be told apart from an ID that
    ''' was never set.
    ''' </summary>
    Private m_SelectedID As Integer

    Private m_duplicate_nalog_ID As Integer
#End Region

End Class
