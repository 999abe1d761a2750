''' <summary>
''' The partner administration list opened from ShowCompanyList when the main package is not
''' registered: the partner list (frm_BASE_CompanyList) for a BASE_FILTER.
''' </summary>
Public Class frm_BASE_CompanyList_Administration
    Inherits frm_BASE_CompanyList

    Private m_Filter As BASE_FILTER

    Public Sub New(oFilter As BASE_FILTER, bChoseForm As Boolean, bMultiSelect As Boolean)
        MyBase.New(3, bChoseForm, bMultiSelect)
        m_Filter = oFilter
    End Sub

End Class
