' Narrows the list shown on this form to rows matching the search box, and handles cancel, close
' and row decoration for the grid. SetFilter reads txtFind, picks a filter expression by the list
' type in m_ListaTip (and sometimes m_ListaOptions, m_ID or m_IsChoseForm), stores it in m_Filter
' and applies it as the RowFilter of m_dvIMPUTS. The grid's InitializeRow handler decorates rows
' using the same list type. Ticking cbDetail re-runs the grid layout handler.
Imports DRATATO.mod_Global
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinToolbars
Imports System.Data.SqlClient
Imports Microsoft.Reporting.WinForms
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinChart
Imports System.Net.Http
Imports System.Net.Http.Headers
Imports System.Web.Script.Serialization
Imports Newtonsoft.Json
Partial Public Class frm_ITEM_LIST
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets only DialogResult; when the form is shown modally this alone closes it and returns
    ''' Cancel to the caller.
    ''' </summary>
    Private Sub btnCANCEL_Click_1(sender As Object, e As EventArgs) Handles btnCANCEL.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Sets Cancel and also calls Close, so the form closes whether it was shown modally or not.
    ''' </summary>
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' The search text is matched anywhere in one or more name or code columns with LIKE '%text%'.
    ''' For example, " O'Brien " in list type 9 becomes " PI_NAZIV like '%O''Brien%'". An empty box
    ''' gives '%%', which matches any text, so only the fixed conditions in a branch still narrow
    ''' the rows.
    ''' </summary>
    Public Sub SetFilter()
        ' Any failure while building or applying the expression, such as a malformed filter, is
        ' reported in the Catch below and does not propagate.
        Try
            ' This check decides the clear button only for list types that no branch below
            ' handles; each handled branch makes it visible again.
            If txtFind.Text.Trim = "" Then
                btnClear.Visible = False
            Else
                btnClear.Visible = True
            End If
            ' Single quotes are doubled because the text is placed inside quoted literals in the
            ' filter expression; an unescaped quote would end the literal early and break the
            ' expression.
            Dim sFind As String = txtFind.Text.Trim.Replace("'", "''")
            ' Each list type names its own columns, so the branches below are the one place to
            ' extend when a new list type is added; an unhandled type leaves m_Filter and the
            ' current row filter unchanged.
            If m_ListaTip = 43 Then
                m_Filter = " ART_NAZIV Like '%" & sFind & "%' or ART_SIFRA like '%" & sFind & "%'"
                m_dvIMPUTS.RowFilter = m_Filter
                btnClear.Visible = True
                'PRODAJNA MJESTA
            ElseIf m_ListaTip = 54 Then
                m_Filter = " SL_NAZIV Like '%" & sFind & "%' or SKL_NAME like '%" & sFind & "%'"
                m_dvIMPUTS.RowFilter = m_Filter
                btnClear.Visible = True
            ElseIf m_ListaTip = 60 Then
                m_Filter = " RT_NAZIV like '%" & sFind & "%'"
                m_dvIMPUTS.RowFilter = m_Filter
                btnClear.Visible = True
            ElseIf m_ListaTip = 68 Then
                m_Filter = " MT_NAZIV like '%" & sFind & "%'"
                m_dvIMPUTS.RowFilter = m_Filter
                btnClear.Visible = True
            ElseIf m_ListaTip = 56 Then
                ' m_ListaOptions picks the bill-type subset: 1 keeps default outgoing types, 2
                ' keeps non-default outgoing types plus the one default whose BS_ID is the
                ' configured BILL_VRSTA_ID, 3 is the same as 2 but active only, 4 keeps incoming
                ' types. Any other value leaves m_Filter and the current row filter as they were.
                If m_ListaOptions = 1 Then
                    m_Filter = " BS_IS_IRA = 1 AND BS_IS_DEFAULT=1 AND BS_NAZIV like '%" & sFind & "%'"
                    m_dvIMPUTS.RowFilter = m_Filter
                ElseIf m_ListaOptions = 2 Then
                    m_Filter = " ((BS_IS_IRA = 1 AND BS_IS_DEFAULT=0)  OR (BS_IS_DEFAULT=1 AND BS_ID= " & G_Postavke_DB.BILL_VRSTA_ID.ToString & ")) " & " AND BS_NAZIV like '%" & sFind & "%'"
                    m_dvIMPUTS.RowFilter = m_Filter
                ElseIf m_ListaOptions = 3 Then
                    m_Filter = " ((BS_IS_IRA = 1 AND BS_IS_DEFAULT=0)  OR (BS_IS_DEFAULT=1 AND BS_ID= " & G_Postavke_DB.BILL_VRSTA_ID.ToString & ")) AND BS_IS_ACTIVE=1 " & " AND BS_NAZIV like '%" & sFind & "%'"
                    m_dvIMPUTS.RowFilter = m_Filter
                ElseIf m_ListaOptions = 4 Then
                    m_Filter = " BS_IS_URA = 1  AND BS_NAZIV like '%" & sFind & "%'"
                    m_dvIMPUTS.RowFilter = m_Filter
                End If
                btnClear.Visible = True
            ElseIf m_ListaTip = 53 Then
                ' Option 0 searches all warehouses; any other value is taken as the SL_SKLAD_ID to
                ' restrict to.
                If m_ListaOptions = 0 Then
                    m_Filter = " SL_NAZIV Like '%" & sFind & "%' or SKL_NAME like '%" & sFind & "%'"
                Else
                    ' The parentheses are needed because AND binds tighter than OR; without them
                    ' rows from other warehouses whose SKL_NAME matched would slip through.
                    m_Filter = "SL_SKLAD_ID =" & m_ListaOptions.ToString & " AND " & "(SL_NAZIV Like '%" & sFind & "%' or SKL_NAME like '%" & sFind & "%')"
                End If
                m_dvIMPUTS.RowFilter = m_Filter
                btnClear.Visible = True
            ElseIf m_ListaTip = 61 Then
                m_Filter = " RL_NAZIV Like '%" & sFind & "%'"
                m_dvIMPUTS.RowFilter = m_Filter
                btnClear.Visible = True
            ElseIf m_ListaTip = 35 Then
                ' The search part is parenthesised so that the active-only condition added below
                ' applies to both OR alternatives.
                m_Filter = "(PART_GROUP_NAME Like '%" & sFind & "%' or EQ_NAME_ADITIONAL like '%" & sFind & "%') "
                ' When the form is used to pick a value, inactive entries are hidden; the same
                ' rule is applied for list types 40, 13/16, 27, 32 and 34.
                If m_IsChoseForm Then
                    m_Filter &= " AND EQ_ACTIVE=1"
                End If
                m_dvIMPUTS.RowFilter = m_Filter
                btnClear.Visible = True
            ElseIf m_ListaTip = 50 Then
                m_Filter = "ZT_NAZIV Like '%" & sFind & "%'"
                m_dvIMPUTS.RowFilter = m_Filter
                btnClear.Visible = True
            ElseIf m_ListaTip = 40 Then
                m_Filter = " (PMG_NAZIV Like '%" & sFind & "%' or PMG_SIFRA like '%" & sFind & "%')"
                If m_IsChoseForm Then
                    m_Filter &= " AND PMG_IS_ACTIVE=1"
                End If
                m_dvIMPUTS.RowFilter = m_Filter
                btnClear.Visible = True
            ElseIf m_ListaTip = 1 Then
                m_Filter = " BT_NAME Like '%" & sFind & "%'"
                m_dvIMPUTS.RowFilter = m_Filter
                btnClear.Visible = True
            ElseIf m_ListaTip = 36 Then
                m_Filter = " RAD_TITLE like '%" & sFind & "%' " & " or RAD_OPIS like '%" & sFind & "%'"
                m_dvIMPUTS.RowFilter = m_Filter
                btnClear.Visible = True
            ElseIf m_ListaTip = 37 Then
                m_Filter = " SN_LABEL like '%" & sFind & "%'"
                m_dvIMPUTS.RowFilter = m_Filter
                btnClear.Visible = True
            ElseIf m_ListaTip = 2 Then
                m_Filter = "SNR_IS_RADNJA=1 And SNR_NAME Like '%" & sFind & "%'"
                m_dvIMPUTS.RowFilter = m_Filter
                btnClear.Visible = True
            ElseIf m_ListaTip = 3 Then
                m_Filter = "SNR_IS_RADNJA=0 AND SNR_NAME like '%" & sFind & "%'"
                m_dvIMPUTS.RowFilter = m_Filter
                btnClear.Visible = True
            ElseIf m_ListaTip = 4 Then
                m_Filter = " AGM_NAME like '%" & sFind & "%'"
                m_dvIMPUTS.RowFilter = m_Filter
                btnClear.Visible = True
            ElseIf m_ListaTip = 5 Then
                ' The company name column is searched only when the membership setting for
                ' multiple umbrella companies is on.
                If G_POSTAVKE_MEMBERSHIP.MULTI_UMBRELLA_COMPANIES Then
                    m_Filter = " MEM_IDENTIFICATION like '%" & sFind & "%' or ContactName like '%" & sFind & "%' or CompanyName like '%" & sFind & "%'"
                Else
                    m_Filter = " MEM_IDENTIFICATION like '%" & sFind & "%' or ContactName like '%" & sFind & "%'"
                End If
                m_dvIMPUTS.RowFilter = m_Filter
                btnClear.Visible = True
            ElseIf m_ListaTip = 6 Then
                ' List types 6, 15, 51 and 62 share the BD_ columns and differ by BD_TIP_ID (1, 2,
                ' 3 and 3).
                m_Filter = "BD_TIP_ID=1" & " and( BD_NAME like '%" & sFind & "%' or BD_OPIS like '%" & sFind & "%')"
                m_dvIMPUTS.RowFilter = m_Filter
                btnClear.Visible = True
            ElseIf m_ListaTip = 15 Then
                m_Filter = "BD_TIP_ID=2" & " and( BD_NAME like '%" & sFind & "%' or BD_OPIS like '%" & sFind & "%')"
                m_dvIMPUTS.RowFilter = m_Filter
                btnClear.Visible = True
            ElseIf m_ListaTip = 51 Then
                m_Filter = "BD_TIP_ID=3" & " and( BD_NAME like '%" & sFind & "%' or BD_OPIS like '%" & sFind & "%')"
                m_dvIMPUTS.RowFilter = m_Filter
                btnClear.Visible = True
            ElseIf m_ListaTip = 62 Then
                ' Type 62 keeps type-3 rows that belong to no user or to the user whose id is
                ' passed in m_ListaOptions.
                m_Filter = "BD_TIP_ID=3" & " and( BD_NAME like '%" & sFind & "%' or BD_OPIS like '%" & sFind & "%')" & "AND ( BD_USER_ID IS NULL OR BD_USER_ID=" & m_ListaOptions.ToString & ")"
                m_dvIMPUTS.RowFilter = m_Filter
                btnClear.Visible = True
            ElseIf m_ListaTip = 7 Then
                m_Filter = " AGT_NAME like '%" & sFind & "%'"
                m_dvIMPUTS.RowFilter = m_Filter
                btnClear.Visible = True

            ElseIf m_ListaTip = 8 Then
                m_Filter = " ART_NAZIV like '%" & sFind & "%'"
                m_dvIMPUTS.RowFilter = m_Filter
                btnClear.Visible = True
            ElseIf m_ListaTip = 12 Then
                ' Option 1 limits the list to profit centres; any other value shows all cost
                ' centres.
                If m_ListaOptions = 1 Then
                    m_Filter = "MT_IS_PROFITNI_CENTAR =1 AND MT_NAZIV like '%" & sFind & "%'"

                Else
                    m_Filter = " MT_NAZIV like '%" & sFind & "%'"
                End If
                m_dvIMPUTS.RowFilter = m_Filter
                btnClear.Visible = True
            ElseIf m_ListaTip = 9 Then
                m_Filter = " PI_NAZIV like '%" & sFind & "%'"
                m_dvIMPUTS.RowFilter = m_Filter
                btnClear.Visible = True
            ElseIf m_ListaTip = 11 Then
                m_Filter = " TG_NAZIV like '%" & sFind & "%'"
                m_dvIMPUTS.RowFilter = m_Filter
                btnClear.Visible = True
            ElseIf m_ListaTip = 10 Then
                m_Filter = " TEH_NAZIV like '%" & sFind & "%' OR TG_NAZIV like '%" & sFind & "%'"
                m_dvIMPUTS.RowFilter = m_Filter
                btnClear.Visible = True
            ElseIf m_ListaTip = 13 Or m_ListaTip = 16 Then
                ' Types 13 and 16 search the same four columns: name, label, inventory number and
                ' serial number.
                m_Filter = " SO_NAZIV like '%" & sFind & "%' OR SO_OZNAKA like '%" & sFind & "%' OR SO_INVENTARSKI_BR like '%" & sFind & "%' OR SO_SERIJSKI_BROJ like '%" & sFind & "%'"
                If m_IsChoseForm Then
                    ' The whole OR group is wrapped before adding SO_ACTIVE=1, otherwise the
                    ' active condition would attach only to the last alternative.
                    m_Filter = "(" & m_Filter & ") and SO_ACTIVE=1"
                End If
                m_dvIMPUTS.RowFilter = m_Filter
                btnClear.Visible = True
            ElseIf m_ListaTip = 14 Then
                m_Filter = " USER_ASIGN like '%" & sFind & "%'"
                m_dvIMPUTS.RowFilter = m_Filter
                btnClear.Visible = True
            ElseIf m_ListaTip = 17 Then
                m_Filter = " SOL_NAZIV like '%" & sFind & "%'"
                m_dvIMPUTS.RowFilter = m_Filter
                btnClear.Visible = True
            ElseIf m_ListaTip = 18 Then
                m_Filter = " SOT_NAZIV like '%" & sFind & "%'"
                m_dvIMPUTS.RowFilter = m_Filter
                btnClear.Visible = True
            ElseIf m_ListaTip = 19 Then
                ' Types 19, 21, 22 and 23 all search EV_NAZIV but restrict by m_ID on a different
                ' owner column, so m_ID must be set for these list types before filtering.
                m_Filter = " EV_ET_ID =" & m_ID.ToString & " AND EV_NAZIV like '%" & sFind & "%'"
                m_dvIMPUTS.RowFilter = m_Filter
                btnClear.Visible = True
            ElseIf m_ListaTip = 21 Then
                m_Filter = " EVID_VOZILO_ID_OBJ =" & m_ID.ToString & " AND EV_NAZIV like '%" & sFind & "%'"
                m_dvIMPUTS.RowFilter = m_Filter
                btnClear.Visible = True
            ElseIf m_ListaTip = 23 Then
                m_Filter = " EVID_USER_ID_OBJ =" & m_ID.ToString & " AND EV_NAZIV like '%" & sFind & "%'"
                m_dvIMPUTS.RowFilter = m_Filter
                btnClear.Visible = True
            ElseIf m_ListaTip = 22 Then
                m_Filter = " EVID_STROJ_ID_OBJ =" & m_ID.ToString & " AND EV_NAZIV like '%" & sFind & "%'"
                m_dvIMPUTS.RowFilter = m_Filter
                btnClear.Visible = True
            ElseIf m_ListaTip = 24 Then
                m_Filter = " PARTNER_NAME like '%" & sFind & "%'"
                m_dvIMPUTS.RowFilter = m_Filter
                btnClear.Visible = True
            ElseIf m_ListaTip = 25 Then
                m_Filter = " ET_NAZIV like '%" & sFind & "%'"
                m_dvIMPUTS.RowFilter = m_Filter
                btnClear.Visible = True
            ElseIf m_ListaTip = 26 Then
                m_Filter = " USER_NAZIV like '%" & sFind & "%'"
                m_dvIMPUTS.RowFilter = m_Filter
                btnClear.Visible = True
            ElseIf m_ListaTip = 27 Then
                If m_IsChoseForm Then
                    ' PL_TYPE_ID always comes from m_ListaOptions here, with no zero check, unlike
                    ' types 31 and 32.
                    m_Filter = " PL_NAME like '%" & sFind & "%' AND PL_TYPE_ID=" & m_ListaOptions.ToString & " AND PL_ACTIVE=1"
                Else
                    m_Filter = " PL_NAME like '%" & sFind & "%' AND PL_TYPE_ID=" & m_ListaOptions.ToString
                End If
                m_dvIMPUTS.RowFilter = m_Filter
                btnClear.Visible = True
            ElseIf m_ListaTip = 28 Then
                m_Filter = " USER_NAZIV like '%" & sFind & "%' OR USER_DESCRIPTION  like '%" & sFind & "%'"
                m_dvIMPUTS.RowFilter = m_Filter
                btnClear.Visible = True
            ElseIf m_ListaTip = 31 Then
                ' For types 31 and 32 an option of 0 means no type restriction; any other value is
                ' used as the type id.
                If m_ListaOptions <> 0 Then
                    m_Filter = " ENL_NAME like '%" & sFind & "%' AND ENL_TYPE_ID=" & m_ListaOptions.ToString
                Else
                    m_Filter = " ENL_NAME like '%" & sFind & "%'"
                End If
                m_dvIMPUTS.RowFilter = m_Filter
                btnClear.Visible = True
            ElseIf m_ListaTip = 32 Then
                If m_ListaOptions <> 0 Then
                    m_Filter = " ET_NAME like '%" & sFind & "%' AND ET_TYPE_ID=" & m_ListaOptions.ToString
                Else
                    m_Filter = " ET_NAME like '%" & sFind & "%'"
                End If
                If m_IsChoseForm Then
                    m_Filter = "(" & m_Filter & ") and ET_ACTIVE=1"
                End If

                m_dvIMPUTS.RowFilter = m_Filter
                btnClear.Visible = True
            ElseIf m_ListaTip = 33 Then
                m_Filter = " ETPV_VALUE like '%" & sFind & "%'"
                m_dvIMPUTS.RowFilter = m_Filter
                btnClear.Visible = True
            ElseIf m_ListaTip = 34 Then
                m_Filter = " ETP_NAME like '%" & sFind & "%'"
                If m_IsChoseForm Then
                    m_Filter &= " AND ETP_IS_ACTIVE=1"
                End If
                m_dvIMPUTS.RowFilter = m_Filter
                btnClear.Visible = True
            ElseIf m_ListaTip = 65 Then
                m_Filter = " ART_NAZIV like '%" & sFind & "%' OR ART_SIFRA like '%" & sFind & "%'"
                m_dvIMPUTS.RowFilter = m_Filter
                btnClear.Visible = True
            End If
        Catch ex As Exception
            Windows.Forms.MessageBox.Show(ex.Message, "Info", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
        End Try

    End Sub

    ''' <summary>
    ''' Runs for each grid row and decorates it according to the list type; other list types are
    ''' left as loaded.
    ''' </summary>
    Private Sub grdItems_InitializeRow(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles grdItems.InitializeRow
        Try

            If m_ListaTip = 7 Then
                ' Each row's ARTIKLI cell gets the fixed text "ARTIKLI", so the column shows the
                ' same caption on every row.
                e.Row.Cells("ARTIKLI").Value = "ARTIKLI"
            ElseIf m_ListaTip = 8 Then
                ' The colour is applied only when GetValue returns something and it isn't 0; 0
                ' leaves the cell's default background.
                If GetValue(e.Row, "AGTA_COLOR") IsNot Nothing Then
                    If Not GetValue(e.Row, "AGTA_COLOR") = 0 Then
                        ' The stored number is read as a packed ARGB integer, e.g. -65536
                        ' (0xFFFF0000) gives opaque red.
                        e.Row.Cells("COLOR").Appearance.BackColor = Color.FromArgb(CInt(GetValue(e.Row, "AGTA_COLOR")))
                    End If
                End If
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Re-runs the layout handler directly with Nothing for both arguments, so that handler must
    ''' work without a sender or event args.
    ''' </summary>
    Private Sub cbDetail_CheckedChanged(sender As Object, e As EventArgs) Handles cbDetail.CheckedChanged
        grdItems_InitializeLayout(Nothing, Nothing)
    End Sub


End Class
