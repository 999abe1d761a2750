Imports System.IO

''' <summary>
''' A parallel (LPT) printer port opened as a file: on Windows the name "LPTn" is the device;
''' elsewhere (Mono) a file of that name receives the bytes. Text goes out in the system's default
''' code page, control strings as they are.
''' </summary>
Public Class cls_prt_lpt_control

    Private m_PortName As String
    Private m_Stream As FileStream

    Public Sub New(ByVal sPortName As String)
        m_PortName = sPortName
    End Sub

    ''' <summary>False when the port cannot be opened for writing.</summary>
    Public Function Open() As Boolean
        Try
            m_Stream = New FileStream(m_PortName, FileMode.OpenOrCreate, FileAccess.Write, FileShare.ReadWrite)
            m_Stream.Seek(0, SeekOrigin.End)
            Return True
        Catch ex As Exception
            m_Stream = Nothing
            Return False
        End Try
    End Function

    Public Sub Write(ByVal sText As String)
        If m_Stream Is Nothing OrElse sText Is Nothing Then Exit Sub
        Dim aBytes As Byte() = System.Text.Encoding.Default.GetBytes(sText)
        m_Stream.Write(aBytes, 0, aBytes.Length)
        m_Stream.Flush()
    End Sub

    Public Sub Close()
        If m_Stream Is Nothing Then Exit Sub
        m_Stream.Close()
        m_Stream = Nothing
    End Sub

End Class
