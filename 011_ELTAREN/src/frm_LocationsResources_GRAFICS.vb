''' <summary>
''' Floor plan of the resources by location (cls_osn_LOKACIJA_gui_List over G_RESOURCE_LOCATIONS and
''' G_RESOURCES): a button per location on top, the resources of the chosen one placed at RES_POS_X / Y.
''' With bEditMode the resources can be moved and "Spremi raspored" stores their positions; otherwise a
''' click on a resource opens its card.
''' </summary>
Public Class frm_LocationsResources_GRAFICS

    Private m_EditMode As Boolean
    Private WithEvents m_GUI As cls_osn_LOKACIJA_gui_List

    Public Sub New(ByVal bEditMode As Boolean)
        InitializeComponent()
        m_EditMode = bEditMode
        btnSave.Visible = bEditMode
        LoadResources()
        LoadResourcesLocations()
        If G_RESOURCES Is Nothing OrElse G_RESOURCE_LOCATIONS Is Nothing Then Exit Sub
        m_GUI = New cls_osn_LOKACIJA_gui_List(Not bEditMode, bEditMode, New cls_osn_LokacijeResursi(G_RESOURCE_LOCATIONS, G_RESOURCES))
        panLokacije.Controls.Add(m_GUI.v_Panel_TERASE)
        panResursi.Controls.Add(m_GUI.v_Panel_STOLOVI)
        m_GUI.Rest_Functions_Select_TAB_FIRST_TERASA()
    End Sub

    Private Sub m_GUI_Event_Button_STOL_Clicked(ByVal Stol_TAG As cls_osn_LOKACIJA_Btn_Tag_RESURS) Handles m_GUI.Event_Button_STOL_Clicked
        If Not m_EditMode AndAlso Stol_TAG IsNot Nothing AndAlso Stol_TAG.v_StolID > 0 Then ShowResourseDetail(Stol_TAG.v_StolID)
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        If m_GUI Is Nothing Then Exit Sub
        m_GUI.Rest_Functions_Save_ALL_INTO_DATABASE()
        MessageBox.Show("Raspored spremljen!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub

    Private Sub frm_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        If m_GUI IsNot Nothing Then m_GUI.Destroy_Object()
    End Sub

    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Close()
    End Sub

End Class
