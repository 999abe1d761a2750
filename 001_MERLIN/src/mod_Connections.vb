''' <summary>
''' The three connections the start form works with: the server alone (TEMPDB, for creating and
''' listing databases), the source database and the destination database. The SetConnectionString_*
''' methods of frm_S_T_A_R_T__F_O_R_M fill them from the server, user and password boxes.
''' </summary>
Public Module mod_Connections

    Private m_CON_HELP As String = ""
    Public _CON_SOURCE As String = ""
    Public _CON_DESTINATION As String = ""

    ''' <summary>
    ''' When MERLIN runs on its own the program has no connection of its own, so the server
    ''' connection also becomes G_ConString: DRATATO's lists (frm_FIX_Lista) read the databases of
    ''' the server through it.
    ''' </summary>
    Public Property _CON_HELP As String
        Get
            Return m_CON_HELP
        End Get
        Set(value As String)
            If G_ConString Is Nothing OrElse G_ConString.Trim = "" OrElse G_ConString = m_CON_HELP Then G_ConString = value
            m_CON_HELP = value
        End Set
    End Property

End Module
