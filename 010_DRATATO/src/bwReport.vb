' Bundles a row index, a message and a row color into one object with no checks or logic, so
' callers can pass all three together.
Imports Infragistics.Win.UltraWinGrid
Public Class bwReport
    ''' <summary>
    ''' Defaults to zero until set, so an unset report refers to index zero.
    ''' </summary>
    Private m_Rowindex As Integer
    ''' <summary>
    ''' Stays Nothing until assigned.
    ''' </summary>
    Private m_Message As String
    Private m_RowColor As System.Drawing.Color

    Public Property Rowindex() As Integer
        Get
            Return Me.m_Rowindex
        End Get
        Set(ByVal value As Integer)
            Me.m_Rowindex = value
        End Set
    End Property

    Public Property Message() As String
        Get
            Return Me.m_Message
        End Get
        Set(ByVal value As String)
            Me.m_Message = value
        End Set
    End Property

    Public Property RowColor() As System.Drawing.Color
        Get
            Return Me.m_RowColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            Me.m_RowColor = value
        End Set
    End Property

End Class
