''' <summary>
''' Project module settings: the project document folder, project type, approval, occupation of project
''' users, invoiced status, label transfer and folder switches, default end time (DB_SETTINGS PRO_* /
''' PROJ_*), and the local default statuses and switches (G_Postavke_LOCAL PRO_*). Spremi refuses a
''' document folder that does not exist. RefreshData reads the settings again (callers open it when the
''' document folder is not set).
''' </summary>
Public Class frm_Admin_SYSTEM_PROJEKTI
    Inherits frm_ADMIN_SettingsBase

    Public Sub New()
        MyBase.New("Postavke projekata")
        Dim d As Func(Of Object) = Function() G_Postavke_DB
        Dim l As Func(Of Object) = Function() G_Postavke_LOCAL
        AddField(d, "PROJ_DOCUMENT_PATH", "Mapa dokumenata projekata", "PROJ_DOCUMENT_PATH", True)
        AddField(d, "PRO_TYPE_ID", "Vrsta projekta (ID)", "PRO_TYPE_ID")
        AddField(d, "PRO_USER_OCUPATION_ID", "Zanimanje djelatnika na projektu (ID)", "PRO_USER_OCUPATION_ID")
        AddField(d, "PRO_DEFAULT_FACTURED_STATUS_ID", "Status nakon fakturiranja (ID)", "PRO_DEFAULT_FACTURED_STATUS_ID")
        AddField(d, "PRO_DEFAULT_TIME_END", "Zadano vrijeme završetka", "PRO_DEFAULT_TIME_END")
        AddField(d, "PRO_IS_ODOBRENJE_ACTIVE", "Odobrenje projekata", "PRO_IS_ODOBRENJE_ACTIVE")
        AddField(d, "PRO_IS_TASK_MANDATORY_FOR_INCOME", "Zadatak obavezan za prihod", "PRO_IS_TASK_MANDATORY_FOR_INCOME")
        AddField(d, "PRO_ADD_PARTNER_TO_DOCUMENT_FOLDER_NAME", "Naziv partnera u nazivu mape", "PRO_ADD_PARTNER_TO_DOCUMENT_FOLDER_NAME")
        AddField(d, "PRO_USE_PROJECT_DOC_PATH_FOR_TASK", "Zadaci koriste mapu projekta", "PRO_USE_PROJECT_DOC_PATH_FOR_TASK")
        AddField(d, "PRO_TRANSFER_PROJECT_LABEL_TO_BILL_DESCRIPTION", "Oznaku projekta prenesi na račun", "PRO_TRANSFER_PROJECT_LABEL_TO_BILL_DESCRIPTION")
        AddField(d, "PRO_TRANSFER_PROJECT_LABEL_TO_OFFER_DESCRIPTION", "Oznaku projekta prenesi na ponudu", "PRO_TRANSFER_PROJECT_LABEL_TO_OFFER_DESCRIPTION")
        AddField(l, "PRO_DEFAULT_STAT_ID_PROJ", "Početni status projekta (ID)")
        AddField(l, "PRO_DEFAULT_STAT_ID_TASK", "Početni status zadatka (ID)")
        AddField(l, "PRO_DATE_FINISH_PASS_TO_TASK", "Datum završetka prenesi na zadatke")
        AddField(l, "PRO_SHOW_DESC", "Prikaz opisa")
        FinishLayout()
    End Sub
End Class
