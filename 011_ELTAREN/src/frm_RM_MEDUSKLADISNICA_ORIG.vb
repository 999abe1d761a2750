' Designer-generated partial half of a Windows Forms form: it declares the form's Infragistics
' label and buttons and the private state fields, and it overrides Dispose so that the designer's
' component container is released before the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_RM_MEDUSKLADISNICA_ORIG
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base form is still disposed even if disposing the components
        ' throws.
        Try
            ' Components are disposed only on an explicit Dispose call (disposing is True), and
            ' only if a container exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblSN As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnPrintKolicine As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnIzvozSwing As Infragistics.Win.Misc.UltraButton

    '******************************************************************************************************************************************************
    Private m_mode As Integer
    Private IsBussy As Boolean              'is form bussy ?
    Private TotalAccount As Double          'Total account flag
    ''' <summary>
    ''' Number format settings for the form, held in one shared instance.
    ''' </summary>
    Private nfi As System.Globalization.NumberFormatInfo
    Private m_DODUMENT As RM_Document       'document object
    Private m_ds_Stavke As DataTable        'Stavke dataset
    Private m_ds_ZavisniTroskovi As DataTable 'ZavisniTroskovi dataset
    Private dTotal As Double                'total sum for all articals
    Private dPDV As Double                  'PDV
    '******************************************************************************************************************************************************
    Private iDeleteResult As Integer                'Return delete result
    ''' <summary>
    ''' Infragistics value lists holding value/display pairs.
    ''' </summary>
    Private m_Articals As Infragistics.Win.ValueList
    Private m_Sifra As Infragistics.Win.ValueList
    Private m_Barcode As Infragistics.Win.ValueList
    ''' <summary>
    ''' WithEvents lets this form handle events raised by the article list form through Handles
    ''' clauses.
    ''' </summary>
    Private WithEvents m_FRM_LIST_ARTICALS As frm_FIN_ArticleList
    Private _IS_MATERIJALNO As Boolean
    Private _IS_MATERIJALNO_2 As Boolean

End Class
