Namespace UPDATE_DATABASE
    ''' <summary>
    ''' DRATATO's handle on UPDATEDATABASE's start form (runs the SQL scripts of a folder), which sits
    ''' in a program above DRATATO. At run time it loads UPDATEDATABASE.exe from the application
    ''' folder and creates the real form; after the dialog m_SQL_PATH is read back
    ''' from it.
    ''' </summary>
    Public Class S_T_A_R_T_U__F_O_R_M
        Implements IDisposable

        Private m_Form As Form

        Public Sub New(ByVal sConnStr As String, ByVal sFolderPath As String)
            m_Form = frm_S_T_A_R_T__F_O_R_M.CreateProgramForm("UPDATEDATABASE.exe", "UPDATE_DATABASE.S_T_A_R_T_U__F_O_R_M", sConnStr, sFolderPath)
        End Sub

        Public Function ShowDialog() As DialogResult
            Return m_Form.ShowDialog()
        End Function

        Public ReadOnly Property m_SQL_PATH As String
            Get
                Return CStr(m_Form.GetType().GetField("m_SQL_PATH").GetValue(m_Form))
            End Get
        End Property

        Public Sub Dispose() Implements IDisposable.Dispose
            If m_Form IsNot Nothing Then m_Form.Dispose()
        End Sub
    End Class
End Namespace
