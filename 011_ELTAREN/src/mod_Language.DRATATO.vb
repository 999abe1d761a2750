''' <summary>
''' ELTAREN's own mod_Language (POS strings) hides DRATATO.mod_Language from ELTAREN code that writes
''' mod_Language.X; these members hand on to DRATATO.mod_Language, where the language table is loaded.
''' </summary>
Partial Module mod_Language

    ''' <summary>
    ''' All three arguments go to DRATATO unchanged. When a caller omits the optional ones, DRATATO
    ''' receives this signature's defaults: an empty key and bCaption False.
    ''' </summary>
    Public Function SetControlStatic(ByVal sDefault As String, Optional ByVal sKey As String = "", Optional ByVal bCaption As Boolean = False) As String
        Return Global.DRATATO.mod_Language.SetControlStatic(sDefault, sKey, bCaption)
    End Function

    ''' <summary>
    ''' oTarget is forwarded as received. The text placed on it is DRATATO's entry for sKey.
    ''' </summary>
    Public Sub SetControlStaticText(ByRef oTarget As Object, ByVal sKey As String, Optional ByVal bCaption As Boolean = False)
        Global.DRATATO.mod_Language.SetControlStaticText(oTarget, sKey, bCaption)
    End Sub

    ''' <summary>The language table's text of sKey; the key itself when the table has none.</summary>
    Public Function GetMessage(ByVal sKey As String) As String
        ' Passes sKey as both the default and the key. For example, GetMessage("X") returns "X"
        ' when the table has no entry for X.
        Return Global.DRATATO.mod_Language.SetControlStatic(sKey, sKey, False)
    End Function

    ''' <summary>Titles of the two membership charge reports (DRATATO's table has no default for them).</summary>
    Public var_MEM_IZV_Zaduzenja_Detaljni As String = "Zaduženja članova - detaljno"
    ''' <summary>
    ''' Plain fields of ELTAREN's module. DRATATO never reads them, so assigning a translated title
    ''' here changes only what ELTAREN code sees.
    ''' </summary>
    Public var_MEM_IZV_Zaduzenja_Grupni As String = "Zaduženja članova - grupno"

    ''' <summary>
    ''' Unlike the two fields above, every property from here to the end stores nothing in ELTAREN.
    ''' Get and set both go to the same-named member of DRATATO.mod_Language.
    ''' </summary>
    Public Property modPUB_ADMINISTRATE_DOCUMENT_FORBDEN As String
        Get
            ' Read at each get and never copied, so a screen shows whatever DRATATO holds at the
            ' moment it asks.
            Return Global.DRATATO.mod_Language.modPUB_ADMINISTRATE_DOCUMENT_FORBDEN
        End Get
        Set(value As String)
            ' Writing here changes DRATATO's own member, so DRATATO's screens see the new text as
            ' well.
            Global.DRATATO.mod_Language.modPUB_ADMINISTRATE_DOCUMENT_FORBDEN = value
        End Set
    End Property
    Public Property var_MEM_MembershipType As String
        Get
            Return Global.DRATATO.mod_Language.var_MEM_MembershipType
        End Get
        Set(value As String)
            Global.DRATATO.mod_Language.var_MEM_MembershipType = value
        End Set
    End Property
    Public Property var_MEM_UmbrellaOrganisation As String
        Get
            Return Global.DRATATO.mod_Language.var_MEM_UmbrellaOrganisation
        End Get
        Set(value As String)
            Global.DRATATO.mod_Language.var_MEM_UmbrellaOrganisation = value
        End Set
    End Property
    ''' <summary>
    ''' The var_BASE_BTN_* button captions follow the same forwarding, so ELTAREN and DRATATO
    ''' buttons always show the same caption.
    ''' </summary>
    Public Property var_BASE_BTN_CLOSE As String
        Get
            Return Global.DRATATO.mod_Language.var_BASE_BTN_CLOSE
        End Get
        Set(value As String)
            Global.DRATATO.mod_Language.var_BASE_BTN_CLOSE = value
        End Set
    End Property
    Public Property var_MEM_DatumZaduzenja As String
        Get
            Return Global.DRATATO.mod_Language.var_MEM_DatumZaduzenja
        End Get
        Set(value As String)
            Global.DRATATO.mod_Language.var_MEM_DatumZaduzenja = value
        End Set
    End Property
    Public Property var_button_EXCEL As String
        Get
            Return Global.DRATATO.mod_Language.var_button_EXCEL
        End Get
        Set(value As String)
            Global.DRATATO.mod_Language.var_button_EXCEL = value
        End Set
    End Property
    Public Property var_TIT_Rezultat As String
        Get
            Return Global.DRATATO.mod_Language.var_TIT_Rezultat
        End Get
        Set(value As String)
            Global.DRATATO.mod_Language.var_TIT_Rezultat = value
        End Set
    End Property
    Public Property var_TIT_PostavkePretrage As String
        Get
            Return Global.DRATATO.mod_Language.var_TIT_PostavkePretrage
        End Get
        Set(value As String)
            Global.DRATATO.mod_Language.var_TIT_PostavkePretrage = value
        End Set
    End Property
    Public Property var_MEM_MemberCardNumber As String
        Get
            Return Global.DRATATO.mod_Language.var_MEM_MemberCardNumber
        End Get
        Set(value As String)
            Global.DRATATO.mod_Language.var_MEM_MemberCardNumber = value
        End Set
    End Property
    Public Property var_BASE_BTN_FIND As String
        Get
            Return Global.DRATATO.mod_Language.var_BASE_BTN_FIND
        End Get
        Set(value As String)
            Global.DRATATO.mod_Language.var_BASE_BTN_FIND = value
        End Set
    End Property
    Public Property var_MEM_Member As String
        Get
            Return Global.DRATATO.mod_Language.var_MEM_Member
        End Get
        Set(value As String)
            Global.DRATATO.mod_Language.var_MEM_Member = value
        End Set
    End Property
    Public Property var_BASE_BTN_PRINT As String
        Get
            Return Global.DRATATO.mod_Language.var_BASE_BTN_PRINT
        End Get
        Set(value As String)
            Global.DRATATO.mod_Language.var_BASE_BTN_PRINT = value
        End Set
    End Property
    Public Property var_MEM_DateValidityMedical As String
        Get
            Return Global.DRATATO.mod_Language.var_MEM_DateValidityMedical
        End Get
        Set(value As String)
            Global.DRATATO.mod_Language.var_MEM_DateValidityMedical = value
        End Set
    End Property
    Public Property var_MEM_DateValidity As String
        Get
            Return Global.DRATATO.mod_Language.var_MEM_DateValidity
        End Get
        Set(value As String)
            Global.DRATATO.mod_Language.var_MEM_DateValidity = value
        End Set
    End Property
    Public Property var_MEM_DateSignedOut As String
        Get
            Return Global.DRATATO.mod_Language.var_MEM_DateSignedOut
        End Get
        Set(value As String)
            Global.DRATATO.mod_Language.var_MEM_DateSignedOut = value
        End Set
    End Property
    Public Property var_MEM_Activity As String
        Get
            Return Global.DRATATO.mod_Language.var_MEM_Activity
        End Get
        Set(value As String)
            Global.DRATATO.mod_Language.var_MEM_Activity = value
        End Set
    End Property
    Public Property var_BASE_BTN_SAVE As String
        Get
            Return Global.DRATATO.mod_Language.var_BASE_BTN_SAVE
        End Get
        Set(value As String)
            Global.DRATATO.mod_Language.var_BASE_BTN_SAVE = value
        End Set
    End Property
    Public Property var_BASE_BTN_EDIT As String
        Get
            Return Global.DRATATO.mod_Language.var_BASE_BTN_EDIT
        End Get
        Set(value As String)
            Global.DRATATO.mod_Language.var_BASE_BTN_EDIT = value
        End Set
    End Property
    Public Property var_BASE_BTN_DETAIL As String
        Get
            Return Global.DRATATO.mod_Language.var_BASE_BTN_DETAIL
        End Get
        Set(value As String)
            Global.DRATATO.mod_Language.var_BASE_BTN_DETAIL = value
        End Set
    End Property
    Public Property var_BASE_BTN_DELETE As String
        Get
            Return Global.DRATATO.mod_Language.var_BASE_BTN_DELETE
        End Get
        Set(value As String)
            Global.DRATATO.mod_Language.var_BASE_BTN_DELETE = value
        End Set
    End Property
    ''' <summary>
    ''' Like every property above, this one has no storage or fallback of its own. An unset DRATATO
    ''' value comes back unchanged.
    ''' </summary>
    Public Property var_BASE_BTN_CANCEL As String
        Get
            Return Global.DRATATO.mod_Language.var_BASE_BTN_CANCEL
        End Get
        Set(value As String)
            Global.DRATATO.mod_Language.var_BASE_BTN_CANCEL = value
        End Set
    End Property

End Module
