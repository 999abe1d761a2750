Imports Infragistics.Win.UltraWinTabControl

''' <summary>
''' For tests that drive the program's forms: a click on a button of a form (on whichever tab page it sits) and
''' the answer to the modal dialogs (pickers, cards) a step opens.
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
    ''' Runs oStep; each form of type T it opens is handed to oAnswer once it is on screen (the answer closes a
    ''' modal one). Returns how many were answered. An answer that fails closes its form, so the step ends, and
    ''' its error is thrown after the step.
    ''' </summary>
    Public Function WhileOpen(Of T As Form)(ByVal oAnswer As Action(Of T), ByVal oStep As Action) As Integer
        Dim lDone As New List(Of Form)
        Dim bBusy As Boolean = False
        Dim oError As Exception = Nothing
        Using oTimer As New Timer With {.Interval = 100}
            AddHandler oTimer.Tick, Sub()
                                        If bBusy Then Exit Sub
                                        For Each f As T In Application.OpenForms.OfType(Of T).ToList()
                                            If f.Visible AndAlso Not lDone.Contains(f) Then
                                                lDone.Add(f)
                                                bBusy = True
                                                Try
                                                    oAnswer(f)
                                                Catch ex As Exception
                                                    If oError Is Nothing Then oError = ex
                                                    f.Dispose()
                                                Finally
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

End Module
