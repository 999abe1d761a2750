Imports DRATATO

''' <summary>
''' Name editor of the code lists of frm_ITEM_LIST (the list type picks the class: 60 resource types,
''' 53 warehouse locations, 61 resource locations, 63 measurement types, 2/3 service actions/titles,
''' 4 main article groups, 11 technology groups, 17/18 machine locations/types, 27 project list items,
''' 31 equipment names, 33 template property values). SetMode(3) starts a new item; LoadData edits a
''' stored one. "Spremi" inserts or updates m_ImputObject and sets ISChanged; an empty name is refused.
''' The variants (_OPIS, _IZNOS, _FINAL_ACTIVE, frm_MJESTO_TROSKA) add their fields through
''' ShowFields / ReadFields.
''' </summary>
Public Class frm_ITEM_NAZIV

    Public ISChanged As Boolean = False
    Public m_ImputObject As Object
    Protected m_Tip As Integer
    Protected m_Options As Integer
    Protected m_ID_G As Object
    Protected m_IsNew As Boolean = False

    Public Sub New(ByVal iTip As Integer, ByVal iOptions As Integer, ByVal oID_G As Object)
        InitializeComponent()
        m_Tip = iTip
        m_Options = iOptions
        m_ID_G = oID_G
    End Sub

    ''' <summary>3 starts a new item of the list type.</summary>
    Public Sub SetMode(ByVal iMode As Integer)
        If iMode = 3 Then
            m_IsNew = True
            LoadData(NewItem())
        End If
    End Sub

    Protected Overridable Function NewItem() As Object
        Select Case m_Tip
            Case 60 : Return New RES_Rerource_Type
            Case 53 : Return New RM_SkladisteLokacije With {.SKLADISTE_ID = m_Options}
            Case 61 : Return New REZ_ResourceLokacije
            Case 63 : Return New MEM_MembershipMeasurementType With {.IS_ACTIVE = True}
            Case 2, 3 : Return New SER_RadnjaTitle With {.IS_RADNJA = (m_Tip = 2)}
            Case 4 : Return New FIN_ArticalGrupaMain
            Case 11 : Return New SER_TehnologijaGrupa
            Case 17 : Return New SER_STROJEVIOPREMA_LOKACIJA
            Case 18 : Return New SER_STROJEVIOPREMA_TIP
            Case 27 : Return New PROJ_ListItem With {.TYPE_ID = m_Options, .IS_ACTIVE = True}
            Case 31 : Return New EQ_EquipmentNameListItem With {.TYPE_ID = m_Options}
            Case 33 : Return New EQ_EquipmentTemplatePropertyValue With {.ID = Guid.NewGuid, .PROPERTY_ID = m_ID_G, .IS_ACTIVE = True,
                                                                         .USER_ID_CREATED = G_Korisnik_Logged.ID, .DATE_CREATED = Now}
        End Select
        Throw New Exception("Nepodržana lista: " & m_Tip.ToString)
    End Function

    ''' <summary>The field that holds the name: NAME for 63 and 31, VALUE for 33, NAZIV otherwise.</summary>
    Private Property ItemName As String
        Get
            Select Case m_Tip
                Case 63, 31 : Return CStr(If(m_ImputObject.NAME, ""))
                Case 33 : Return CStr(If(m_ImputObject.VALUE, ""))
                Case Else : Return CStr(If(m_ImputObject.NAZIV, ""))
            End Select
        End Get
        Set(value As String)
            Select Case m_Tip
                Case 63, 31 : m_ImputObject.NAME = value
                Case 33 : m_ImputObject.VALUE = value
                Case Else : m_ImputObject.NAZIV = value
            End Select
        End Set
    End Property

    Public Sub LoadData(ByVal oItem As Object)
        m_ImputObject = oItem
        txtNaziv.Text = ItemName
        ShowFields()
    End Sub

    ''' <summary>Variants show their own fields of m_ImputObject.</summary>
    Protected Overridable Sub ShowFields()
    End Sub

    ''' <summary>Variants check and copy their own fields; False stops the save.</summary>
    Protected Overridable Function ReadFields() As Boolean
        Return True
    End Function

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        If txtNaziv.Text.Trim = "" Then
            MessageBox.Show("Unesite naziv!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.ActiveControl = txtNaziv
            Exit Sub
        End If
        Try
            If Not ReadFields() Then Exit Sub
            ItemName = txtNaziv.Text.Trim
            If m_IsNew OrElse (TypeOf m_ImputObject.ID Is Integer AndAlso m_ImputObject.ID <= 0) Then
                m_ImputObject.Insert()
            Else
                m_ImputObject.Update()
            End If
            m_IsNew = False
            ISChanged = True
            Close()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub

    Private Sub frm_ITEM_NAZIV_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Close()
    End Sub

End Class
