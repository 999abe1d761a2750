Imports DRATATO

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_IZV_MP_RekapRac
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Private m_Filter As BASE_FILTER
    Private m_FilterIspis As String
    Private m_dvResult As DataView
    Public CHOSED_BILL_ID As Integer
    Public CHOSED_ROWS As Infragistics.Win.UltraWinGrid.SelectedRowsCollection

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit Dispose call. When disposing is
        ' False the call comes from finalization, and objects held here may already have been
        ' collected, so they must not be touched.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call has to run in both cases, after the components, so the form still releases
        ' its own controls and window handle.
        MyBase.Dispose(disposing)
    End Sub
End Class
