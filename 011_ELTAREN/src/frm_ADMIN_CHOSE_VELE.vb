''' <summary>
''' The settings menu of the service operations program (page "ADMIN"): one button per settings
''' screen of the wholesale/service side; each screen opens as a dialog.
''' </summary>
Public Class frm_ADMIN_CHOSE_VELE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds every button except Zatvori. Its count at each AddButton call gives the row, so
    ''' buttons stack 46 pixels apart (40 high plus a 6-pixel gap) from y = 10.
    ''' </summary>
    Private ReadOnly m_Buttons As New List(Of Infragistics.Win.Misc.UltraButton)

    Public Sub New()
        ' Each entry passes a factory rather than a form, so a fresh settings form is built on
        ' every click and disposed when its dialog closes. False shows every tab of
        ' frm_ADMIN_LOCAL_FINANCE except FISKAL2_SETTINGS, and the eRačun entry below passes True
        ' to show only that tab.
        AddButton("btnLocalFinance", "Postavke - financije (lokalne)", Function() New frm_ADMIN_LOCAL_FINANCE(False))
        ' Loaded before it opens, as every other caller does (RefreshData, LoadData): unloaded it shows nothing and cannot save.
        AddButton("btnSystemFinance", "Postavke - financije (sustav)", Function()
                                                                          Dim f As New frm_ADMIN_SYSTEM_FINANCE_orig()
                                                                          f.RefreshData()
                                                                          Return f
                                                                      End Function)
        AddButton("btnFiskalizacija", "Postavke - fiskalizacija prodaja", Function() New frm_ADMIN_FISKALIZACIJA_VEL())
        AddButton("btnERacun", "Postavke - fiskalizacija 2 (eRačun)", Function() New frm_ADMIN_LOCAL_FINANCE(True))
        AddButton("btnSkladiste", "Postavke - skladište", Function() New frm_RM_ADMIN_SYSTEM())
        AddButton("btnServis", "Postavke - servis", Function() New frm_ADMIN_LOCAL_SERVIS_ORIG())
        AddButton("btnPosPrinter", "Postavke - POS pisač", Function()
                                                                Dim f As New frm_ADMIN_POS_PRINTER()
                                                                f.LoadData()
                                                                Return f
                                                            End Function)
        AddButton("btnOdrzavanje", "Održavanje", Function() New frm_ADMIN_ODRZAVANJE())
        ' Built after the last AddButton, so with eight entries it lands on the ninth row at y =
        ' 10 + 8 * 46 = 378. It is not added to m_Buttons.
        Dim btnClose As New Infragistics.Win.Misc.UltraButton With {.Name = "btnClose", .Text = "Zatvori", .Size = New Size(260, 40), .Location = New Point(10, 10 + m_Buttons.Count * 46)}
        AddHandler btnClose.Click, Sub() Close()
        Controls.Add(btnClose)
        ' Height is a 10-pixel top margin, one 46-pixel row per entry, 40 for Zatvori and 10
        ' below. With eight entries that gives 60 + 368 = 428.
        ClientSize = New Size(280, 60 + m_Buttons.Count * 46)
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        MaximizeBox = False
        MinimizeBox = False
        Text = "Postavke"
    End Sub

    ''' <summary>
    ''' The position is read before the button joins m_Buttons, so the first gets y = 10 and the
    ''' second y = 56. The factory and the dialog run in one Try, so an exception from a
    ''' constructor, RefreshData, LoadData or the dialog is shown as a message and the menu stays
    ''' open.
    ''' </summary>
    Private Sub AddButton(ByVal sName As String, ByVal sText As String, ByVal fCreate As Func(Of Form))
        Dim b As New Infragistics.Win.Misc.UltraButton With {.Name = sName, .Text = sText, .Size = New Size(260, 40), .Location = New Point(10, 10 + m_Buttons.Count * 46)}
        AddHandler b.Click, Sub()
                                Try
                                    Using f As Form = fCreate()
                                        f.ShowDialog()
                                    End Using
                                Catch ex As Exception
                                    SHOW_EXCEPTION_MESSAGE(ex.Message)
                                End Try
                            End Sub
        m_Buttons.Add(b)
        Controls.Add(b)
    End Sub
End Class
