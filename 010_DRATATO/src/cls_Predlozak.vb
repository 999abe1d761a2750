Imports System.Data
Imports System.IO

''' <summary>
''' One document template row loaded by ID; the parameterless constructor leaves every field at its
''' default.
''' </summary>
Public Class cls_Predlozak

    Public ID As Integer

    Public NAZIV As String

    Public PATH As String

    Public TYPE As Integer

    Public EVID_VRSTA_ID As Integer

    Public IS_RDLC As Boolean

    Public EVID_TYPE_ID As Integer

    Public STATUS_ID As Integer


    ''' <summary>
    ''' Opcija koja omogucava spremanje  u specificirani folder na navedenom File Servesu eg. C:\PREDLOSCI\SPREMLJENO), takodjer mozete spremiti u neki folder obrasca ako zelite.
    ''' </summary>
    ''' <remarks></remarks>
    Public PRE_SAVE As Boolean

    ''' <summary>
    ''' Opcija koja omogučuje slanje maila nakon spremanja.
    ''' </summary>
    ''' <remarks></remarks>
    Public PRE_SEND_MAIL As Boolean

    ''' <summary>
    ''' Default ime filea koji zelite spremiti ako to stavite da. Neka query bude: select 'Spremanje_filea_'  + cast (il_id) + ';
    ''' <example>select 'Spremanje_filea_'  + cast (il_id) + </example>
    ''' </summary>
    ''' <remarks></remarks>
    Public PRE_SAVE_FILENAME As String

    ''' <summary>
    ''' Default title maila koji se zeli poslati, ako je prazan onda neka bude: select 'Naslov maila'; OSIM U SLUCAJU KADA TI JE slanje maila oznaceno kao direktno s form-e, onda taj email ima prednosti i on je defaultni!
    ''' </summary>
    ''' <remarks></remarks>
    Public PRE_SEND_MAIL_TITLE As String

    ''' <summary>
    ''' Default poruka maila koji se zeli poslati, ako je prazna onda neka bude: select 'Poruka'; OSIM U SLUCAJU KADA TI JE slanje maila oznaceno kao direktno s form-e, onda taj email ima prednosti i on je defaultni!
    ''' </summary>
    ''' <remarks></remarks>
    Public PRE_SEND_MAIL_BODY As String

    Public Sub New(ByVal iID As Integer)
        Dim myDAL As New DAL_DB_BASE_MODUL(G_ConString)
        Try
            Dim dtTMP As DataTable = myDAL.PREDLOSCI_GetByID(iID)
            ' Only the first returned row is read; any further rows for the same ID are ignored.
            If dtTMP.Rows.Count > 0 Then
                Me.ID = GetValue(dtTMP.Rows(0), "PRE_ID")
                Me.NAZIV = GetValue(dtTMP.Rows(0), "PRE_NAZIV")
                Me.PATH = GetValue(dtTMP.Rows(0), "PRE_PATH")
                Me.TYPE = GetValue(dtTMP.Rows(0), "PRE_TYPE")
                Me.EVID_VRSTA_ID = GetValue(dtTMP.Rows(0), "PRE_EVID_VRSTA_ID")
                Me.EVID_TYPE_ID = GetValue(dtTMP.Rows(0), "EV_ET_ID")
                Me.STATUS_ID = GetValue(dtTMP.Rows(0), "PRE_STATUS_ID")
                Me.PRE_SAVE = GetValue(dtTMP.Rows(0), "PRE_SAVE")
                Me.PRE_SEND_MAIL = GetValue(dtTMP.Rows(0), "PRE_SEND_MAIL")
                Me.PRE_SAVE_FILENAME = GetStringValue(dtTMP.Rows(0), "PRE_SAVE_FILENAME")
                Me.PRE_SEND_MAIL_TITLE = GetStringValue(dtTMP.Rows(0), "PRE_SEND_MAIL_TITLE")
                Me.PRE_SEND_MAIL_BODY = GetStringValue(dtTMP.Rows(0), "PRE_SEND_MAIL_BODY")
                ' The check is case-sensitive, so a path ending in ".RDLC" leaves IS_RDLC False.
                If Me.PATH.EndsWith(".rdlc") Then
                    Me.IS_RDLC = True
                End If
            Else
                ' A missing ID always ends in an exception; no half-filled object is returned.
                Throw New Exception("Ne postoji!", New Exception())
            End If
        Catch ex As Exception
            ' The user sees the message box before the exception reaches the caller, so callers
            ' need not show it again.
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Fields stay 0, Nothing and False until they are set by hand.
    ''' </summary>
    Public Sub New()

    End Sub

End Class
