Imports System.Reflection
''' <summary>
''' DRATATO's handle on MERLIN's start form (year change / database transfer tool), which sits in a
''' program above DRATATO. At run time it loads MERLIN.exe from the application folder, creates the
''' real form and passes its SetProgramConnString and ReLoadSettings events on to the super-admin.
''' </summary>
Public Class frm_S_T_A_R_T__F_O_R_M
    Implements IDisposable

    Public Delegate Sub SetProgramConnStringEventHandler(ByVal sConStr As String)
    Public Delegate Sub ReLoadSettingsEventHandler()
    Public Event SetProgramConnString As SetProgramConnStringEventHandler
    Public Event ReLoadSettings As ReLoadSettingsEventHandler

    Private m_Form As Form

    Public Sub New(ByVal b_SKIP_LOGIN As Boolean, Optional ByVal sConnStr As String = "")
        m_Form = CreateProgramForm("MERLIN.exe", "MERLIN.frm_S_T_A_R_T__F_O_R_M", b_SKIP_LOGIN, sConnStr)
        Hook("SetProgramConnString", "OnSetProgramConnString")
        Hook("ReLoadSettings", "OnReLoadSettings")
    End Sub

    ''' <summary>
    ''' Creates the form sTypeName of the program sExeName (application folder, G_ApplicationPath)
    ''' with the given constructor arguments.
    ''' </summary>
    Friend Shared Function CreateProgramForm(ByVal sExeName As String, ByVal sTypeName As String, ByVal ParamArray args() As Object) As Form
        Dim sPath As String = IO.Path.Combine(G_ApplicationPath.TrimEnd("\"c, "/"c), sExeName)
        If Not IO.File.Exists(sPath) Then
            Throw New IO.FileNotFoundException("Program " & sExeName & " nije pronađen u mapi aplikacije.", sPath)
        End If
        Dim asm As Assembly = Assembly.LoadFrom(sPath)
        Dim t As Type = asm.GetType(sTypeName, True)
        Return CType(Activator.CreateInstance(t, args), Form)
    End Function

    Private Sub Hook(ByVal sEvent As String, ByVal sHandler As String)
        Dim ei As EventInfo = m_Form.GetType().GetEvent(sEvent)
        If ei Is Nothing Then Exit Sub
        Dim mi As MethodInfo = Me.GetType().GetMethod(sHandler, BindingFlags.Instance Or BindingFlags.NonPublic)
        ei.AddEventHandler(m_Form, [Delegate].CreateDelegate(ei.EventHandlerType, Me, mi))
    End Sub

    Private Sub OnSetProgramConnString(ByVal sConStr As String)
        RaiseEvent SetProgramConnString(sConStr)
    End Sub

    Private Sub OnReLoadSettings()
        RaiseEvent ReLoadSettings()
    End Sub

    ''' <summary>
    ''' Shows the tool; opened from a modal window (the super-admin), it is shown modal over it, since
    ''' a window manager keeps a modeless window behind the modal one it was opened from.
    ''' </summary>
    Public Sub Show()
        If Application.OpenForms.Cast(Of Form).Any(Function(f) f.Modal) Then
            m_Form.ShowDialog()
        Else
            m_Form.Show()
        End If
    End Sub

    Public Function ShowDialog() As DialogResult
        Return m_Form.ShowDialog()
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If m_Form IsNot Nothing Then m_Form.Dispose()
    End Sub
End Class
