' Declares the form's controls, its working fields and two public events, and releases the form's
' component container on disposal. The controls are declared WithEvents so that event handlers can
' attach to them with Handles clauses.
Imports System.Security.Cryptography
Imports System.ComponentModel
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_S_T_A_R_T__F_O_R_M
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Dispose run even if disposing the components throws.
        Try
            ' Components are released only on an explicit dispose, not during finalization, and
            ' only if the container was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents _frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents btnSQL_DESTINATION As System.Windows.Forms.Button
    Friend WithEvents btnSQL_SOURCE As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents txtConStrOdred As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnEditConnectionString As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnTransferDocCurrData As System.Windows.Forms.Button
    Friend WithEvents btnRecalculate As System.Windows.Forms.Button
    Friend WithEvents btnFolderCreateForIzvorna As System.Windows.Forms.Button
    ''' <summary>
    ''' A BackgroundWorker raises its progress and completion events on the thread that started it,
    ''' which lets its handlers update controls.
    ''' </summary>
    Friend WithEvents bwDirectoryCopy As System.ComponentModel.BackgroundWorker
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents btnLock As System.Windows.Forms.Button

    Dim M_DT_RESULT As DataTable
    Dim _FRM_PROGRESS As frm_HELP_PROGRES
    ''' <summary>
    ''' Both counters start at zero until code assigns them.
    ''' </summary>
    Dim _ROW_COUNT As Integer
    Dim _ROW_COUNT_COPY As Integer

    ''' <summary>
    ''' This array is Nothing until it is assigned, so it must be checked before it is indexed.
    ''' </summary>
    Dim _TABLE_LIST() As String

    Private _FRM_PROGRESS_ROTOR As frm_HELP_PROGRES_ROTOR

    ''' <summary>
    ''' If no listener is attached, RaiseEvent on these events does nothing.
    ''' </summary>
    Public Event SetProgramConnString As SetProgramConnStringEventHandler
    Public Event ReLoadSettings As ReLoadSettingsEventHandler
End Class
