' Module-wide state and helpers for an interest-on-overdue-claims calculation, plus styling for
' Infragistics editors and grids. GetKamataIznos and GetKamataIznosDetail store the connection
' string in G_ConString, move the due date with SetValutaDate (which asks the database through
' IsHoliday), then alternate GetStopa and SetTrazbinaKamataByStopa. Each GetStopa call finds the
' rate period covering the current start day. SetTrazbinaKamataByStopa cuts that period at year
' ends and at the claim's payment date into rows of the Create_DataSource_Kamate table, each
' priced by CalculateKamata. The rate table is cached in G_KAMATNE_STOPE on first use, and the
' DataRow and grid readers turn DBNull into Nothing or "" for the rest of the code.
Imports System.Drawing
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win

Public Module mod_Global
    ''' <summary>
    ''' Connection string read by GetStopa and IsHoliday when they create cls_DAL_DB; GetKamataIznos
    ''' and GetKamataIznosDetail overwrite it with their sConnStr argument on every call, so the
    ''' last caller's value wins.
    ''' </summary>
    Public G_ConString As String
    Public G_Postavke_DB As cls_Postavke_DB

    Public Var_Color_PanelBackground As System.Drawing.Color = Drawing.Color.FromArgb(CType(160, Byte), CType(201, Byte), CType(151, Byte))
    Public Var_Color_FormBackground As System.Drawing.Color = Drawing.Color.FromArgb(CType(85, Byte), CType(138, Byte), CType(74, Byte))

    Public Var_Color_Mode_Edit As Color = Color.White
    ''' <summary>
    ''' Back colour for read-only editors, disabled date pickers and the grid area; it has the same
    ''' RGB value as Var_Color_PanelBackground.
    ''' </summary>
    Public Var_Color_Mode_ReadOnly As Color = Drawing.Color.FromArgb(CType(160, Byte), CType(201, Byte), CType(151, Byte))
    Public Var_Color_TitleBackground As Color = Color.FromArgb(21, 29, 41)
    Public Var_Color_FontColor As Color = Color.White

    ''' <summary>
    ''' Each font field is a single Font instance created once; every control given one of these
    ''' fields shares that same object.
    ''' </summary>
    Public Var_Font_Normal As Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
    Public Var_Font_Header As Font = New Font("Tahoma", 9.0!, FontStyle.Bold)
    Public Var_Font_Mode_ReadOnly As Font = New Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
    Public Var_Font_Mode_Edit As Font = New Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)

    ''' <summary>
    ''' Values start at 1, so a variable of this type left at its default of 0 matches none of the
    ''' named modes.
    ''' </summary>
    Enum DialogMode
    Edit = 1
    Show = 2
    Insert = 3

    End Enum


    ''' <summary>
    ''' Result of the CreateDirectory overloads: iCodeID is 1 on success, -1 when an exception was
    ''' caught (its text is put in sMessage), and -2 when the parent path does not exist.
    ''' </summary>
    Public Structure ResultStruct
        Public iCodeID As Integer
        Public sMessage As String
        Public sMessageDescription As String
    End Structure

    Public G_KorisnikLogged As String
    Public G_KorisnikLogged_IS_ADMIN As Boolean
    ''' <summary>
    ''' Cache of the interest rate table, read by GetStopa through the columns KAM_DATUM_OD,
    ''' KAM_DATUM_DO, KAM_STOPA and KAM_IZ_PRAVNA. It starts as an empty table, so the first lookup
    ''' sees zero rows and loads it from the database. If the database returns no rows, every later
    ''' lookup loads it again.
    ''' </summary>
    Public G_KAMATNE_STOPE As New DataTable

#Region "SET_GUI"

    ''' <summary>
    ''' bEnabled drives both the back colour and ReadOnly, and bIsDecimal picks a Decimal or Integer
    ''' numeric type. This helper locks the editor through ReadOnly, while the date picker helper
    ''' below uses Enabled.
    ''' </summary>
    Public Sub SET_GUI_NUMERIC_EDITOR(ByRef inObj As UltraNumericEditor, ByVal bEnabled As Boolean, ByVal bIsDecimal As Boolean)
        inObj.Visible = True

        inObj.UseOsThemes = Infragistics.Win.DefaultableBoolean.[True]
        inObj.BorderStyle = Infragistics.Win.UIElementBorderStyle.Flat
        inObj.Font = Var_Font_Mode_ReadOnly
        inObj.Appearance.BackGradientStyle = Infragistics.Win.GradientStyle.None
        inObj.Appearance.ForeColor = Drawing.Color.Black
        inObj.Appearance.BorderColor = Drawing.Color.Gray

        If bIsDecimal Then
            inObj.NumericType = NumericType.Decimal
        Else
            inObj.NumericType = NumericType.Integer
        End If
        If bEnabled Then
            inObj.Appearance.BackColor = Drawing.Color.White
        Else
            inObj.Appearance.BackColor = Var_Color_Mode_ReadOnly
        End If
        inObj.ReadOnly = Not bEnabled
        inObj.Appearance.TextVAlign = VAlign.Middle
        inObj.Margin = New Padding(3, 3, 0, 0)
        inObj.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.Field
    End Sub

    ''' <summary>
    ''' The picker is locked through Enabled, and its colour follows the same white or read-only
    ''' rule as the numeric editor.
    ''' </summary>
    Public Sub SET_GUI_FORM_CALENDAR_COMBO_WIN(ByRef inObj As System.Windows.Forms.DateTimePicker, ByVal bEnabled As Boolean)
        inObj.ForeColor = Color.Black
        inObj.Enabled = bEnabled
        If bEnabled = True Then
            inObj.BackColor = Color.White
        Else
            inObj.BackColor = Var_Color_Mode_ReadOnly
        End If
        inObj.Margin = New Padding(3, 3, 0, 0)
    End Sub


#End Region


    ''' <summary>
    ''' Keeps the calendar day and drops the time of day, so a value at 14:30 comes back as the same
    ''' day at 00:00:00; if building the date throws, Date.MinValue is returned.
    ''' </summary>
    Public Function DateToMinHour(ByVal dateImput As Date) As Date
        Dim dateToReturn As Date = dateImput
        Try

            dateToReturn = New Date(dateImput.Year, dateImput.Month, dateImput.Day, 0, 0, 0)
        Catch ex As Exception
            Return Date.MinValue
        End Try
        Return dateToReturn

    End Function

    ''' <summary>
    ''' Builds 23:59:59 on the same day with whole-second precision, so a time such as 23:59:59.5 on
    ''' that day is still later than the result.
    ''' </summary>
    Public Function DateToMaxHour(ByVal dateImput As Date) As Date
        Dim dateToReturn As Date = dateImput
        Try

            dateToReturn = New Date(dateImput.Year, dateImput.Month, dateImput.Day, 23, 59, 59)
        Catch ex As Exception
            Return Date.MinValue
        End Try
        Return dateToReturn

    End Function

    ''' <summary>
    ''' Walks the data rows from the enumerator and compares iID with each row's sColumnKey cell
    ''' through GetValue. The first match becomes the active row and the grid gets focus. When iID
    ''' is zero or negative, or no row matches, the active row is cleared instead. A missing column
    ''' key makes that GetValue overload show a message box for each row it checks.
    ''' </summary>
    Public Sub GridRowSelect(ByRef oGrid As UltraGrid, ByVal iID As Integer, ByVal sColumnKey As String)
        Dim dRow As Infragistics.Win.UltraWinGrid.UltraGridRow
        Try
            If iID > 0 Then
                For Each dRow In oGrid.Rows.GetRowEnumerator(GridRowType.DataRow, Nothing, Nothing)
                    If iID = GetValue(dRow, sColumnKey) Then
                        oGrid.ActiveRow = dRow
                        oGrid.Focus()
                        Exit Sub
                    End If
                Next
            End If
            oGrid.ActiveRow = Nothing
            oGrid.Focus()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Hides every band-0 column and makes all cells non-editable, so GridSettingsColumns must be
    ''' called afterwards for each column that should be shown. Calling this method after
    ''' GridSettingsColumns hides those columns again.
    ''' </summary>
    Public Sub GridSettingsColors(ByRef oGrid As UltraGrid)
        Try

            oGrid.DisplayLayout.Appearance.BackColor = Var_Color_Mode_ReadOnly

            ' The font is assigned twice; the one that remains is a 9-point regular font in the
            ' family of Var_Font_Mode_ReadOnly.
            oGrid.Font = Var_Font_Mode_Edit
            Dim f As Font = New Font(Var_Font_Mode_ReadOnly.FontFamily, 9, FontStyle.Regular)
            oGrid.Font = f

            oGrid.DisplayLayout.AutoFitStyle = AutoFitStyle.ResizeAllColumns
            oGrid.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]

            oGrid.DisplayLayout.Bands(0).HeaderVisible = False
            oGrid.DisplayLayout.Bands(0).ColHeadersVisible = True


            For Each col As UltraGridColumn In oGrid.DisplayLayout.Bands(0).Columns
                col.CellActivation = Activation.NoEdit
                col.CellAppearance.TextHAlign = HAlign.Left
                col.Hidden = True
            Next


            oGrid.DisplayLayout.Bands(0).ColHeaderLines = 1

            'Sub Headers
            oGrid.DisplayLayout.Override.HeaderAppearance.BackColor = Var_Color_TitleBackground
            oGrid.DisplayLayout.Override.HeaderAppearance.BackColor2 = Var_Color_TitleBackground
            oGrid.DisplayLayout.Override.HeaderAppearance.ForeColor = Var_Color_FontColor
            'Row selector appearance
            oGrid.DisplayLayout.Override.RowSelectorAppearance.BackColor = Var_Color_TitleBackground

            'Scrollbar appearance
            oGrid.DisplayLayout.ScrollBarLook.Appearance.BackColor = Var_Color_TitleBackground

            'Caption
            oGrid.DisplayLayout.CaptionAppearance.BackColor = Var_Color_TitleBackground
            oGrid.DisplayLayout.CaptionAppearance.ForeColor = Var_Color_FontColor

            ' Selected and active rows get the same bold black-on-peach look, so the row chosen by
            ' GridRowSelect looks the same as one selected by clicking.
            oGrid.DisplayLayout.Override.SelectedRowAppearance.BackColor = Color.FromArgb(252, 208, 166)
            oGrid.DisplayLayout.Override.SelectedRowAppearance.BackColor2 = Color.White
            oGrid.DisplayLayout.Override.SelectedRowAppearance.ForeColor = Color.Black
            oGrid.DisplayLayout.Override.SelectedRowAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            oGrid.DisplayLayout.Override.SelectedRowAppearance.BackGradientStyle = Infragistics.Win.GradientStyle.None

            oGrid.DisplayLayout.Override.ActiveRowAppearance.BackColor = Color.FromArgb(252, 208, 166)
            oGrid.DisplayLayout.Override.ActiveRowAppearance.BackColor2 = Color.White
            oGrid.DisplayLayout.Override.ActiveRowAppearance.ForeColor = Color.Black
            oGrid.DisplayLayout.Override.ActiveRowAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            oGrid.DisplayLayout.Override.ActiveRowAppearance.BackGradientStyle = Infragistics.Win.GradientStyle.None

            oGrid.DisplayLayout.Override.RowAppearance.ForeColor = System.Drawing.Color.Black
            oGrid.DisplayLayout.Override.RowAppearance.BackColor = System.Drawing.Color.White
            oGrid.DisplayLayout.Override.RowAppearance.BackColor = System.Drawing.Color.White
            oGrid.DisplayLayout.Override.RowAppearance.BackGradientStyle = Infragistics.Win.GradientStyle.None

            oGrid.DisplayLayout.Override.RowAlternateAppearance.BackColor = System.Drawing.Color.White

            oGrid.DisplayLayout.Override.RowSpacingAfter = 1
            oGrid.DisplayLayout.Override.RowSpacingBefore = 0
            ' Clicking any cell selects its whole row; together with NoEdit on every column, the
            ' grid works as a read-only list.
            oGrid.DisplayLayout.Override.CellClickAction = CellClickAction.RowSelect
            oGrid.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.False

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Unhides one column and sets its caption, width, position, format and alignment. An unknown
    ''' ColumnName throws on the first statement, the exception is swallowed, and nothing is
    ''' changed.
    ''' </summary>
    Public Sub GridSettingsColumns(ByRef oGrid As UltraGrid, ByVal ColumnName As String, ByVal ColumsCaptation As String, ByVal width As Integer, ByVal Visibleposition As Integer, ByVal H_align As HAlign, ByVal FORMAT As String)
        Try
            oGrid.DisplayLayout.Bands(0).Columns(ColumnName).Hidden = False
            oGrid.DisplayLayout.Bands(0).Columns(ColumnName).Header.Caption = ColumsCaptation
            oGrid.DisplayLayout.Bands(0).Columns(ColumnName).Width = width
            oGrid.DisplayLayout.Bands(0).Columns(ColumnName).Header.VisiblePosition = Visibleposition
            oGrid.DisplayLayout.Bands(0).Columns(ColumnName).Format = FORMAT
            oGrid.DisplayLayout.Bands(0).Columns(ColumnName).CellAppearance.TextHAlign = H_align
            oGrid.DisplayLayout.Bands(0).Columns(ColumnName).Header.Appearance.TextHAlign = H_align
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same as the overload above, except that visibility comes from isVisible (default True). When
    ''' isLinked is set, the cells are also styled as URL links in bold, underlined blue text.
    ''' </summary>
    Public Sub GridSettingsColumns(ByRef oGrid As UltraGrid, ByVal ColumnName As String, ByVal ColumsCaptation As String, ByVal width As Integer, ByVal Visibleposition As Integer, ByVal H_align As HAlign, ByVal FORMAT As String, ByVal isLinked As Boolean, Optional ByVal isVisible As Boolean = True)
        Try
            oGrid.DisplayLayout.Bands(0).Columns(ColumnName).Hidden = Not isVisible
            oGrid.DisplayLayout.Bands(0).Columns(ColumnName).Header.Caption = ColumsCaptation
            oGrid.DisplayLayout.Bands(0).Columns(ColumnName).Width = width
            oGrid.DisplayLayout.Bands(0).Columns(ColumnName).Header.VisiblePosition = Visibleposition
            oGrid.DisplayLayout.Bands(0).Columns(ColumnName).Format = FORMAT
            oGrid.DisplayLayout.Bands(0).Columns(ColumnName).CellAppearance.TextHAlign = H_align
            oGrid.DisplayLayout.Bands(0).Columns(ColumnName).Header.Appearance.TextHAlign = H_align

            If isLinked Then
                oGrid.DisplayLayout.Bands(0).Columns(ColumnName).Style = Infragistics.Win.UltraWinGrid.ColumnStyle.URL
                oGrid.DisplayLayout.Bands(0).Columns(ColumnName).CellAppearance.FontData.Underline = Infragistics.Win.DefaultableBoolean.True
                oGrid.DisplayLayout.Bands(0).Columns(ColumnName).CellAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                oGrid.DisplayLayout.Bands(0).Columns(ColumnName).CellAppearance.ForeColor = Color.Blue
            End If
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Returns True when every row belongs to one client. If the first row has a non-empty
    ''' TRAZ_SIFRA_MAIN, all rows are compared on that group code; otherwise they are compared on
    ''' TRAZ_SIFRA. Rows with TRAZ_SIFRA values A, A, B and no main code return False at the third
    ''' row. An empty table returns True.
    ''' </summary>
    Public Function IsSameStranka(ByVal dtImput As DataTable) As Boolean
        Dim bResult As Boolean = True
        Try
            Dim i As Integer
            Dim sTrazSifraMain As String = ""
            Dim sTrazSifra As String = ""
            Dim bIsGrupa As Boolean = False

            For i = 0 To dtImput.Rows.Count - 1
                If i = 0 Then
                    sTrazSifraMain = GetStringValue(dtImput.Rows(i), "TRAZ_SIFRA_MAIN")
                    sTrazSifra = GetStringValue(dtImput.Rows(i), "TRAZ_SIFRA")
                    If sTrazSifraMain <> "" Then
                        bIsGrupa = True
                    End If
                Else
                    If bIsGrupa Then
                        If Not (sTrazSifraMain = GetStringValue(dtImput.Rows(i), "TRAZ_SIFRA_MAIN")) Then
                            Return False
                        End If
                    Else
                        If Not (sTrazSifra = GetStringValue(dtImput.Rows(i), "TRAZ_SIFRA")) Then
                            Return False
                        End If
                    End If
                End If
            Next

        Catch ex As Exception

        End Try
        Return bResult
    End Function

    ''' <summary>
    ''' Returns the first row's IS_PRAVNA when every row has the same value. It returns -1 when any
    ''' row differs or when the table has no rows.
    ''' </summary>
    Public Function GetTip_Stranke_INDEX(ByVal dtImput As DataTable) As Integer
        Dim iResult As Integer = -1
        Try
            Dim i As Integer

            For i = 0 To dtImput.Rows.Count - 1
                If i = 0 Then
                    iResult = GetStringValue(dtImput.Rows(i), "IS_PRAVNA")
                Else
                    If Not (iResult = GetStringValue(dtImput.Rows(i), "IS_PRAVNA")) Then
                        Return -1
                    End If
                End If
            Next

        Catch ex As Exception

        End Try
        Return iResult
    End Function

#Region "GET_VALUE"
    ''' <summary>
    ''' This overload has no As clause, so it returns Object. DBNull and a missing column both come
    ''' back as Nothing, which callers' CDate, CDbl or CInt turn into Date.MinValue or 0.
    ''' </summary>
    Public Function GetValue(ByVal oRow As System.Data.DataRow, ByVal key As String)
        Try
            If oRow.Item(key) Is DBNull.Value Then Return Nothing
            Return oRow.Item(key)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' DBNull or a missing column gives ""; any other value is returned as the raw Object, not
    ''' converted to String.
    ''' </summary>
    Public Function GetStringValue(ByVal oRow As System.Data.DataRow, ByVal key As String)
        Try
            If oRow.Item(key) Is DBNull.Value Then Return ""
            Return oRow.Item(key)
        Catch ex As Exception
            Return ""
        End Try
    End Function

    Public Function GetStringValue(ByVal oRow As UltraGridRow, ByVal key As String)
        Try
            If oRow.Cells(key).Value Is DBNull.Value Then Return ""
            Return oRow.Cells(key).Value
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Unlike the DataRow overload, a failure here, such as an unknown cell key, shows a message
    ''' box before Nothing is returned.
    ''' </summary>
    Public Function GetValue(ByVal CompanyRow As UltraGridRow, ByVal key As String)
        Try
            If CompanyRow.Cells(key).Value Is DBNull.Value Then Return Nothing
            Return CompanyRow.Cells(key).Value
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Return Nothing
    End Function
#End Region


    ''' <summary>
    ''' Schema of the per-period interest rows. TRAZ_* columns are copied from the claim row, and
    ''' KAM_* columns hold one rate period within one calendar year, as filled by
    ''' SetTrazbinaKamataByStopa.
    ''' </summary>
    Public Function Create_DataSource_Kamate() As DataTable
        Try
            Dim dtResult As New DataTable

            dtResult.Columns.Add("TRAZ_ID", GetType(Integer))
            dtResult.Columns.Add("TRAZ_SIFRA_MAIN", GetType(String))
            dtResult.Columns.Add("TRAZ_SIFRA", GetType(String))
            dtResult.Columns.Add("TRAZ_NAZIV", GetType(String))
            dtResult.Columns.Add("TRAZ_DATUM", GetType(Date))
            dtResult.Columns.Add("TRAZ_DATUM_VALUTA", GetType(Date))
            dtResult.Columns.Add("TRAZ_DATUM_PLACANJA", GetType(Date))
            dtResult.Columns.Add("TRAZ_SALDO_TRENUTNI", GetType(Double))
            dtResult.Columns.Add("KAM_DATUM_OD", GetType(Date))
            dtResult.Columns.Add("KAM_DATUM_DO", GetType(Date))
            dtResult.Columns.Add("KAM_STOPA", GetType(Double))
            dtResult.Columns.Add("KAM_STOPA_OBRACUNATA", GetType(Double))
            dtResult.Columns.Add("KAM_DANA", GetType(Integer))
            dtResult.Columns.Add("KAM_IZNOS", GetType(Double))

            Return (dtResult)

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Return Nothing
    End Function

    ''' <summary>
    ''' Scans the cached rates in row order and takes the first row whose inclusive KAM_DATUM_OD to
    ''' KAM_DATUM_DO range contains datInput and whose KAM_IZ_PRAVNA equals iTip. It then returns
    ''' True with that period's end date in datStop and its rate in dStopa. With periods 1 Jan to 30
    ''' Jun at 5 and 1 Jul to 31 Dec at 4, an input of 15 Mar gives 30 Jun and 5. When no row
    ''' matches, the ByRef outputs stay unchanged and the result is False.
    ''' </summary>
    Public Function GetStopa(ByVal datInput As Date, ByVal iTip As Integer, ByRef datStop As Date, ByRef dStopa As Decimal) As Boolean

        Try
            ' The table is loaded only when it is missing or empty; a loading error is shown, and
            ' the scan then runs over whatever the cache holds.
            If (G_KAMATNE_STOPE Is Nothing OrElse G_KAMATNE_STOPE.Rows.Count = 0) Then
                Try
                    Dim oDAL_DB As New cls_DAL_DB(G_ConString)
                    G_KAMATNE_STOPE = oDAL_DB.KAMATNE_STOPE_GetAll()
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If

            For i = 0 To G_KAMATNE_STOPE.Rows.Count - 1
                Dim StartDate As Date = CDate(GetValue(G_KAMATNE_STOPE.Rows(i), "KAM_DATUM_OD"))
                Dim EndDate As Date = CDate(GetValue(G_KAMATNE_STOPE.Rows(i), "KAM_DATUM_DO"))
                Dim dStopa2 As Double = CDbl(GetValue(G_KAMATNE_STOPE.Rows(i), "KAM_STOPA"))
                ' Callers pass 1 for a legal entity and 0 otherwise, so this column must use the
                ' same 0/1 coding.
                Dim iTipKamate As Integer = CInt(GetValue(G_KAMATNE_STOPE.Rows(i), "KAM_IZ_PRAVNA"))
                If ((datInput >= StartDate) And (datInput <= EndDate)) And (iTipKamate = iTip) Then
                    datStop = EndDate
                    dStopa = dStopa2
                    Return True
                End If
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Returns the sum of KAM_IZNOS over the period rows built by the same walk as
    ''' GetKamataIznosDetail. The principal and the payment date used to clip each period are read
    ''' from oRowTraz's columns by SetTrazbinaKamataByStopa, while datPlacanja here only bounds the
    ''' loop. Any exception is shown and gives 0.
    ''' </summary>
    Public Function GetKamataIznos(ByVal isPravna As Boolean, ByVal datValuta As Date, ByVal datPlacanja As Date, ByVal dSaldo As Double, ByVal sConnStr As String, ByRef oRowTraz As DataRow, Optional ByVal bOnSaldoTrenutni As Boolean = True) As Double
        Try
            G_ConString = sConnStr
            Dim iRowINDEX As Integer

            Dim m_dtKamate As DataTable = Create_DataSource_Kamate()
            Dim dStopa As Double
            Dim datStart As Date = datValuta
            Dim datStop As Date = datPlacanja
            Dim dSaldoTren As Double = dSaldo

            ' Interest starts on the day chosen by SetValutaDate, not on datValuta itself.
            datStart = SetValutaDate(datStart)

            'Get first stopa
            Dim iTipStranke As Integer
            If isPravna = True Then
                iTipStranke = 1
            Else
                iTipStranke = 0
            End If
            ' The result of this first lookup is not checked. If no rate covers datStart, datStop
            ' stays at datPlacanja and dStopa at 0, so the rows written next carry a zero rate and
            ' a zero amount.
            GetStopa(datStart, iTipStranke, datStop, dStopa)
            SetTrazbinaKamataByStopa(datStart, iRowINDEX, dStopa, datStop, m_dtKamate, oRowTraz, bOnSaldoTrenutni)


            ' Each pass starts on the day after the previous period's end and looks up the next
            ' rate period. The loop ends when that end reaches datPlacanja, when no rate covers
            ' the next day, or when datStop is Date.MinValue.
            While (datStop < datPlacanja)
                datStart = datStop.AddDays(1)
                If Not GetStopa(datStart, iTipStranke, datStop, dStopa) Then Exit While
                SetTrazbinaKamataByStopa(datStart, iRowINDEX, dStopa, datStop, m_dtKamate, oRowTraz, bOnSaldoTrenutni)
                If datStop.Equals(Date.MinValue) Then Exit While
            End While

            Dim dRez As Double = 0.0

            For iRowINDEX = 0 To m_dtKamate.Rows.Count - 1
                dRez += GetValue(m_dtKamate.Rows(iRowINDEX), "KAM_IZNOS")
            Next

            Return dRez
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return 0
        End Try
    End Function

    Public Function GetKamataIznosDetail(ByVal isPravna As Boolean, ByVal datValuta As Date, ByVal datPlacanja As Date, ByVal dSaldo As Double, ByVal sConnStr As String, ByRef oRowTraz As DataRow, Optional ByVal bOnSaldoTrenutni As Boolean = True) As DataTable
        Try
            G_ConString = sConnStr
            Dim iRowINDEX As Integer

            ' Same walk as GetKamataIznos, but it returns the period rows themselves, or Nothing
            ' after an exception.
            Dim m_dtKamate As DataTable = Create_DataSource_Kamate()
            Dim dStopa As Double
            ' datStop starts at Date.MinValue here, not at datPlacanja. If the first lookup finds
            ' no rate, SetTrazbinaKamataByStopa runs no years and the loop exits on its next
            ' lookup, so an empty table is returned.
            Dim datStart, datStop As Date
            Dim datStart2 As Date = datValuta
            Dim datStop2 As Date = datPlacanja
            Dim dSaldoTren As Double = dSaldo

            datStart2 = SetValutaDate(datStart2)

            'Get first stopa
            GetStopa(datStart2, If(isPravna = False, 0, 1), datStop, dStopa)
            SetTrazbinaKamataByStopa(datStart2, iRowINDEX, dStopa, datStop, m_dtKamate, oRowTraz, bOnSaldoTrenutni)

            While (datStop < datPlacanja)
                datStart2 = datStop.AddDays(1)
                If Not GetStopa(datStart2, If(isPravna = False, 0, 1), datStop, dStopa) Then Exit While
                SetTrazbinaKamataByStopa(datStart2, iRowINDEX, dStopa, datStop, m_dtKamate, oRowTraz, bOnSaldoTrenutni)
                If datStop.Equals(Date.MinValue) Then Exit While
            End While

            Return (m_dtKamate)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Splits one rate period, from datStartDate to datStopKamata, into one row per calendar year.
    ''' Each segment ends at 31 Dec, at datStopKamata, or at the claim's payment date, whichever
    ''' comes first. Example: with a start of 15 Nov, a stop of 30 Jun the next year, a later
    ''' payment date and a non-leap second year, it writes 15 Nov to 31 Dec as 47 days and 1 Jan to
    ''' 30 Jun as 181 days.
    ''' </summary>
    Public Sub SetTrazbinaKamataByStopa(ByVal datStartDate As Date, ByVal iRowINDEX As Integer, ByVal dKamata As Double, ByVal datStopKamata As Date, ByRef m_dtKamate As DataTable, ByRef oRowTraz As DataRow, Optional ByVal bOnSaldoTrenutni As Boolean = True)
        Try
            Dim datStart As Date
            Dim datEnd As Date

            ' A null payment date comes back as Nothing and converts to Date.MinValue, which is
            ' replaced just below.
            Dim datPlacanja As Date = GetValue(oRowTraz, "TRAZ_DATUM_PLACANJA")
            Dim dSaldo As Double

            ' Chooses the principal column; a null value converts to 0, which makes every amount
            ' 0.
            If bOnSaldoTrenutni Then
                dSaldo = GetValue(oRowTraz, "TRAZ_SALDO_TRENUTNI")
            Else
                dSaldo = GetValue(oRowTraz, "TRAZ_SALDO")
            End If

            ' With no payment date, interest runs up to the current moment, including its time of
            ' day.
            If datPlacanja.Equals(Date.MinValue) Then
                datPlacanja = Now
            End If

            datStart = datStartDate

            ' i is the calendar year of the current segment. Years after the payment date produce
            ' a negative span and end the method through the Exit Sub below.
            For i = CType(datStartDate.Year, Integer) To datStopKamata.Year
                Dim dateLast As Date = New Date(i, 12, 31)

                If datPlacanja < datStopKamata Then
                    If datPlacanja < dateLast Then
                        datEnd = datPlacanja
                    Else
                        datEnd = dateLast
                    End If
                Else
                    If datStopKamata < dateLast Then
                        datEnd = datStopKamata
                    Else
                        datEnd = dateLast
                    End If

                End If

                Dim timeSpan As TimeSpan = datEnd.Subtract(datStart)
                ' A span of zero still counts as one day, because the day count adds 1 to make
                ' both ends inclusive. A negative span means the payment date was already passed,
                ' so no later year of this period is written.
                If timeSpan.TotalDays >= 0 Then
                    Dim oRowKam As DataRow = m_dtKamate.Rows.Add(False)
                    oRowKam.Item("TRAZ_ID") = (GetValue(oRowTraz, "TRAZ_ID"))
                    oRowKam.Item("TRAZ_SIFRA_MAIN") = (GetValue(oRowTraz, "TRAZ_SIFRA_MAIN"))
                    oRowKam.Item("TRAZ_SIFRA") = (GetValue(oRowTraz, "TRAZ_SIFRA"))
                    oRowKam.Item("TRAZ_NAZIV") = (GetValue(oRowTraz, "TRAZ_NAZIV"))
                    oRowKam.Item("TRAZ_DATUM") = (oRowTraz("TRAZ_DATUM"))
                    oRowKam.Item("TRAZ_DATUM_VALUTA") = (GetValue(oRowTraz, "TRAZ_DATUM_VALUTA"))
                    oRowKam.Item("TRAZ_SALDO_TRENUTNI") = (GetValue(oRowTraz, "TRAZ_SALDO_TRENUTNI"))
                    ' The stored payment date is the one actually used for clipping, which is Now
                    ' when the claim row had none.
                    oRowKam.Item("TRAZ_DATUM_PLACANJA") = (datPlacanja)
                    oRowKam.Item("KAM_DATUM_OD") = (datStart)
                    oRowKam.Item("KAM_DATUM_DO") = (datEnd)
                    oRowKam.Item("KAM_STOPA") = (dKamata)
                    oRowKam.Item("KAM_STOPA_OBRACUNATA") = (0)
                    oRowKam.Item("KAM_DANA") = (timeSpan.Days + 1)
                    ' Passing the segment's year lets CalculateKamata pick the 366-day divisor
                    ' only for segments inside a leap year.
                    oRowKam.Item("KAM_IZNOS") = (CalculateKamata(dKamata, dSaldo, timeSpan.Days + 1, i))
                    ' The next year's segment starts the day after this one ends, so segments
                    ' neither overlap nor leave gaps.
                    datStart = datEnd.AddDays(1)
                Else
                    Exit Sub
                End If


            Next

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Moves a date forward: Saturday and Sunday go to the following Tuesday, and any other day
    ''' goes to the next day (so Friday gives Saturday). If the result is a holiday, the method runs
    ''' again with that result as input, for example a holiday Tuesday becomes Wednesday. Each step
    ''' moves at least one day, so the recursion ends at the first result that is not a holiday.
    ''' </summary>
    Public Function SetValutaDate(ByVal inDate As Date) As Date
        Dim datResult As Date = inDate
        Try
            If inDate.DayOfWeek = DayOfWeek.Saturday Then
                datResult = datResult.AddDays(3)
            ElseIf inDate.DayOfWeek = DayOfWeek.Sunday Then
                datResult = datResult.AddDays(2)
            Else
                datResult = datResult.AddDays(1)
            End If

            If IsHoliday(datResult) Then
                Return SetValutaDate(datResult)
            End If

            Return (datResult)
        Catch ex As Exception
        End Try
        Return (datResult)
    End Function

    ''' <summary>
    ''' Removes the time of day before asking the database, so any time on a holiday date matches. A
    ''' failed query is shown and reported as False, so SetValutaDate then treats the day as a
    ''' working day.
    ''' </summary>
    Public Function IsHoliday(ByVal imputDate As Date) As Boolean
        Dim bResult As Boolean = False
        Try
            Dim oDAL_DB As New cls_DAL_DB(G_ConString)
            imputDate = New Date(imputDate.Year, imputDate.Month, imputDate.Day)
            bResult = oDAL_DB.IsHoliday(imputDate)

            Return bResult
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Return bResult
    End Function

    ''' <summary>
    ''' The rate is a percentage per year. Dividing by 36600 instead of 36500 in a leap year spreads
    ''' the rate over 366 days. Example: rate 8, principal 1000 and 47 days in a non-leap year give
    ''' 376000 / 36500 = 10.3013, which rounds to 10.30.
    ''' </summary>
    Public Function CalculateKamata(ByVal dStopaZatezneKamate As Decimal, ByVal dGlavnica As Double, ByVal iBrojDana As Integer, ByVal iGodina As Integer) As Double
        Dim dResult As Double = 0.0
        Try
            'iznos kamate = ( stopa * glavnica * dani ) / 36500

            If DateTime.IsLeapYear(iGodina) Then
                dResult = CDbl(dStopaZatezneKamate) * dGlavnica * iBrojDana / 36600
            Else
                dResult = CDbl(dStopaZatezneKamate) * dGlavnica * iBrojDana / 36500
            End If

            ' Math.Round with a digit count rounds a midpoint to the even digit, so each segment
            ' is rounded on its own before GetKamataIznos adds them up.
            dResult = Math.Round(dResult, 2)

            Return dResult
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Return dResult
    End Function

    ''' <summary>
    ''' Any exception from the existence check is reported as False, the same as a missing
    ''' directory.
    ''' </summary>
    Public Function DirectoryExists(ByVal sPath As String) As Boolean
        Try

            If System.IO.Directory.Exists(sPath) Then
                Return (True)
            Else
                Return (False)
            End If
        Catch ex As Exception
            Return (False)
        End Try
    End Function

    ''' <summary>
    ''' Creates sDirectoryName only under an existing sPath, adding a trailing backslash when it is
    ''' missing; a missing parent gives code -2 without trying. Directory.CreateDirectory also
    ''' succeeds when the folder already exists.
    ''' </summary>
    Public Function CreateDirectory(ByVal sPath As String, ByVal sDirectoryName As String) As ResultStruct
        Dim stResult As New ResultStruct

        Try

            If System.IO.Directory.Exists(sPath) Then
                If sPath.EndsWith("\") = False Then
                    sPath = sPath & "\"
                End If

                System.IO.Directory.CreateDirectory(sPath & sDirectoryName)
                stResult.iCodeID = 1
            Else
                stResult.iCodeID = -2
            End If
        Catch ex As Exception
            stResult.iCodeID = -1
            stResult.sMessage = ex.Message
        End Try

        Return stResult
    End Function

    ''' <summary>
    ''' Creates the whole path, including any missing parent folders, and returns 1, or -1 with the
    ''' exception message.
    ''' </summary>
    Public Function CreateDirectory(ByVal sPath As String) As ResultStruct
        Dim stResult As New ResultStruct

        Try

            System.IO.Directory.CreateDirectory(sPath)
            stResult.iCodeID = 1

        Catch ex As Exception
            stResult.iCodeID = -1
            stResult.sMessage = ex.Message
        End Try

        Return stResult
    End Function

End Module
