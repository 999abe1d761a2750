''' <summary>
''' The settings menu of the work orders / operations program (page "ADMIN"): one button per settings
''' screen of the service and production side; each screen opens as a dialog.
''' </summary>
Public Class frm_ADMIN_ServisChose1
    Inherits System.Windows.Forms.Form

    Private ReadOnly m_Buttons As New List(Of Infragistics.Win.Misc.UltraButton)

    Public Sub New()
        AddButton("btnServisLocal", "Postavke - servis (lokalne)", Function() New frm_ADMIN_LOCAL_SERVIS_ORIG())
        AddButton("btnServisSystem", "Postavke - servis (sustav)", Function() New frm_Admin_SYSTEM_SERVIS())
        AddButton("btnProizvodnja", "Postavke - proizvodnja", Function() New frm_ADMIN_PROIZVODNJA_LOCAL())
        AddButton("btnLocalFinance", "Postavke - financije (lokalne)", Function() New frm_ADMIN_LOCAL_FINANCE(False))
        ' Loaded before it opens, as every other caller does: unloaded it shows nothing and cannot save.
        AddButton("btnSystemFinance", "Postavke - financije (sustav)", Function()
                                                                          Dim f As New frm_ADMIN_SYSTEM_FINANCE_orig()
                                                                          f.RefreshData()
                                                                          Return f
                                                                      End Function)
        AddButton("btnOdrzavanje", "Održavanje", Function() New frm_ADMIN_ODRZAVANJE())
        ' The technologies and machines lists with their Add / Detail buttons (the operation card only chooses from them).
        AddButton("btnTehnologije", "Tehnologije", Function() New frm_ITEM_LIST(False, 10, True, 550, 0, 0, False, False, Nothing, Nothing, "Tehnologije"))
        AddButton("btnStrojevi", "Strojevi i oprema", Function() New frm_ITEM_LIST(False, 16, True, 550, 0, 0, False, False, Nothing, Nothing, "Strojevi i oprema"))
        Dim btnClose As New Infragistics.Win.Misc.UltraButton With {.Name = "btnClose", .Text = "Zatvori", .Size = New Size(260, 40), .Location = New Point(10, 10 + m_Buttons.Count * 46)}
        AddHandler btnClose.Click, Sub() Close()
        Controls.Add(btnClose)
        ClientSize = New Size(280, 60 + m_Buttons.Count * 46)
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        MaximizeBox = False
        MinimizeBox = False
        Text = "Postavke"
    End Sub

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
