Imports System.Windows.Forms

''' <summary>
''' For tests that drive forms: finds a control by name; runs a step and notes and closes every message box it shows, and
''' every error dialog the message loop shows for an unhandled exception, so none can block a test
''' under Xvfb with nobody to close it. Returns what was shown (box caption; dialog: its texts).
''' </summary>
Public Module ShownBoxes

    Public Function MessageBoxesOf(ByVal oStep As Action) As List(Of String)
        Dim lShown As New List(Of String)
        Using oTimer As New Timer With {.Interval = 200}
            AddHandler oTimer.Tick, Sub()
                                        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                            If f.GetType().Name.Contains("MessageBox") Then
                                                lShown.Add(f.Text)
                                                f.Close()
                                            ElseIf f.GetType().Name = "ThreadExceptionDialog" Then
                                                lShown.Add(f.Text & ": " & String.Join(" ", f.Controls.Cast(Of Control).Select(Function(c) c.Text)))
                                                f.Close()
                                            End If
                                        Next
                                    End Sub
            oTimer.Start()
            oStep()
        End Using
        Return lShown
    End Function

    ''' <summary>A control of a form (or of a container) by its name, at any depth.</summary>
    Public Function Find(Of T As Control)(ByVal oParent As Control, ByVal sName As String) As T
        Return CType(oParent.Controls.Find(sName, True)(0), T)
    End Function

End Module
