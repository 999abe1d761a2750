''' <summary>
''' The part of mod_Global that holds the loaded settings, the logged user and the shared event
''' object: it needs BASE_Postavke_System, BASE_Postavke_Local, BASE_User and cls_BaseEvents.
''' </summary>
Partial Public Module mod_Global

    ''' <summary>DB_SETTINGS of the database, loaded after login (mod_Functions.LoadPostavkeDB).</summary>
    Public G_Postavke_DB As BASE_Postavke_System
    ''' <summary>Local settings of this computer, from G_ApplicationPath &amp; G_ConfigFile.</summary>
    Public G_Postavke_LOCAL As New BASE_Postavke_Local

    Public G_Korisnik_Logged As BASE_User
    ''' <summary>The user who confirmed the current action (the logged user unless someone else signed).</summary>
    Public G_Korisnik_Autentificated As BASE_User
    ''' <summary>The user signed in at the work-hours terminal.</summary>
    Public G_RS_USER_SIGNED As BASE_User

    ''' <summary>Created by the launcher; its events open documents of other modules.</summary>
    Public G_BASE_EVENTS As cls_BaseEvents

    ''' <summary>
    ''' Applies the colour chosen in the local settings (BASE_GUI_COLOR) to the colour variables.
    ''' </summary>
    Public Sub SET_FORMS_COLORS()
        If G_Postavke_LOCAL Is Nothing Then
            SetThemeColors(0)
        Else
            SetThemeColors(G_Postavke_LOCAL.BASE_GUI_COLOR)
        End If
    End Sub

End Module
