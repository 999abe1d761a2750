Imports Infragistics.Win.UltraWinGrid

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frm_RM_IZV_RekapSklDocPoArtiklima
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents cbGrupaArtikala As System.Windows.Forms.CheckBox
    Friend WithEvents panGroup As System.Windows.Forms.Panel
    Friend WithEvents lblGrupa As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnListGrupe As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnGridSettings As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnFilter As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmbGroup As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents panArtGroupMain As System.Windows.Forms.Panel
    Friend WithEvents btnListNadGroups As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblNadGrupa As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cbGroupMain As System.Windows.Forms.CheckBox
    Friend WithEvents btnPrint As Infragistics.Win.Misc.UltraButton

#Region "--> DECLARATIONS"

    'Declare vars
    Private m_Filter As DRATATO.BASE_FILTER
    Private m_FilterIspis As String
    ''' <summary>
    ''' This is Nothing until a result table is assigned.
    ''' </summary>
    Private m_dtResult As DataTable

    'Document result
    Public CHOSED_ID As Integer
    ''' <summary>
    ''' This holds a collection object from the grid rather than plain values, so reading it after
    ''' the grid is disposed may not be valid.
    ''' </summary>
    Public CHOSED_ROWS As SelectedRowsCollection


    'Grupiranje po tipovima skladista
    Private m_TipSkaldista As Integer


    'Active
    ''' <summary>
    ''' Like bIsSelectActive and FILTER_ACTIVE, this Boolean starts as False until set.
    ''' </summary>
    Private m_bAutoFindOnLoad As Boolean




#End Region 'DECLARATIONS

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are disposed only when disposing is True. On the finalizer path, other
        ' managed objects may already be finalized, so they are left alone. components is Nothing
        ' when the designer added no component that needs it.
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        ' The base call must still run after the component list, whatever disposing is, so the
        ' form releases its own window handle and controls.
        MyBase.Dispose(disposing)
    End Sub

End Class
