''' <summary>
''' ELTAREN's own mod_Functions hides DRATATO.mod_Functions from ELTAREN code that writes
''' mod_Functions.X; these members hand on to DRATATO.mod_Functions.
''' </summary>
Partial Module mod_Functions

    ''' <summary>
    ''' Global anchors the name at the root namespace, so the call reaches DRATATO's module rather
    ''' than resolving to this module's own member of the same name and calling itself.
    ''' </summary>
    Public Sub ShowUserDetail(ByVal myUserID As Integer)
        Global.DRATATO.mod_Functions.ShowUserDetail(myUserID)
    End Sub

    ''' <summary>
    ''' The defaults 2 and False are always passed on explicitly, so any defaults DRATATO's version
    ''' declares never apply through this wrapper.
    ''' </summary>
    Public Function ShowContactDetail(ByVal gContactID As Guid, Optional ByVal iMODE As Integer = 2, Optional ByVal bCloseAfterInsert As Boolean = False) As BASE_Contact
        Return Global.DRATATO.mod_Functions.ShowContactDetail(gContactID, iMODE, bCloseAfterInsert)
    End Function

    Public Function ShowCompanyDetail(ByVal iCompanyID As Integer) As BASE_Company
        Return Global.DRATATO.mod_Functions.ShowCompanyDetail(iCompanyID)
    End Function

    ''' <summary>
    ''' Both optional arguments are forwarded as given, so a missing branch company reaches DRATATO
    ''' as Nothing.
    ''' </summary>
    Public Function CreateCompanyDetailPrint(ByVal bInclidePhone As Boolean, ByVal myCompany As BASE_Company, Optional ByVal oPodruznica As BASE_Company = Nothing, Optional ByVal b_IS_EUR As Boolean = False) As String
        Return Global.DRATATO.mod_Functions.CreateCompanyDetailPrint(bInclidePhone, myCompany, oPodruznica, b_IS_EUR)
    End Function

    ''' <summary>
    ''' The Integer and Guid overloads differ only in the ID type, and each reaches the DRATATO
    ''' overload matching that type.
    ''' </summary>
    Public Sub GridRowSelect(ByRef oGrid As Infragistics.Win.UltraWinGrid.UltraGrid, ByVal iID As Integer, ByVal sColumnKey As String)
        Global.DRATATO.mod_Functions.GridRowSelect(oGrid, iID, sColumnKey)
    End Sub

    Public Sub GridRowSelect(ByRef oGrid As Infragistics.Win.UltraWinGrid.UltraGrid, ByVal gID As Guid, ByVal sColumnKey As String)
        Global.DRATATO.mod_Functions.GridRowSelect(oGrid, gID, sColumnKey)
    End Sub

    Public Function GetBarCodeImageString(ByVal sCodeText As String, ByVal iWidth As Integer, ByVal iHeight As Integer, Optional ByVal bDisplayBarcodeTXT As Boolean = False) As String
        Return Global.DRATATO.mod_Functions.GetBarCodeImageString(sCodeText, iWidth, iHeight, bDisplayBarcodeTXT)
    End Function

End Module
