' Opens project task, project journal, service journal and project detail dialogs modally, and
' reports whether the user changed anything. Each function builds its data object, passes it to
' the form's LoadData, shows the form with ShowDialog, reads its change flag and disposes it, all
' inside a Try that sends any exception to SHOW_EXCEPTION_MESSAGE. Project details are first
' fetched through frm_BASE_DB_Get with the PROJ_DETAIL action code, and a view-permission check
' decides whether the project form opens.
Imports DRATATO.Mod_Main
Imports DRATATO.Enums
Imports System
Imports System.Windows.Forms

Public Module MOD_PROJECT_GLOBAL

    ''' <summary>
    ''' Action codes in the 800 range; PROJ_DETAIL is the one handed to frm_BASE_DB_Get.SetAction in
    ''' ShowProjectDetail.
    ''' </summary>
    Public Enum BW_PROJECT
        PROJ_FILTER = 800
        PROJ_EXPENSE_INCOM_FILTER = 801
        PROJ_DETAIL = 802
        PROJ_PRINT = 803

        PROJ_REKAPITULACIJA = 804

        PROJ_JOURNALS_GROUP_NARUCITELJ = 805
        PROJ_JOURNALS_GROUP_PROJECT = 806

    End Enum

    Public Enum Opcije_JOURNAL
        PREGLED = 1
        UNOS_AKTIVNOSTI = 2
        IZLAZ = 3
    End Enum

    ''' <summary>
    ''' iID is ByRef so the caller gets back the task ID held by the form after a change; an ID of
    ''' zero or below skips everything and returns False.
    ''' </summary>
    Public Function ShowProjectTaskDetail(ByRef iID As Integer) As Boolean
        Dim bRes As Boolean = False
        Try

            If iID > 0 Then

                Dim mProjTask As New PROJ_Task(iID)

                ' PROJ_TYPE_ID picks the form: 1 opens frm_PROJ_Task1, 2 opens frm_PROJ_Task2, and
                ' any other type shows nothing and returns False.
                If mProjTask.PROJ_TYPE_ID = 1 Then

                    Dim frm As New frm_PROJ_Task1

                    frm.LoadData(mProjTask)
                    frm.ShowDialog()

                    If frm.IsChanged Then
                        iID = frm.m_Task.ID
                        bRes = True
                    End If
                    ' A form shown with ShowDialog is not disposed when it closes, so each branch
                    ' disposes it explicitly.
                    frm.Dispose()


                ElseIf mProjTask.PROJ_TYPE_ID = 2 Then

                    Dim frm As New frm_PROJ_Task2

                    frm.LoadData(mProjTask)
                    frm.ShowDialog()

                    If frm.IsChanged Then
                        iID = frm.m_Task.ID
                        bRes = True
                    End If
                    frm.Dispose()

                End If

            End If

        Catch ex As Exception
            ' After an exception the function returns bRes as it stood, normally False.
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
        Return bRes
    End Function


    Public Function ShowJournalItem_Project(ByVal iID As Integer) As Boolean
        Dim bres As Boolean = False

        Try

            Dim mJournalItem As New PROJ_JournalItem(iID)
            Dim frm As New frm_PROJ_JournalItem
            frm.LoadData(mJournalItem)
            frm.ShowDialog()

            If frm.ISChanged Then
                ' The result is True only if the form changed and the ID was nonzero, so an item
                ' opened with iID 0 returns False even after a save.
                bres = iID <> 0
            End If
            frm.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

        Return bres
    End Function


    Public Function ShowJournalItem_RadniNalog(ByVal iID As Integer) As Boolean
        Dim bres As Boolean = False

        Try

            Dim mJournalItem As New SER_JournalItem(iID)
            Dim frm As New frm_SER_JOURNAL
            frm.LoadData(mJournalItem)
            frm.ShowDialog()

            If frm.ISChanged Then
                bres = iID <> 0
            End If
            frm.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

        Return bres
    End Function


    Public Function ShowProjectDetail(ByVal iID As Integer) As Boolean
        Dim bres As Boolean = False
        Try

            ' For an Integer, Nothing compares as 0, so an ID of 0 skips the fetch entirely.
            If iID <> Nothing Then

                Dim mProject As PROJ_Project

                Dim frmDBGet As New frm_BASE_DB_Get
                frmDBGet.SetAction(BW_PROJECT.PROJ_DETAIL, iID)
                frmDBGet.ShowDialog()

                If frmDBGet.isOK Then

                    mProject = frmDBGet.ResObj
                    ' Users without view rights get an information message instead of the project
                    ' form.
                    If mProject.CanUserLoggedView Then
                        Dim frm As New frm_PROJ_Project
                        frm.LoadData(mProject)
                        frm.ShowDialog()
                        If frm.ISChanged Then
                            bres = iID <> Nothing
                        End If
                        frm.Dispose()
                    Else
                        MessageBox.Show("Logirani korisnik nema prava pregleda!" & vbNewLine & "Javite se odgovornom korisniku kampanje za dodjeljivanje istih.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                Else
                    MessageBox.Show(frmDBGet.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If

                ' The fetch form is disposed on both the success and the error path.
                frmDBGet.Dispose()
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

        Return bres
    End Function



End Module
