Imports Infragistics.Win.UltraWinTabControl

''' <summary>
''' For tests that drive the program's forms: a click on a button of a form (on whichever tab page it sits),
''' the answer to the modal dialogs (pickers, cards) a step opens, and what the area tests share: a scalar query,
''' a control by name, a short unique tag, the messages of the boxes a step shows and a report's PDF as text.
''' </summary>
Public Module FormDriving

    ''' <summary>Clicks a button, first bringing forward the tab page it sits on.</summary>
    Public Sub Press(ByVal frm As Form, ByVal sButton As String)
        Dim oButton As Button = CType(frm.Controls.Find(sButton, True)(0), Button)
        Dim p As Control = oButton.Parent
        While p IsNot Nothing
            If TypeOf p Is UltraTabPageControl AndAlso TypeOf p.Parent Is UltraTabControl Then
                Dim oTabs As UltraTabControl = CType(p.Parent, UltraTabControl)
                oTabs.SelectedTab = oTabs.Tabs.Cast(Of UltraTab).First(Function(t) t.TabPage Is p)
            End If
            p = p.Parent
        End While
        ' A button that takes no focus (AcceptsFocus False, as the list buttons) is not selectable, and
        ' PerformClick skips such a button: its Click is raised directly.
        Assert.True(oButton.Visible AndAlso oButton.Enabled, sButton & " is not on screen")
        If oButton.CanSelect Then
            oButton.PerformClick()
        Else
            GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(oButton, {EventArgs.Empty})
        End If
    End Sub

    ''' <summary>
    ''' Runs oStep; each form of type T it opens is handed to oAnswer once it is on screen and loaded (no loading
    ''' dialog frm_BASE_DB_Get open; the answer closes a modal one). Returns how many were answered. An answer that
    ''' fails closes its form, its exit question answered OK, so the step ends, and its error is thrown after the step.
    ''' </summary>
    Public Function WhileOpen(Of T As Form)(ByVal oAnswer As Action(Of T), ByVal oStep As Action) As Integer
        Dim lDone As New List(Of Form)
        Dim bBusy As Boolean = False
        Dim oError As Exception = Nothing
        Using oTimer As New Timer With {.Interval = 100}
            AddHandler oTimer.Tick, Sub()
                                        If bBusy OrElse Application.OpenForms.Cast(Of Form).Any(Function(x) x.GetType().Name = "frm_BASE_DB_Get") Then Exit Sub
                                        For Each f As T In Application.OpenForms.OfType(Of T).ToList()
                                            If f.Visible AndAlso Not lDone.Contains(f) Then
                                                lDone.Add(f)
                                                bBusy = True
                                                Try
                                                    oAnswer(f)
                                                Catch ex As Exception
                                                    If oError Is Nothing Then oError = ex
                                                    ' Closed, not disposed: under Mono a modal form disposed from outside never leaves its loop.
                                                    m_bAcceptAll = True
                                                    f.Close()
                                                Finally
                                                    m_bAcceptAll = False
                                                    bBusy = False
                                                End Try
                                            End If
                                        Next
                                    End Sub
            oTimer.Start()
            oStep()
        End Using
        If oError IsNot Nothing Then Throw New Exception(GetType(T).Name & ": " & oError.Message, oError)
        Return lDone.Count
    End Function

    ''' <summary>
    ''' For a form that loads as it opens (WhileOpen sees it at once): the answer runs once bReady says so (checked
    ''' every 100 ms, at most ~20 s later), from a timer of its own. An answer that fails closes its form.
    ''' </summary>
    Public Function WhenReady(Of T As Form)(ByVal bReady As Func(Of T, Boolean), ByVal oAnswer As Action(Of T)) As Action(Of T)
        Return Sub(f As T)
                   Dim iTicks As Integer = 0
                   Dim oWait As New Timer With {.Interval = 100}
                   AddHandler oWait.Tick, Sub()
                                              iTicks += 1
                                              If Not bReady(f) AndAlso iTicks < 200 Then Exit Sub
                                              oWait.Dispose()
                                              Try
                                                  oAnswer(f)
                                              Catch ex As Exception
                                                  f.Close()
                                              End Try
                                          End Sub
                   oWait.Start()
               End Sub
    End Function

    ''' <summary>While a failed answer's form closes, MessagesOf answers every box OK.</summary>
    Private m_bAcceptAll As Boolean

    Public Function Scalar(ByVal sSql As String) As Object
        Using oConn As New SqlClient.SqlConnection(G_ConString)
            oConn.Open()
            Using oCmd As New SqlClient.SqlCommand(sSql, oConn)
                Return oCmd.ExecuteScalar()
            End Using
        End Using
    End Function

    Public Function C(ByVal frm As Form, ByVal sName As String) As Control
        Return frm.Controls.Find(sName, True)(0)
    End Function

    Public Function Ctl(Of T As Control)(ByVal frm As Form, ByVal sName As String) As T
        Return CType(C(frm, sName), T)
    End Function

    Public Function Tag() As String
        Return Guid.NewGuid().ToString("N").Substring(0, 6)
    End Function

    ''' <summary>
    ''' As MessageBoxesOf, but notes each box's message (Mono keeps it in the box form's msgbox_text). A box whose
    ''' message is sAccept is answered OK; the others are closed (Cancel or No).
    ''' </summary>
    Public Function MessagesOf(ByVal oStep As Action, Optional ByVal sAccept As String = Nothing) As List(Of String)
        Dim lShown As New List(Of String)
        ' A box closed at one tick may still be open at the next on a loaded machine: each box is noted once.
        Dim lSeen As New List(Of Form)
        Using oTimer As New Timer With {.Interval = 200}
            AddHandler oTimer.Tick, Sub()
                                        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                            If f.GetType().Name.Contains("MessageBox") AndAlso Not lSeen.Contains(f) Then
                                                lSeen.Add(f)
                                                Dim fi = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                                Dim sText As String = If(fi Is Nothing, f.Text, CStr(fi.GetValue(f)))
                                                lShown.Add(sText)
                                                If m_bAcceptAll OrElse sText = sAccept Then f.DialogResult = DialogResult.OK Else f.Close()
                                            End If
                                        Next
                                    End Sub
            oTimer.Start()
            oStep()
        End Using
        Return lShown
    End Function

    ''' <summary>The PDF the report stand-in makes of a report window's report, as text.</summary>
    Public Function PdfText(ByVal oRep As frm_Report) As String
        Dim sMime As String = "", sEnc As String = "", sExt As String = ""
        Dim aStreams As String() = Nothing
        Dim aWarn As Microsoft.Reporting.WinForms.Warning() = Nothing
        Return Text.Encoding.GetEncoding(28591).GetString(oRep.rptViewer.LocalReport.Render("PDF", Nothing, sMime, sEnc, sExt, aStreams, aWarn))
    End Function

End Module
