' Declares designer-managed controls for a Windows form (a state combo, labels, panels and an
' admin checkbox), plus form state: a user object, a mode number, a rights table, a public yes/no
' value list, a loaded flag and a file counter. The constructor runs the designer setup, and
' Dispose releases the component container before the base form cleans up.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports DRATATO.BASE_User
Imports System.Net.Http

''' <summary>
''' Nove i editiranje Novih Korisnika
''' </summary>
''' <remarks></remarks>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_SER_EQ_User
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents cmbState As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Pan4 As System.Windows.Forms.Panel
    Friend WithEvents lblMail As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblMail2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblUSR_IS_EMPLOYEE As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblActivity As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblOrganizationUnit As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblOcupation As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents pan6 As System.Windows.Forms.Panel
    Friend WithEvents statAdmin As System.Windows.Forms.Label
    Friend WithEvents cbAdmin As System.Windows.Forms.CheckBox
    Friend WithEvents lblAdmin As Infragistics.Win.Misc.UltraLabel

    Dim m_User As DRATATO.BASE_User
    Dim m_mode As Integer
    Dim m_dtPrava As DataTable
    Public valDaNe As Infragistics.Win.ValueList
    Dim m_FORM_LOADED As Boolean = False

    ''' <summary>
    ''' Starts at zero for each new form instance.
    ''' </summary>
    Dim m_FileCount As Integer = 0

    ''' <summary>
    ''' InitializeComponent runs here, so the designer setup happens once for each new form, before
    ''' any caller can use it.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure MyBase.Dispose still runs if disposing the container
        ' throws.
        Try
            ' Managed components are released only on an explicit Dispose call, and only when the
            ' container exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
