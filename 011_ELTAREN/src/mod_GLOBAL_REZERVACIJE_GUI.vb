' Keeps session-wide state for the reservation screens: the shared data-layer reference, colors
' and sizes for table and terrace buttons, the table DataTables and the table-layout settings.
' LoadResources and LoadResourcesLocations each run a modal frm_BASE_DB_Get with an action number
' and report its error text if it doesn't finish OK. The two SET_GUI_FORMS_* helpers switch an
' Infragistics button between the active and inactive color sets declared here.
Imports System.Data.SqlClient
Imports DRATATO
Imports DRATATO.mod_Global
Module mod_GLOBAL_REZERVACIJE_GUI


    ''' <summary>
    ''' Declared here but not assigned in this module; it stays Nothing until other code sets it.
    ''' </summary>
    Public DB_RESOURCES As DAL_DB_RESOURCE
    ''' <summary>
    ''' Separate from the var_CONFIG_Terase_FONT_SIZE default of 22 set in
    ''' Init_Config_Default_TABLES; nothing in this module links the two.
    ''' </summary>
    Public Config_Terasa_FONT_SIZE As Integer = 14

    Public var_Config_Button_TERASA_Heigth As Integer = 30

    Public var_Color_Panel_STOLOVI_BackColor As System.Drawing.Color = System.Drawing.Color.Gainsboro
    Public var_Color_Panel_TERASE_BackColor As System.Drawing.Color = System.Drawing.Color.Black

    Public var_Color_Button_STOL_ForeColor As System.Drawing.Color = System.Drawing.Color.White
    Public var_Color_Button_STOL_ForeColor_Pressed As System.Drawing.Color = System.Drawing.Color.Khaki
    Public var_Color_Button_STOL_ForeColor_CurrentKonobar As System.Drawing.Color = System.Drawing.Color.LimeGreen
    Public var_Color_Button_STOL_ForeColor_Disabled As System.Drawing.Color = System.Drawing.Color.Red


    Public var_Color_Button_TERASA_Active_ForeColor As System.Drawing.Color = System.Drawing.Color.Black
    Public var_Color_Button_TERASA_Active_BackColor1 As System.Drawing.Color = System.Drawing.Color.Khaki
    Public var_Color_Button_TERASA_Active_BackColor2 As System.Drawing.Color = System.Drawing.Color.Gold

    Public var_Color_Button_TERASA_Inactive_ForeColor As System.Drawing.Color = System.Drawing.Color.Khaki
    Public var_Color_Button_TERASA_Inactive_BackColor1 As System.Drawing.Color = System.Drawing.Color.SteelBlue
    Public var_Color_Button_TERASA_Inactive_BackColor2 As System.Drawing.Color = System.Drawing.Color.Black


    '******************    REZERVACIJE GUI SESIJSKE VARIJABLE ****************
    Public var_DTable_STOLOVI As DataTable
    Public var_DTable_TERASE As DataTable
    ''' <summary>
    ''' Built at module initialization from Init_Config_Default_TABLES, which assigns only
    ''' constants, so it reads no database or other module state. varConfig_TABLES below is left
    ''' Nothing here.
    ''' </summary>
    Public varConfig_TABLES_Library As New cls_settings_stolovi_library(Init_Config_Default_TABLES())
    Public varConfig_TABLES As cls_settings_stolovi

    Public Sub LoadResources()
        Try
            Dim oDB_Get As New frm_BASE_DB_Get
            ' The dialog is given an action number before ShowDialog; afterwards only isOK and
            ' m_bw_ErrMess are read from it.
            oDB_Get.SetAction(309, Nothing)
            oDB_Get.ShowDialog()
            ' The success branch is empty; only a failed run produces a message here.
            If oDB_Get.isOK Then
            Else
                MessageBox.Show(oDB_Get.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            oDB_Get.Dispose()
        Catch ex As Exception
            ' Exceptions from creating or showing the dialog get a caption from mod_Language,
            ' while the failure branch above uses a fixed caption.
            MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally

        End Try
    End Sub
    Public Sub LoadResourcesLocations()
        Try
            Dim oDB_Get As New frm_BASE_DB_Get
            oDB_Get.SetAction(312, Nothing)
            oDB_Get.ShowDialog()
            If oDB_Get.isOK Then
            Else
                MessageBox.Show(oDB_Get.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            oDB_Get.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally

        End Try
    End Sub

    Public Function Init_Config_Default_TABLES() As cls_settings_stolovi
        ' Each call builds a new settings object and fills it with fixed values only.
        Dim oRET As New cls_settings_stolovi

        oRET.var_CONFIG_Stolovi_BOJA = 1
        oRET.var_CONFIG_Stolovi_Dimenzija_KOCKA = 130
        oRET.var_CONFIG_Stolovi_Dimenzija_KRUG = 130
        oRET.var_CONFIG_Stolovi_Dimenzija_HOR = 130
        oRET.var_CONFIG_Stolovi_Dimenzija_VER = 130
        oRET.var_CONFIG_Stolovi_Dimenzija_HOR_ROUND = 130
        oRET.var_CONFIG_Stolovi_Dimenzija_VER_ROUND = 130
        oRET.var_CONFIG_Terase_FONT_SIZE = 22
        Return oRET
    End Function

    Public Function mod_datatables_empty_Get_STOLOVI() As DataTable
        Dim dTable_RET As New DataTable
        Try
            ' The column names match those RES_Resource.Refresh reads for ID, name, description,
            ' position, location and type, giving an empty table with that schema.
            dTable_RET.Columns.Add("RES_ID", Type.GetType("System.Int32"))
            dTable_RET.Columns.Add("RES_NAZIV", Type.GetType("System.String"))
            dTable_RET.Columns.Add("RES_OPIS", Type.GetType("System.String"))
            dTable_RET.Columns.Add("RES_POS_X", Type.GetType("System.Int32"))
            dTable_RET.Columns.Add("RES_POS_Y", Type.GetType("System.Int32"))
            dTable_RET.Columns.Add("RES_RL_ID", Type.GetType("System.Int32"))
            dTable_RET.Columns.Add("RES_TIP_ID", Type.GetType("System.Int32"))
            Return dTable_RET
        Catch ex As Exception
            ' If adding a column fails, the partly built table is returned instead of an
            ' exception.
            Return dTable_RET
        End Try
    End Function

    Public Sub SET_GUI_FORMS_ULTRA_BUTTON_TERASE_INACTIVE(ByRef inButton As Infragistics.Win.Misc.UltraButton)
        ' Errors while setting the appearance, for example with a Nothing button, are swallowed so
        ' the caller continues.
        Try
            inButton.Appearance.ForeColor = var_Color_Button_TERASA_Inactive_ForeColor
            inButton.Appearance.BackColor = var_Color_Button_TERASA_Inactive_BackColor1
            inButton.Appearance.BackColor2 = var_Color_Button_TERASA_Inactive_BackColor2

        Catch ex As Exception

        End Try
    End Sub
    Public Sub SET_GUI_FORMS_ULTRA_BUTTON_TERASE_ACTIVE(ByRef inButton As Infragistics.Win.Misc.UltraButton)
        Try
            inButton.Appearance.ForeColor = var_Color_Button_TERASA_Active_ForeColor
            inButton.Appearance.BackColor = var_Color_Button_TERASA_Active_BackColor1
            inButton.Appearance.BackColor2 = var_Color_Button_TERASA_Active_BackColor2

        Catch ex As Exception

        End Try
    End Sub

End Module
