Imports Infragistics.Win.UltraWinExplorerBar

''' <summary>
''' The two module main windows of the work-order operations as the programs open them behind their
''' licence checks (TELRAVO's SHOW_RADNI_NALOZI_OPERACIJE_MODULE, and its start module when the
''' operations-activity licence is on): a user already logged, the window maximized and shown modal,
''' every screen of its menu opened in turn; the window is then closed. A new bill made through each
''' window's NEW_BILL with its bill list open.
''' </summary>
Public Class OperationsMainFormsTests
    Implements IClassFixture(Of StartDatabase)

    ''' <summary>What the splash leaves behind a good check: settings, connection, licence flags and a logged user.</summary>
    Public Sub New(ByVal oDB As StartDatabase)
        Dim sDir As String = Path.Combine(Path.GetTempPath(), "opmains_tests_" & Guid.NewGuid().ToString("N").Substring(0, 8))
        Directory.CreateDirectory(sDir)
        G_ApplicationPath = sDir & Path.DirectorySeparatorChar
        G_Postavke_LOCAL = New BASE_Postavke_Local
        G_Postavke_LOCAL.ConnectionString = oDB.ConnString
        G_Postavke_LOCAL.Save()
        DRATATO.mod_Functions.LoadPostavkeLocal()
        Dim bOK As Boolean
        MessageBoxesOf(Sub() bOK = DRATATO.mod_Functions.LoadPostavkeDB())
        Assert.True(bOK)
        G_Postavke_DB.SER_HAVE_OPERACIJE = True
        ' The program run is the version the database was set up for (the test host's own version stands in for it).
        G_Postavke_DB.BASE_PROGRAM_VERZIJA = Diagnostics.FileVersionInfo.GetVersionInfo(Application.ExecutablePath).ProductVersion
        G_LicenceStruct = New LicenceInformation With {.licence_valid = True, .IS_Prodaja_Registered = True, .IS_Maloprodaja_Registered = True,
            .IS_Robno_Registered = True, .IS_Servis_Registered = True, .IS_CRM_Registered = True, .IS_OPERACIJE_ACTIVITY_Registered = True}
        G_Korisnik_Logged = New BASE_User(1)
    End Sub

    ''' <summary>True while a dialog page is being closed: a box then (its exit question) is answered OK / Yes.</summary>
    Private Shared m_Closing As Boolean
    Private Shared m_StepStart As Date

    Private Shared Function All(ByVal c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control).SelectMany(Function(x) {x}.Concat(All(x)))
    End Function

    ''' <summary>
    ''' Runs oStep: each message box or exception dialog shown is noted and closed (an exit question while
    ''' m_Closing is answered OK); the top dialog (a modal form besides frmMain and boxes) is closed, its
    ''' type noted in lDialogs.
    ''' </summary>
    Private Shared Function BoxesOf(ByVal frmMain As Form, ByVal lDialogs As List(Of String), ByVal oStep As Action) As List(Of String)
        Dim lShown As New List(Of String)
        Dim bBusy As Boolean = False
        Using oTimer As New Timer With {.Interval = 150}
            AddHandler oTimer.Tick, Sub()
                                        If bBusy Then Exit Sub
                                        bBusy = True
                                        Try
                                            For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                                If f.GetType().Name.Contains("MessageBox") AndAlso f.Visible Then
                                                    Dim oOK As Button = All(f).OfType(Of Button).FirstOrDefault(Function(b) {"OK", "Yes"}.Contains(b.Text.Replace("&", "")))
                                                    If m_Closing AndAlso oOK IsNot Nothing Then
                                                        oOK.PerformClick()
                                                    Else
                                                        Dim fi = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                                        lShown.Add(f.Text & If(fi Is Nothing, "", " """ & CStr(fi.GetValue(f)) & """"))
                                                        f.Close()
                                                    End If
                                                    Exit Sub
                                                ElseIf f.GetType().Name = "ThreadExceptionDialog" Then
                                                    lShown.Add(f.Text & ": " & String.Join(" ", All(f).Select(Function(c) c.Text)))
                                                    f.Close()
                                                    Exit Sub
                                                End If
                                            Next
                                            Dim d As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(x) x IsNot frmMain AndAlso x.Modal AndAlso x.Visible)
                                            If d Is Nothing Then Exit Sub
                                            If Not lDialogs.Contains(d.GetType().Name) Then lDialogs.Add(d.GetType().Name)
                                            If m_Closing Then Exit Sub
                                            ' Closed after this tick returns: the exit question the dialog asks on closing (the
                                            ' bill cards' "Izlaz bez snimanja promjena?") is then answered by a later tick; closed
                                            ' within this tick, its box was never answered and the window hung.
                                            m_Closing = True
                                            d.BeginInvoke(Sub()
                                                              Try
                                                                  If Not d.IsDisposed Then d.Close()
                                                              Finally
                                                                  m_Closing = False
                                                              End Try
                                                          End Sub)
                                        Finally
                                            bBusy = False
                                        End Try
                                    End Sub
            oTimer.Start()
            oStep()
        End Using
        Return lShown
    End Function

    ''' <summary>
    ''' Each main window with the screens of its menu: the work-order window's side bar (every item
    ''' shown, clicked; IZLAZ is the exit that closes it at the end, POMOC opens nothing), and the
    ''' operations-activity window, which has no bar of its own: its pages by name as its ShowPage takes
    ''' them (the activity panel opens at its start). Each screen opens as a docked page or a dialog that
    ''' is closed again, with no box or unhandled exception, within 30 s.
    ''' </summary>
    ''' <summary>
    ''' Side-bar items not clicked: IZLAZ (the exit that closes the window at the end), POMOC (opens
    ''' nothing).
    ''' </summary>
    Private Shared ReadOnly m_NotOpened As String() = {"IZLAZ", "POMOC"}

    <Theory>
    <InlineData(GetType(frm_Main_RadniNaloziOperacije), "")>
    <InlineData(GetType(frm_Main_ServisOperationActions), "SO_LIST BILL_LIST WELLCOME ADMIN IZVJESTAJI FIND O_PROGRAMU NEW_BILL")>
    Public Sub OpensEveryScreenOfItsMenu(ByVal tMain As Type, ByVal sPages As String)
        Dim frm As Form = Nothing
        Dim lFaults As New List(Of String)
        Dim sCurrent As String = "(start)"
        Dim oUnhandled As Threading.ThreadExceptionEventHandler = Sub(o, e) lFaults.Add(sCurrent & ": unhandled " & e.Exception.GetType().Name & " " & e.Exception.Message)
        Dim oError As Exception = Nothing
        AddHandler Application.ThreadException, oUnhandled
        Try
            Dim lStart As List(Of String) = MessagesOf(Sub() frm = CType(Activator.CreateInstance(tMain), Form))
            Assert.True(lStart.Count = 0, String.Join(", ", lStart))
            Assert.Null(frm.MdiChildren.FirstOrDefault(Function(c) TypeOf c Is frm_Login))
            Dim lItems As New List(Of UltraExplorerBarItem)
            Dim oBar As Control = frm.Controls.Find("exBar", True).FirstOrDefault()
            If oBar IsNot Nothing Then lItems = CType(oBar, UltraExplorerBar).Groups(0).Items.Cast(Of UltraExplorerBarItem).Where(Function(i) i.Visible AndAlso Not m_NotOpened.Contains(i.Key)).ToList()
            Dim lKeys As List(Of String) = If(sPages = "", lItems.Select(Function(i) i.Key).ToList(), sPages.Split(" "c).ToList())
            Assert.True(lKeys.Count > 1)
            m_StepStart = Now
            Using oWatch As New Timer With {.Interval = 1000}
                AddHandler oWatch.Tick, Sub()
                                            If Now.Subtract(m_StepStart).TotalSeconds < 30 Then Exit Sub
                                            lFaults.Add(sCurrent & ": did not return within 30 s")
                                            m_StepStart = Now
                                            For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                                If f IsNot frm AndAlso f.Modal Then f.DialogResult = DialogResult.Cancel : f.Close()
                                            Next
                                        End Sub
                AddHandler frm.Shown, Sub()
                                          Try
                                              For Each sKey As String In lKeys
                                                  m_StepStart = Now
                                                  sCurrent = sKey
                                                  Dim lDialogs As New List(Of String)
                                                  Dim sPage As String = sKey
                                                  Try
                                                      Dim lShown As List(Of String) = BoxesOf(frm, lDialogs, Sub()
                                                                                                                 If sPages = "" Then
                                                                                                                     Dim oButton As Button = All(oBar).OfType(Of Button).First(Function(b) TypeOf b.Tag Is UltraExplorerBarItem AndAlso CType(b.Tag, UltraExplorerBarItem).Key = sKey)
                                                                                                                     oButton.PerformClick()
                                                                                                                 Else
                                                                                                                     CObj(frm).ShowPage(sKey)
                                                                                                                 End If
                                                                                                             End Sub)
                                                      Dim lPages As List(Of Form) = frm.MdiChildren.Where(Function(c) Not TypeOf c Is frm_WELCOME AndAlso Not TypeOf c Is frm_SER_OPERATION_ACTIVITY_CHOSE).ToList()
                                                      If sKey = "WELLCOME" Then lPages = frm.MdiChildren.OfType(Of frm_WELCOME).Cast(Of Form).ToList()
                                                      sPage &= String.Concat(lDialogs.Select(Function(n) " (" & n & ")")) & String.Concat(lPages.Select(Function(c) " [" & c.GetType().Name & "]"))
                                                      lShown.AddRange(BoxesOf(frm, lDialogs, Sub() lPages.Where(Function(c) Not TypeOf c Is frm_WELCOME).ToList().ForEach(Sub(c) c.Dispose())))
                                                      If lShown.Count > 0 Then lFaults.Add(sPage & ": " & String.Join(", ", lShown))
                                                      If lDialogs.Count = 0 AndAlso lPages.Count = 0 Then lFaults.Add(sPage & ": nothing opened")
                                                  Catch ex As Exception
                                                      lFaults.Add(sPage & ": " & ex.Message)
                                                  End Try
                                              Next
                                              sCurrent = "(end)"
                                              If Not lFaults.Any() Then Assert.Empty(Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal AndAlso f IsNot frm).Select(Function(f) f.GetType().Name))
                                          Catch ex As Exception
                                              oError = ex
                                          Finally
                                              CObj(frm).var_IsFormCLOSE_OK = True
                                              frm.Close()
                                          End Try
                                      End Sub
                oWatch.Start()
                frm.WindowState = FormWindowState.Maximized
                frm.ShowDialog()
            End Using
            Assert.True(lFaults.Count = 0, String.Join(" | ", lFaults))
            If oError IsNot Nothing Then Throw New Exception(tMain.Name & ": " & oError.Message, oError)
        Finally
            RemoveHandler Application.ThreadException, oUnhandled
            If frm IsNot Nothing Then frm.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Closes a bill card (wholesale card, till) as read-only (the mode a save leaves the card in), so it asks no exit
    ''' question; closed once the answering tick has returned (closed within it, the till that sold stayed open, disabled, under Mono).
    ''' </summary>
    Private Shared Sub CloseCard(ByVal f As Form)
        f.GetType().GetField("m_mode", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(f, 2)
        f.BeginInvoke(New Action(AddressOf f.Close))
    End Sub

    Private Shared Function Kept() As Object()
        Return {varConfig_FISKALIZACIJA, G_POSLOVNI_PROSTOR_VP, G_NAPLATNI_UREDJAJ_VP, G_VP_SKLADISTE, G_POSLOVNI_PROSTOR_MP, G_NAPLATNI_UREDJAJ_MP, G_MP_SKLADISTE, varConfig_InfoObjPrintMain}
    End Function

    Private Shared Sub Restore(ByVal a As Object())
        varConfig_FISKALIZACIJA = CType(a(0), cls_settings_fiskalizacija)
        G_POSLOVNI_PROSTOR_VP = CType(a(1), FIS_PoslovniProstor)
        G_NAPLATNI_UREDJAJ_VP = CType(a(2), FIS_NaplatniUredjaj)
        G_VP_SKLADISTE = CType(a(3), RM_Skladiste)
        G_POSLOVNI_PROSTOR_MP = CType(a(4), FIS_PoslovniProstor)
        G_NAPLATNI_UREDJAJ_MP = CType(a(5), FIS_NaplatniUredjaj)
        G_MP_SKLADISTE = CType(a(6), RM_Skladiste)
        varConfig_InfoObjPrintMain = CType(a(7), cls_settings_printer_info)
    End Sub

    ''' <summary>
    ''' Premises, payment device and warehouse made and written to the fiscal settings file as wholesale (VP) or retail
    ''' (MP, with its payment type and bills on the receipt printer), then loaded as the program loads that file; the
    ''' company's and the user's OIB.
    ''' </summary>
    Private Shared Sub SetUpPremises(ByVal sTag As String, ByVal bRetail As Boolean, Optional ByVal iPayment As Integer = 0)
        Scalar("UPDATE USERS SET USR_OIB = '69435151530' WHERE USR_ID = 1")
        G_AllUsers = Nothing
        G_Postavke_DB.COMPANY.OIB = "12345678903"
        G_Postavke_DB.FIN_FISKAL_ACTIVE = False
        Dim oPP As New FIS_PoslovniProstor With {.v_oib_obveznika = G_Postavke_DB.COMPANY.OIB, .v_oznaka_poslovnog_prostora = "RN" & sTag,
            .v_radno_vrijeme = "0-24", .v_datum_pocetka_primjene_date = Today, .v_datum_slanja_date = Now, .IS_ACTIVE = True, .SLJEDIVOST = "P"}
        oPP.Insert()
        Dim oNU As New FIS_NaplatniUredjaj With {.OZNAKA = "1", .IS_ACTIVE = True, .POSLOVNI_PROSTOR_ID = CInt(oPP.ID)}
        oNU.Insert()
        Dim oSkl As New RM_Skladiste With {.NAZIV = "Servis " & sTag, .IS_ROBNO = True}
        oSkl.Insert()
        If bRetail Then
            varConfig_FISKALIZACIJA = New cls_settings_fiskalizacija With {.ID_PoslovnogProstora_MP = CInt(oPP.ID), .ID_NaplIDatnog_Uredaja_MP = oNU.ID,
                .SKLADISTE_MP_ID = oSkl.ID, .MP_NACIN_PLACANJA_ID = iPayment, .MP_ISPIS_INDEX = 1, .POVRAT_NOVCA = False}
        Else
            varConfig_FISKALIZACIJA = New cls_settings_fiskalizacija With {.ID_PoslovnogProstora_VP = CInt(oPP.ID), .ID_NaplIDatnog_Uredaja_VP = oNU.ID, .SKLADISTE_VP_ID = oSkl.ID}
        End If
        modFile_SaveObject_Serialized(varConfig_FISKALIZACIJA, G_ApplicationPath & "\" & str_CONFIG_FILE_NAME_Fiskalizacija)
        Init_Config_Fiskalizacija()
        varConfig_InfoObjPrintMain = Nothing
        G_PAYMENT_TYPES = Nothing
    End Sub

    Private Shared Function Listed(ByVal oList As frm_FIN_BillList_Administration, ByVal iBill As Integer) As Boolean
        Dim dv As DataView = TryCast(Ctl(Of Infragistics.Win.UltraWinGrid.UltraGrid)(oList, "grdItems").DataSource, DataView)
        Return iBill > 0 AndAlso dv IsNot Nothing AndAlso dv.Cast(Of DataRowView).Any(Function(r) CInt(r("BL_ID")) = iBill)
    End Function

    ''' <summary>
    ''' Shows frm (a module main window) maximized and modal as the programs do and runs oDrive once it is shown, every
    ''' box noted and closed; the window is then closed. Returns the boxes' messages. Bill cards and other dialogs still
    ''' open after 60 s are closed (the step then fails).
    ''' </summary>
    Private Shared Function InMainWindow(ByVal frm As Form, ByVal oDrive As Action) As List(Of String)
        Dim lShown As New List(Of String)
        Dim oError As Exception = Nothing
        Dim dStart As Date = Now
        Using oWatch As New Timer With {.Interval = 1000}
            AddHandler oWatch.Tick, Sub()
                                        If Now.Subtract(dStart).TotalSeconds < 60 Then Exit Sub
                                        dStart = Now
                                        lShown.Add("did not return within 60 s")
                                        For Each f As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) x IsNot frm AndAlso x.Modal).ToList()
                                            If TypeOf f Is frm_FIN_Bill_VP OrElse TypeOf f Is frm_POS Then CloseCard(f) Else f.Close()
                                        Next
                                    End Sub
            AddHandler frm.Shown, Sub()
                                      Try
                                          lShown.AddRange(MessagesOf(oDrive))
                                      Catch ex As Exception
                                          oError = ex
                                      Finally
                                          CObj(frm).var_IsFormCLOSE_OK = True
                                          frm.Close()
                                      End Try
                                  End Sub
            oWatch.Start()
            frm.WindowState = FormWindowState.Maximized
            frm.ShowDialog()
        End Using
        If oError IsNot Nothing Then Throw New Exception(oError.Message, oError)
        Return lShown
    End Function

    Private Shared Function NewArticle(ByVal sTag As String) As Integer
        Dim oArt As New FIN_Artical With {.NAZIV = "Filter " & sTag, .SIFRA = "O-" & sTag, .MJERA = "kom", .TAXES_ID = 1, .PRICE = 20,
                                          .MPC = 25, .IS_ROBA = True, .ISACTIVE = True, .ART_PAKIRANJE = 1}
        oArt.Insert()
        Return oArt.ArticleID
    End Function

    ' The work-order window's NEW_BILL as a user runs it with the window's bill list open: the new wholesale bill card
    ' refuses to save with no items ("Račun treba imati barem jednu stavku!"); with an article (3 pieces) and the
    ' transfer payment type it is saved (net 60.00, tax 15.00), and once the card is closed the open bill list is
    ' searched again and shows the new bill.
    <Fact>
    Public Sub NewBillIsSavedAndShownInTheOpenBillList()
        Dim sTag As String = Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim iArt As Integer = NewArticle(sTag)
        Scalar("INSERT INTO PAYMENT_TYPES (PAY_NAME, PAY_IS_FISKAL, PAY_PTF_ID, PAY_IS_ACTIVE) SELECT 'Virman', 0, 3, 1 FROM DUAL WHERE NOT EXISTS (SELECT 1 FROM PAYMENT_TYPES WHERE PAY_NAME = 'Virman')")
        Dim aKept As Object() = Kept()
        Dim frm As frm_Main_RadniNaloziOperacije = Nothing
        Dim iRefused As Integer = -1, iCards As Integer = 0, iBill As Integer = 0, bBefore As Boolean = True, bAfter As Boolean = False
        Dim lShown As List(Of String)
        Try
            SetUpPremises(sTag, False)
            G_Postavke_DB.DEFAULT_TAX_ID = 1
            G_Postavke_DB.DEFAULT_TAX = 25
            MessagesOf(Sub() frm = New frm_Main_RadniNaloziOperacije)
            lShown = InMainWindow(frm, Sub()
                                           frm.ShowPage("BILLS")
                                           Dim oList As frm_FIN_BillList_Administration = frm.MdiChildren.OfType(Of frm_FIN_BillList_Administration).First()
                                           iCards = WhileOpen(Of frm_FIN_Bill_VP)(
                                               Sub(f)
                                                   Try
                                                       Press(f, "btnSave")
                                                       iRefused = If(f.ISChanged, 1, 0)
                                                       f.AddArticle(iArt, 3)
                                                       WhileOpen(Of DRATATO.frm_BASE_PaymentTypeista)(
                                                           Sub(p)
                                                               Dim grd = Ctl(Of Infragistics.Win.UltraWinGrid.UltraGrid)(p, "grdItems")
                                                               grd.ActiveRow = grd.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow).First(Function(r) CStr(r.Cells("PAY_NAME").Value) = "Virman")
                                                               Press(p, "btnOK")
                                                           End Sub, Sub() Press(f, "btnListPaymentType"))
                                                       Press(f, "btnSave")
                                                       If f.ISChanged Then iBill = f.m_Bill.ID
                                                       bBefore = Listed(oList, iBill)
                                                   Finally
                                                       CloseCard(f)
                                                   End Try
                                               End Sub, Sub() frm.ShowPage("NEW_BILL"))
                                           bAfter = Listed(oList, iBill)
                                       End Sub)
        Finally
            Restore(aKept)
            If frm IsNot Nothing Then frm.Dispose()
        End Try
        Assert.Equal(1, iCards)
        Assert.Equal(0, iRefused)
        Assert.True(iBill > 0, String.Join(" | ", lShown))
        Assert.Equal({"Račun treba imati barem jednu stavku!"}, lShown.ToArray())
        Dim oBill As New FIN_Bill(iBill)
        Assert.NotEqual("", oBill.BROJRACUNA)
        Assert.Equal(60.0, oBill.PRICE)
        Assert.Equal(15.0, oBill.PDV)
        Assert.False(bBefore)
        Assert.True(bAfter)
    End Sub

    ' The operations window's NEW_BILL with its bill list open: the till (frm_POS, a new retail bill) refuses to close
    ' an empty bill; an article of 25.00 taken twice is closed for cash (50.00), and once the till is closed the open
    ' bill list is searched again and shows the new bill.
    <Fact>
    Public Sub TillSaleIsShownInTheOpenBillList()
        Dim sTag As String = Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim iArt As Integer = NewArticle(sTag)
        Dim iCash As Integer = CInt(Scalar("INSERT INTO PAYMENT_TYPES (PAY_NAME, PAY_IS_FISKAL, PAY_PTF_ID) VALUES ('Gotovina " & sTag & "', 1, 1); SELECT LAST_INSERT_ID()"))
        Dim aKept As Object() = Kept()
        Dim frm As frm_Main_ServisOperationActions = Nothing
        Dim iEmpty As Integer = -1, iTills As Integer = 0, iBill As Integer = 0, bBefore As Boolean = True, bAfter As Boolean = False
        Dim lShown As List(Of String)
        Try
            SetUpPremises(sTag, True, iCash)
            MessagesOf(Sub() frm = New frm_Main_ServisOperationActions)
            lShown = InMainWindow(frm, Sub()
                                           frm.ShowPage("BILL_LIST")
                                           Dim oList As frm_FIN_BillList_Administration = frm.MdiChildren.OfType(Of frm_FIN_BillList_Administration).First()
                                           iTills = WhileOpen(Of frm_POS)(
                                               Sub(f)
                                                   Try
                                                       G_LAST_BILL_ID = 0
                                                       Press(f, "btn_Zakljucak")
                                                       iEmpty = G_LAST_BILL_ID
                                                       f.AddArticle(iArt, 2.0)
                                                       Press(f, "btn_Zakljucak")
                                                       If f.ISChanged Then iBill = G_LAST_BILL_ID
                                                       bBefore = Listed(oList, iBill)
                                                   Finally
                                                       CloseCard(f)
                                                   End Try
                                               End Sub, Sub() frm.ShowPage("NEW_BILL"))
                                           bAfter = Listed(oList, iBill)
                                       End Sub)
        Finally
            Restore(aKept)
            If frm IsNot Nothing Then frm.Dispose()
        End Try
        Assert.Equal(1, iTills)
        Assert.Equal(0, iEmpty)
        Assert.True(iBill > 0, String.Join(" | ", lShown))
        Assert.Equal({"Račun nema ni jedan artikal u listi!"}, lShown.ToArray())
        Assert.Equal(50.0, Math.Round(New FIN_Bill(iBill).Fisk_total, 2))
        Assert.False(bBefore)
        Assert.True(bAfter)
    End Sub

End Class
