' Runs one campaign database action off the UI thread while a modal wait message stays up. The
' caller sets the action number and argument with SetAction, then calls ShowDialog. Load starts
' the BackgroundWorker. DoWork dispatches on the number to DAL_DB_CAMPAIGN or to the campaign
' classes, and RunWorkerCompleted unlocks and closes the form. Once ShowDialog returns, the caller
' reads isOK and then either ResObj or m_bw_ErrMess.
Imports DRATATO

''' <summary>
''' SOLROMEX's own wait dialog that runs one campaign database action (SetAction with a mod_Global.BW
''' number) on a BackgroundWorker and hands back ResObj, isOK and m_bw_ErrMess. DRATATO's and ELTAREN's
''' copies answer their own numbers; the 400s of this module are the campaign actions.
''' </summary>
Public Class frm_BASE_DB_Get
    ''' <summary>
    ''' Blocks closing until the worker has finished, so the dialog cannot be dismissed while the
    ''' database call is running.
    ''' </summary>
    Dim isCloseOK As Boolean = False
    Public m_bw_ErrMess As String
    Public DBaseActionIndex As Integer
    Public ArgumentObj As Object
    Public isOK As Boolean
    Public ResObj As Object

    Sub New()
        InitializeComponent()
        lblMessage.Text = "Rad s bazom podataka u tijeku. Pričekajte trenutak..."
    End Sub

    Private Sub frm_BASE_DB_Get_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Not isCloseOK Then e.Cancel = True
    End Sub

    Private Sub frm_BASE_DB_Get_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The worker starts from Load, so SetAction must be called before ShowDialog; the argument
        ' passed here is not read, since DoWork uses the fields.
        bwMain.RunWorkerAsync(DBaseActionIndex)
    End Sub

    Public Sub SetAction(ByVal ActionIndex As Integer, ByVal argument As Object)
        DBaseActionIndex = ActionIndex
        ArgumentObj = argument
    End Sub

    Private Sub bwMain_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bwMain.DoWork
        Try
            Dim DL As New DAL_DB_CAMPAIGN(G_ConString)
            Select Case DBaseActionIndex
                Case BW.CAMP_CampaignsList
                    Me.ResObj = DL.CAMPAIGNS_GetAll()
                Case BW.CAMP_FILTER
                    Me.ResObj = DL.CAMPAIGNS_GetByFILTER(ArgumentObj)
                Case BW.CAMP_GET_by_ID
                    Dim oCampaign As New CAMP_Campaign(CInt(ArgumentObj))
                    ' A campaign whose items table did not load is treated as missing and reported
                    ' through the error message.
                    If oCampaign.dtItems Is Nothing Then Throw New Exception("Kampanja ne postoji!")
                    Me.ResObj = oCampaign
                Case BW.CAMP_INSERT
                    Dim oCampaign As CAMP_Campaign = ArgumentObj
                    oCampaign.Insert()
                    Me.ResObj = oCampaign
                Case BW.CAMP_UPDATE
                    Dim oCampaign As CAMP_Campaign = ArgumentObj
                    oCampaign.Update()
                    Me.ResObj = oCampaign
                Case BW.CAMP_DELETE
                    CType(ArgumentObj, CAMP_Campaign).Delete()
                Case BW.CAMP_INSERT_ITEMS 'a list of items of one campaign
                    Dim iCount As Integer = 0
                    ' Each insert returns the new CC_ID, which is written back into the caller's
                    ' item objects, and ResObj gets the count inserted. A failure part way leaves
                    ' the earlier rows stored and isOK False.
                    For Each oItem As CAMP_CampaignItem In CType(ArgumentObj, IEnumerable(Of CAMP_CampaignItem))
                        oItem.CC_ID = DL.CAMPAIGNSCONTACTS_Insert(oItem)
                        iCount += 1
                    Next
                    Me.ResObj = iCount
                Case BW.CAMP_UPDATE_ITEM 'status change
                    DL.CAMPAIGNSCONTACTS_UpdateStatus(ArgumentObj)
                    Me.ResObj = ArgumentObj
                Case BW.CAMP_GET_ITEM_BY_ID
                    Me.ResObj = DL.CAMPAIGNSCONTACTS_GetBy_CC_ID(CInt(ArgumentObj))
                Case BW.CAMP_GET_ITEM_HISTORY
                    Me.ResObj = DL.CAMPAIGNSHISTORY_GetBy_CC_ID(CInt(ArgumentObj))
                Case BW.CAMP_DELETE_ITEM
                    DL.CAMPAIGNSCONTACTS_Delete(CInt(ArgumentObj))
                Case BW.CAMP_NOTE_UPDATE
                    DL.CAMPAIGNSCONTACTS_UpdateNote(ArgumentObj)
                Case BW.CAMP_USERS_ALL
                    Me.ResObj = DL.CAMPAIGNUSERS_GetByCampaign_ID(CInt(ArgumentObj))
                Case BW.CAMP_USER_INSERT
                    Me.ResObj = DL.CAMPAIGNUSERS_Insert(ArgumentObj)
                Case BW.CAMP_USER_UPDATE
                    DL.CAMPAIGNUSERS_Update(ArgumentObj)
                Case BW.CAMP_USER_DELETE
                    DL.CAMPAIGNUSERS_Delete(CInt(ArgumentObj))
                Case BW.CAMP_USER_GET_BY_ID
                    Me.ResObj = New CAMP_UrerRight(CInt(ArgumentObj))
                Case Else
                    Throw New Exception("Nepoznata akcija baze podataka: " & DBaseActionIndex)
            End Select
            ' isOK is set only after the chosen action returns; any exception, including an
            ' unknown action number, lands in the Catch with the text from GetErrorMessage.
            ' Actions such as deletes leave ResObj as Nothing.
            isOK = True
        Catch ex As Exception
            isOK = False
            m_bw_ErrMess = GetErrorMessage(ex.Message)
        End Try
    End Sub

    Private Sub bwMain_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bwMain.RunWorkerCompleted
        ' The result is OK even when the action failed, so callers must read isOK rather than the
        ' DialogResult.
        isCloseOK = True
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub
End Class
