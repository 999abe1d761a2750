' Builds a nested code list from a flat list of code and name rows. KPD_Fill_FULL_DATATABLE walks
' RAW_DATATABLE in order and, for each code, writes a row holding that code plus the codes and
' names of every level above it. KPD_Fill_REST_DATATABLE then copies each of those rows into one
' of six level tables, chosen by how deep its filled columns go. The constructor only creates
' empty tables, so RAW_DATATABLE must be assigned and the two fill methods called in that order
' before any lookup, and each fill appends, so a repeat call duplicates rows. The Get_ functions
' filter a level table by a parent code and return a copy, while one function searches the full
' table by its deepest code.
Option Explicit On

Imports System
Imports DRATATO

Public Class cls_KPD_SIFRARNIK

    ''' <summary>
    ''' Input list, read row by row. The caller must set it before KPD_Fill_FULL_DATATABLE runs, and
    ''' it is read through its KPD_SIFRA and KPD_NAME columns, with a possible header row whose code
    ''' cell reads "Šifra".
    ''' </summary>
    Public RAW_DATATABLE As DataTable
    Public RAW_DATAVIEW As DataView

    ''' <summary>
    ''' Holds one row per non-header raw row, in twelve string columns: a code and a name for each
    ''' of the six levels, deepest last.
    ''' </summary>
    Public FULL_DATATABLE As DataTable
    Public FULL_DATAVIEW As DataView
    ''' <summary>
    ''' The level tables below each hold the rows whose deepest filled level is that level, using
    ''' the leading columns of the full schema down to that level; the A table keeps only the top
    ''' pair.
    ''' </summary>
    Public var_A_DataTable As DataTable
    Public var_A_DataView As DataView
    Public var_00_DataTable As DataTable
    Public var_00_DataView As DataView

    Public var_00x0_DataTable As DataTable
    Public var_00x0_DataView As DataView

    Public var_00x00_DataTable As DataTable
    Public var_00x00_DataView As DataView

    Public var_00x00x0_DataTable As DataTable
    Public var_00x00x0_DataView As DataView

    Public var_00x00x00_DataTable As DataTable
    Public var_00x00x00_DataView As DataView

    ''' <summary>
    ''' Creates the seven empty tables. The Create_ functions return Object, so each result is cast
    ''' back. The views stay Nothing until the fill methods run.
    ''' </summary>
    Public Sub New()
        FULL_DATATABLE = CType(Create_DTable_FULL(), DataTable)

        var_A_DataTable = CType(Create_DTable_A(), DataTable)
        var_00_DataTable = CType(Create_DTable_00(), DataTable)
        var_00x0_DataTable = CType(Create_DTable_00_X_0(), DataTable)
        var_00x00_DataTable = CType(Create_DTable_00_X_00(), DataTable)
        var_00x00x0_DataTable = CType(Create_DTable_00_X_00_X_0(), DataTable)
        var_00x00x00_DataTable = CType(Create_DTable_00_X_00_X_00(), DataTable)

    End Sub

    ''' <summary>
    ''' Turns the flat, ordered raw list into rows that carry their full ancestry. Because each code
    ''' inherits whatever upper levels were last seen above it, the raw list must place every parent
    ''' before its children.
    ''' </summary>
    Public Sub KPD_Fill_FULL_DATATABLE()

        Dim tmp_KPD_SIFRA As String = ""
        Dim tmp_KPD_NAZIV As String = ""

        ' Running state: one code and name pair per level, declared outside the loop so values
        ' carry over from one row to the next.
        Dim APP_var_A_SIFRA As String = ""
        Dim APP_var_A_NAZIV As String = ""

        Dim APP_var_0_SIFRA As String = ""
        Dim APP_var_0_NAZIV As String = ""

        Dim APP_col_00x0_SIFRA As String = ""
        Dim APP_col_00x0_NAZIV As String = ""

        Dim APP_col_00x00_SIFRA As String = ""
        Dim APP_col_00x00_NAZIV As String = ""

        Dim APP_col_00x00x0_SIFRA As String = ""
        Dim APP_col_00x00x0_NAZIV As String = ""

        Dim APP_col_00x00x00_SIFRA As String = ""
        Dim APP_col_00x00x00_NAZIV As String = ""

        Dim _Kat_Col_1 As String
        Dim _Kat_Col_2 As String
        Dim _Kat_Col_3 As String

        For Each _row As DataRow In RAW_DATATABLE.Rows
            tmp_KPD_SIFRA = GetStringValue(_row, "KPD_SIFRA")
            tmp_KPD_NAZIV = GetStringValue(_row, "KPD_NAME")

            ' Every other row gets a full row, including one whose code fits none of the level
            ' rules below.
            If Not tmp_KPD_SIFRA = "Šifra" Then  ' preskoci header row

                ' The level is decided by the code's shape. Dotted codes are split into parts, and
                ' undotted ones are either numeric or not. For example, "01.1" splits into two
                ' parts with a one-character tail, so it is a 00x0 code.
                If tmp_KPD_SIFRA.Contains(".") Then

                    Dim _temp_array() As String = tmp_KPD_SIFRA.Split("."c)

                    ' Only two- and three-part codes change the state. A code with four or more
                    ' parts leaves every level as it was, so the row added for it repeats the
                    ' previous row's values.
                    If _temp_array.Length = 2 Then
                        _Kat_Col_1 = _temp_array(0)
                        _Kat_Col_2 = _temp_array(1)

                        ' Setting a level clears every deeper level, so a new parent never keeps
                        ' the children of the one before it. Tracing "01" then "01.1": after
                        ' "01.1", only levels A, 00 and 00x0 are filled.
                        If _Kat_Col_2.Length = 1 Then ' 10.x
                            APP_col_00x0_SIFRA = tmp_KPD_SIFRA
                            APP_col_00x0_NAZIV = tmp_KPD_NAZIV
                            APP_col_00x00_SIFRA = ""
                            APP_col_00x00_NAZIV = ""
                            APP_col_00x00x0_SIFRA = ""
                            APP_col_00x00x0_NAZIV = ""
                            APP_col_00x00x00_SIFRA = ""
                            APP_col_00x00x00_NAZIV = ""
                        Else
                            ' Any tail length other than one lands here. "01.11" after "01.1"
                            ' fills 00x00, keeps A, 00 and 00x0, and blanks the two deeper levels.
                            APP_col_00x00_SIFRA = tmp_KPD_SIFRA ' 10.xx
                            APP_col_00x00_NAZIV = tmp_KPD_NAZIV
                            APP_col_00x00x0_SIFRA = ""
                            APP_col_00x00x0_NAZIV = ""
                            APP_col_00x00x00_SIFRA = ""
                            APP_col_00x00x00_NAZIV = ""
                        End If
                    ElseIf _temp_array.Length = 3 Then
                        _Kat_Col_1 = _temp_array(0)
                        _Kat_Col_2 = _temp_array(1)
                        _Kat_Col_3 = _temp_array(2)

                        ' A three-part code with a one-character tail is the fifth level. Any
                        ' other tail length is treated as the deepest level, which has nothing
                        ' below it to clear. Successive deepest codes such as "01.11.11" and
                        ' "01.11.12" overwrite each other and share the same ancestors.
                        If _Kat_Col_3.Length = 1 Then
                            APP_col_00x00x0_SIFRA = tmp_KPD_SIFRA ' 10.xx.x
                            APP_col_00x00x0_NAZIV = tmp_KPD_NAZIV
                            APP_col_00x00x00_SIFRA = ""
                            APP_col_00x00x00_NAZIV = ""
                        Else
                            APP_col_00x00x00_SIFRA = tmp_KPD_SIFRA ' 10.xx.xx
                            APP_col_00x00x00_NAZIV = tmp_KPD_NAZIV
                        End If

                    End If

                Else
                    ' IsNumeric chooses between the two undotted levels. A code such as "01"
                    ' becomes level 00 and keeps the current top level, while a non-numeric code
                    ' starts a new top-level entry and clears all five lower levels.
                    If IsNumeric(tmp_KPD_SIFRA) Then
                        APP_var_0_SIFRA = tmp_KPD_SIFRA
                        APP_var_0_NAZIV = tmp_KPD_NAZIV
                        APP_col_00x0_SIFRA = ""
                        APP_col_00x0_NAZIV = ""
                        APP_col_00x00_SIFRA = ""
                        APP_col_00x00_NAZIV = ""
                        APP_col_00x00x0_SIFRA = ""
                        APP_col_00x00x0_NAZIV = ""
                        APP_col_00x00x00_SIFRA = ""
                        APP_col_00x00x00_NAZIV = ""
                    Else
                        APP_var_A_SIFRA = tmp_KPD_SIFRA
                        APP_var_A_NAZIV = tmp_KPD_NAZIV
                        APP_var_0_SIFRA = ""
                        APP_var_0_NAZIV = ""
                        APP_col_00x0_SIFRA = ""
                        APP_col_00x0_NAZIV = ""
                        APP_col_00x00_SIFRA = ""
                        APP_col_00x00_NAZIV = ""
                        APP_col_00x00x0_SIFRA = ""
                        APP_col_00x00x0_NAZIV = ""
                        APP_col_00x00x00_SIFRA = ""
                        APP_col_00x00x00_NAZIV = ""
                    End If
                End If

                ' The column order matches Create_DTable_FULL, because Rows.Add fills cells by
                ' position. KPD_Fill_REST_DATATABLE reads these values back through the matching
                ' DB-to-app helper.
                FULL_DATATABLE.Rows.Add(mod_convert_data.mod_convert_data_APP_To_DB_Get_TEXT(APP_var_A_SIFRA),
                        mod_convert_data.mod_convert_data_APP_To_DB_Get_TEXT(APP_var_A_NAZIV),
                        mod_convert_data.mod_convert_data_APP_To_DB_Get_TEXT(APP_var_0_SIFRA),
                        mod_convert_data.mod_convert_data_APP_To_DB_Get_TEXT(APP_var_0_NAZIV),
                        mod_convert_data.mod_convert_data_APP_To_DB_Get_TEXT(APP_col_00x0_SIFRA),
                        mod_convert_data.mod_convert_data_APP_To_DB_Get_TEXT(APP_col_00x0_NAZIV),
                        mod_convert_data.mod_convert_data_APP_To_DB_Get_TEXT(APP_col_00x00_SIFRA),
                        mod_convert_data.mod_convert_data_APP_To_DB_Get_TEXT(APP_col_00x00_NAZIV),
                        mod_convert_data.mod_convert_data_APP_To_DB_Get_TEXT(APP_col_00x00x0_SIFRA),
                        mod_convert_data.mod_convert_data_APP_To_DB_Get_TEXT(APP_col_00x00x0_NAZIV),
                        mod_convert_data.mod_convert_data_APP_To_DB_Get_TEXT(APP_col_00x00x00_SIFRA),
                        mod_convert_data.mod_convert_data_APP_To_DB_Get_TEXT(APP_col_00x00x00_NAZIV))

            End If

        Next

        ' The view is assigned only after the loop, so FULL_DATAVIEW is Nothing until this method
        ' has run.
        FULL_DATAVIEW = FULL_DATATABLE.DefaultView

    End Sub

    ''' <summary>
    ''' Copies each full row into at most one level table. The table is picked by the deepest level
    ''' whose code and name are both non-empty, with every level above it filled and every level
    ''' below it blank. This method must run after KPD_Fill_FULL_DATATABLE, since it reads
    ''' FULL_DATATABLE.
    ''' </summary>
    Public Sub KPD_Fill_REST_DATATABLE()

        Dim A_SIFRA As String = ""
        Dim A_NAZIV As String = ""
        Dim _00_SIFRA As String = ""
        Dim _00_NAZIV As String = ""
        Dim _00x0_SIFRA As String = ""
        Dim _00x0_NAZIV As String = ""
        Dim _00x00_SIFRA As String = ""
        Dim _00x00_NAZIV As String = ""
        Dim _00x00x0_SIFRA As String = ""
        Dim _00x00x0_NAZIV As String = ""
        Dim _00x00x00_SIFRA As String = ""
        Dim _00x00x00_NAZIV As String = ""

        Dim _row As DataRow

        For Each _row In FULL_DATATABLE.Rows
            A_SIFRA = mod_convert_data.mod_convert_data_DB_To_APP_Get_TEXT(_row("A_SIFRA"))
            A_NAZIV = mod_convert_data.mod_convert_data_DB_To_APP_Get_TEXT(_row("A_NAZIV"))
            _00_SIFRA = mod_convert_data.mod_convert_data_DB_To_APP_Get_TEXT(_row("col_00_SIFRA"))
            _00_NAZIV = mod_convert_data.mod_convert_data_DB_To_APP_Get_TEXT(_row("col_00_NAZIV"))
            _00x0_SIFRA = mod_convert_data.mod_convert_data_DB_To_APP_Get_TEXT(_row("col_00x0_SIFRA"))
            _00x0_NAZIV = mod_convert_data.mod_convert_data_DB_To_APP_Get_TEXT(_row("col_00x0_NAZIV"))
            _00x00_SIFRA = mod_convert_data.mod_convert_data_DB_To_APP_Get_TEXT(_row("col_00x00_SIFRA"))
            _00x00_NAZIV = mod_convert_data.mod_convert_data_DB_To_APP_Get_TEXT(_row("col_00x00_NAZIV"))
            _00x00x0_SIFRA = mod_convert_data.mod_convert_data_DB_To_APP_Get_TEXT(_row("col_00x00x0_SIFRA"))
            _00x00x0_NAZIV = mod_convert_data.mod_convert_data_DB_To_APP_Get_TEXT(_row("col_00x00x0_NAZIV"))
            _00x00x00_SIFRA = mod_convert_data.mod_convert_data_DB_To_APP_Get_TEXT(_row("col_00x00x00_SIFRA"))
            _00x00x00_NAZIV = mod_convert_data.mod_convert_data_DB_To_APP_Get_TEXT(_row("col_00x00x00_NAZIV"))

            ' The branches run from deepest to shallowest, and each needs all ancestors filled. A
            ' row with a deepest code but a blank 00x00x0 pair matches no branch and is left out
            ' of every level table; this happens when a deepest code follows a 00x00 code
            ' directly. A row with a blank top level is also left out, as when numeric codes come
            ' before any non-numeric one. VB's And evaluates every operand here.
            If Not _00x00x00_SIFRA = "" And
                Not _00x00x00_NAZIV = "" And
                Not _00x00_SIFRA = "" And
                Not _00x00_NAZIV = "" And
                Not _00x0_SIFRA = "" And
                Not _00x0_NAZIV = "" And
                Not _00x00x0_SIFRA = "" And
                Not _00x00x0_NAZIV = "" And
                Not _00_SIFRA = "" And
                Not _00_NAZIV = "" And
                Not A_SIFRA = "" And
                Not A_NAZIV = "" Then

                ' Passes all twelve values in full-schema order. Each shallower table below
                ' receives only the leading pairs that its columns allow.
                var_00x00x00_DataTable.Rows.Add(mod_convert_data.mod_convert_data_APP_To_DB_Get_TEXT(A_SIFRA),
                                                mod_convert_data.mod_convert_data_APP_To_DB_Get_TEXT(A_NAZIV),
                                                mod_convert_data.mod_convert_data_APP_To_DB_Get_TEXT(_00_SIFRA),
                                                mod_convert_data.mod_convert_data_APP_To_DB_Get_TEXT(_00_NAZIV),
                                                mod_convert_data.mod_convert_data_APP_To_DB_Get_TEXT(_00x0_SIFRA),
                                                mod_convert_data.mod_convert_data_APP_To_DB_Get_TEXT(_00x0_NAZIV),
                                                mod_convert_data.mod_convert_data_APP_To_DB_Get_TEXT(_00x00_SIFRA),
                                                mod_convert_data.mod_convert_data_APP_To_DB_Get_TEXT(_00x00_NAZIV),
                                                mod_convert_data.mod_convert_data_APP_To_DB_Get_TEXT(_00x00x0_SIFRA),
                                                mod_convert_data.mod_convert_data_APP_To_DB_Get_TEXT(_00x00x0_NAZIV),
                                                mod_convert_data.mod_convert_data_APP_To_DB_Get_TEXT(_00x00x00_SIFRA),
                                                mod_convert_data.mod_convert_data_APP_To_DB_Get_TEXT(_00x00x00_NAZIV))

            ElseIf Not _00x00x0_SIFRA = "" And
                Not _00x00x0_NAZIV = "" And
                Not _00x00_SIFRA = "" And
                Not _00x00_NAZIV = "" And
                Not _00x0_SIFRA = "" And
                Not _00x0_NAZIV = "" And
                Not _00_SIFRA = "" And
                Not _00_NAZIV = "" And
                _00x00x00_SIFRA = "" And
                _00x00x00_NAZIV = "" And
                Not A_SIFRA = "" And
                Not A_NAZIV = "" Then

                var_00x00x0_DataTable.Rows.Add(mod_convert_data.mod_convert_data_APP_To_DB_Get_TEXT(A_SIFRA),
                                               mod_convert_data.mod_convert_data_APP_To_DB_Get_TEXT(A_NAZIV),
                                                mod_convert_data.mod_convert_data_APP_To_DB_Get_TEXT(_00_SIFRA),
                                                mod_convert_data.mod_convert_data_APP_To_DB_Get_TEXT(_00_NAZIV),
                                                mod_convert_data.mod_convert_data_APP_To_DB_Get_TEXT(_00x0_SIFRA),
                                                mod_convert_data.mod_convert_data_APP_To_DB_Get_TEXT(_00x0_NAZIV),
                                                mod_convert_data.mod_convert_data_APP_To_DB_Get_TEXT(_00x00_SIFRA),
                                                mod_convert_data.mod_convert_data_APP_To_DB_Get_TEXT(_00x00_NAZIV),
                                                mod_convert_data.mod_convert_data_APP_To_DB_Get_TEXT(_00x00x0_SIFRA),
                                                mod_convert_data.mod_convert_data_APP_To_DB_Get_TEXT(_00x00x0_NAZIV))

            ElseIf Not _00x00_SIFRA = "" And
                Not _00x00_NAZIV = "" And
                Not _00x0_SIFRA = "" And
                Not _00x0_NAZIV = "" And
                Not _00_SIFRA = "" And
                Not _00_NAZIV = "" And
                Not A_SIFRA = "" And
                Not A_NAZIV = "" And
                _00x00x0_SIFRA = "" And
                _00x00x0_NAZIV = "" And
                _00x00x00_SIFRA = "" And
                _00x00x00_NAZIV = "" Then

                var_00x00_DataTable.Rows.Add(mod_convert_data.mod_convert_data_APP_To_DB_Get_TEXT(A_SIFRA),
                                             mod_convert_data.mod_convert_data_APP_To_DB_Get_TEXT(A_NAZIV),
                                             mod_convert_data.mod_convert_data_APP_To_DB_Get_TEXT(_00_SIFRA),
                                             mod_convert_data.mod_convert_data_APP_To_DB_Get_TEXT(_00_NAZIV),
                                             mod_convert_data.mod_convert_data_APP_To_DB_Get_TEXT(_00x0_SIFRA),
                                             mod_convert_data.mod_convert_data_APP_To_DB_Get_TEXT(_00x0_NAZIV),
                                             mod_convert_data.mod_convert_data_APP_To_DB_Get_TEXT(_00x00_SIFRA),
                                             mod_convert_data.mod_convert_data_APP_To_DB_Get_TEXT(_00x00_NAZIV))

            ElseIf Not _00x0_SIFRA = "" And
                Not _00x0_NAZIV = "" And
                Not _00_SIFRA = "" And
                Not _00_NAZIV = "" And
                Not A_SIFRA = "" And
                Not A_NAZIV = "" And
                _00x00_SIFRA = "" And
                _00x00_NAZIV = "" And
                _00x00x0_SIFRA = "" And
                _00x00x0_NAZIV = "" And
                _00x00x00_SIFRA = "" And
                _00x00x00_NAZIV = "" Then

                var_00x0_DataTable.Rows.Add(mod_convert_data.mod_convert_data_APP_To_DB_Get_TEXT(A_SIFRA),
                                            mod_convert_data.mod_convert_data_APP_To_DB_Get_TEXT(A_NAZIV),
                                            mod_convert_data.mod_convert_data_APP_To_DB_Get_TEXT(_00_SIFRA),
                                            mod_convert_data.mod_convert_data_APP_To_DB_Get_TEXT(_00_NAZIV),
                                            mod_convert_data.mod_convert_data_APP_To_DB_Get_TEXT(_00x0_SIFRA),
                                            mod_convert_data.mod_convert_data_APP_To_DB_Get_TEXT(_00x0_NAZIV))

            ElseIf Not _00_SIFRA = "" And
                Not _00_NAZIV = "" And
                _00x0_SIFRA = "" And
                _00x0_NAZIV = "" And
                _00x00_SIFRA = "" And
                _00x00_NAZIV = "" And
                _00x00x0_SIFRA = "" And
                _00x00x0_NAZIV = "" And
                _00x00x00_SIFRA = "" And
                _00x00x00_NAZIV = "" And
                Not A_SIFRA = "" And
                Not A_NAZIV = "" Then

                var_00_DataTable.Rows.Add(mod_convert_data.mod_convert_data_APP_To_DB_Get_TEXT(A_SIFRA),
                                          mod_convert_data.mod_convert_data_APP_To_DB_Get_TEXT(A_NAZIV),
                                         mod_convert_data.mod_convert_data_APP_To_DB_Get_TEXT(_00_SIFRA),
                                         mod_convert_data.mod_convert_data_APP_To_DB_Get_TEXT(_00_NAZIV))

            ElseIf Not A_SIFRA = "" And
                Not A_NAZIV = "" And
                _00_SIFRA = "" And
                _00_NAZIV = "" And
                _00x0_SIFRA = "" And
                _00x0_NAZIV = "" And
                _00x00_SIFRA = "" And
                _00x00_NAZIV = "" And
                _00x00x0_SIFRA = "" And
                _00x00x0_NAZIV = "" And
                _00x00x00_SIFRA = "" And
                _00x00x00_NAZIV = "" Then

                var_A_DataTable.Rows.Add(mod_convert_data.mod_convert_data_APP_To_DB_Get_TEXT(A_SIFRA),
                                         mod_convert_data.mod_convert_data_APP_To_DB_Get_TEXT(A_NAZIV))
            End If

        Next

        ' DefaultView returns the same view object for a table each time, so any filter or sort
        ' already set on it stays in effect after a second fill.
        var_A_DataView = var_A_DataTable.DefaultView
        var_00_DataView = var_00_DataTable.DefaultView
        var_00x0_DataView = var_00x0_DataTable.DefaultView
        var_00x00_DataView = var_00x00_DataTable.DefaultView
        var_00x00x0_DataView = var_00x00x0_DataTable.DefaultView
        var_00x00x00_DataView = var_00x00x00_DataTable.DefaultView

    End Sub

    ''' <summary>
    ''' This column order is what the positional Rows.Add calls in both fill methods rely on. The
    ''' function has no declared return type, so callers receive Object.
    ''' </summary>
    Public Function Create_DTable_FULL()

        Dim dt As New DataTable

        dt.Columns.Add("A_SIFRA", Type.GetType("System.String"))
        dt.Columns.Add("A_NAZIV", Type.GetType("System.String"))
        dt.Columns.Add("col_00_SIFRA", Type.GetType("System.String"))
        dt.Columns.Add("col_00_NAZIV", Type.GetType("System.String"))
        dt.Columns.Add("col_00x0_SIFRA", Type.GetType("System.String"))
        dt.Columns.Add("col_00x0_NAZIV", Type.GetType("System.String"))
        dt.Columns.Add("col_00x00_SIFRA", Type.GetType("System.String"))
        dt.Columns.Add("col_00x00_NAZIV", Type.GetType("System.String"))
        dt.Columns.Add("col_00x00x0_SIFRA", Type.GetType("System.String"))
        dt.Columns.Add("col_00x00x0_NAZIV", Type.GetType("System.String"))
        dt.Columns.Add("col_00x00x00_SIFRA", Type.GetType("System.String"))
        dt.Columns.Add("col_00x00x00_NAZIV", Type.GetType("System.String"))

        Return dt

    End Function

    ''' <summary>
    ''' Each level schema repeats the leading pairs of the full schema down to its own level. This
    ''' lets the REST method pass the same leading values to every table by position.
    ''' </summary>
    Public Function Create_DTable_A()

        Dim dt As New DataTable

        dt.Columns.Add("A_SIFRA", Type.GetType("System.String"))
        dt.Columns.Add("A_NAZIV", Type.GetType("System.String"))

        Return dt

    End Function

    Public Function Create_DTable_00()

        Dim dt As New DataTable

        dt.Columns.Add("A_SIFRA", Type.GetType("System.String"))
        dt.Columns.Add("A_NAZIV", Type.GetType("System.String"))
        dt.Columns.Add("col_00_SIFRA", Type.GetType("System.String"))
        dt.Columns.Add("col_00_NAZIV", Type.GetType("System.String"))

        Return dt

    End Function

    Public Function Create_DTable_00_X_0()

        Dim dt As New DataTable

        dt.Columns.Add("A_SIFRA", Type.GetType("System.String"))
        dt.Columns.Add("A_NAZIV", Type.GetType("System.String"))
        dt.Columns.Add("col_00_SIFRA", Type.GetType("System.String"))
        dt.Columns.Add("col_00_NAZIV", Type.GetType("System.String"))
        dt.Columns.Add("col_00x0_SIFRA", Type.GetType("System.String"))
        dt.Columns.Add("col_00x0_NAZIV", Type.GetType("System.String"))

        Return dt

    End Function

    Public Function Create_DTable_00_X_00()

        Dim dt As New DataTable

        dt.Columns.Add("A_SIFRA", Type.GetType("System.String"))
        dt.Columns.Add("A_NAZIV", Type.GetType("System.String"))
        dt.Columns.Add("col_00_SIFRA", Type.GetType("System.String"))
        dt.Columns.Add("col_00_NAZIV", Type.GetType("System.String"))
        dt.Columns.Add("col_00x0_SIFRA", Type.GetType("System.String"))
        dt.Columns.Add("col_00x0_NAZIV", Type.GetType("System.String"))
        dt.Columns.Add("col_00x00_SIFRA", Type.GetType("System.String"))
        dt.Columns.Add("col_00x00_NAZIV", Type.GetType("System.String"))

        Return dt

    End Function

    Public Function Create_DTable_00_X_00_X_0()

        Dim dt As New DataTable

        dt.Columns.Add("A_SIFRA", Type.GetType("System.String"))
        dt.Columns.Add("A_NAZIV", Type.GetType("System.String"))
        dt.Columns.Add("col_00_SIFRA", Type.GetType("System.String"))
        dt.Columns.Add("col_00_NAZIV", Type.GetType("System.String"))
        dt.Columns.Add("col_00x0_SIFRA", Type.GetType("System.String"))
        dt.Columns.Add("col_00x0_NAZIV", Type.GetType("System.String"))
        dt.Columns.Add("col_00x00_SIFRA", Type.GetType("System.String"))
        dt.Columns.Add("col_00x00_NAZIV", Type.GetType("System.String"))
        dt.Columns.Add("col_00x00x0_SIFRA", Type.GetType("System.String"))
        dt.Columns.Add("col_00x00x0_NAZIV", Type.GetType("System.String"))

        Return dt

    End Function

    Public Function Create_DTable_00_X_00_X_00()

        Dim dt As New DataTable

        dt.Columns.Add("A_SIFRA", Type.GetType("System.String"))
        dt.Columns.Add("A_NAZIV", Type.GetType("System.String"))
        dt.Columns.Add("col_00_SIFRA", Type.GetType("System.String"))
        dt.Columns.Add("col_00_NAZIV", Type.GetType("System.String"))
        dt.Columns.Add("col_00x0_SIFRA", Type.GetType("System.String"))
        dt.Columns.Add("col_00x0_NAZIV", Type.GetType("System.String"))
        dt.Columns.Add("col_00x00_SIFRA", Type.GetType("System.String"))
        dt.Columns.Add("col_00x00_NAZIV", Type.GetType("System.String"))
        dt.Columns.Add("col_00x00x0_SIFRA", Type.GetType("System.String"))
        dt.Columns.Add("col_00x00x0_NAZIV", Type.GetType("System.String"))
        dt.Columns.Add("col_00x00x00_SIFRA", Type.GetType("System.String"))
        dt.Columns.Add("col_00x00x00_NAZIV", Type.GetType("System.String"))

        Return dt

    End Function

    ''' <summary>
    ''' Returns the level-00 entries under one top-level code. Clone copies only the schema and
    ''' ImportRow copies each matching row in, so the caller can change the result without touching
    ''' var_00_DataTable. The cell is compared as Object against the string, and an unknown code
    ''' gives an empty table that has the same columns.
    ''' </summary>
    Public Function Get_Kategorije_Datatable_00_BySifra(ByVal in_sifra As String) As DataTable

        Dim result_dt As DataTable = Me.var_00_DataTable.Clone

        For Each in_dr As DataRow In Me.var_00_DataTable.Rows
            If in_dr.Item("A_SIFRA") = in_sifra Then
                result_dt.ImportRow(in_dr)
            End If
        Next

        Return result_dt

    End Function

    ''' <summary>
    ''' Same pattern one level down: for in_sifra "01", it returns the 00x0 rows whose level-00 code
    ''' is "01", such as "01.1".
    ''' </summary>
    Public Function Get_Kategorije_Datatable_00x0_BySifra(ByVal in_sifra As String) As DataTable

        Dim result_dt As DataTable = Me.var_00x0_DataTable.Clone

        For Each in_dr As DataRow In Me.var_00x0_DataTable.Rows
            If in_dr.Item("col_00_SIFRA") = in_sifra Then
                result_dt.ImportRow(in_dr)
            End If
        Next

        Return result_dt

    End Function

    ''' <summary>
    ''' Returns the 00x00 rows under one 00x0 code, for example the rows for "01.11" and "01.12"
    ''' under "01.1".
    ''' </summary>
    Public Function Get_Kategorije_Datatable_00x00_BySifra(ByVal in_sifra As String) As DataTable

        Dim result_dt As DataTable = Me.var_00x00_DataTable.Clone

        For Each in_dr As DataRow In Me.var_00x00_DataTable.Rows
            If in_dr.Item("col_00x0_SIFRA") = in_sifra Then
                result_dt.ImportRow(in_dr)
            End If
        Next

        Return result_dt

    End Function

    ''' <summary>
    ''' Returns the fifth-level rows under one 00x00 code, matched through col_00x00_SIFRA.
    ''' </summary>
    Public Function Get_Kategorije_Datatable_00x00x0_BySifra(ByVal in_sifra As String) As DataTable

        Dim result_dt As DataTable = Me.var_00x00x0_DataTable.Clone

        For Each in_dr As DataRow In Me.var_00x00x0_DataTable.Rows
            If in_dr.Item("col_00x00_SIFRA") = in_sifra Then
                result_dt.ImportRow(in_dr)
            End If
        Next

        Return result_dt

    End Function

    ''' <summary>
    ''' The Get_Sifrarnik_ functions all search only the deepest table, each filtering by one
    ''' ancestor column. They return deepest-level rows under that ancestor, so codes whose deepest
    ''' filled level is shallower never appear in their results.
    ''' </summary>
    Public Function Get_Sifrarnik_Datatable_BySifra_A(ByVal in_sifra As String) As DataTable

        Dim result_dt As DataTable = Me.var_00x00x00_DataTable.Clone

        For Each in_dr As DataRow In Me.var_00x00x00_DataTable.Rows
            If in_dr.Item("A_SIFRA") = in_sifra Then
                result_dt.ImportRow(in_dr)
            End If
        Next

        Return result_dt

    End Function

    ''' <summary>
    ''' Has no declared return type, so the DataTable comes back as Object and callers must cast it,
    ''' as with the three functions that follow.
    ''' </summary>
    Public Function Get_Sifrarnik_Datatable_BySifra_00(ByVal in_sifra As String)

        Dim result_dt As DataTable = Me.var_00x00x00_DataTable.Clone

        For Each in_dr As DataRow In Me.var_00x00x00_DataTable.Rows
            If in_dr.Item("col_00_SIFRA") = in_sifra Then
                result_dt.ImportRow(in_dr)
            End If
        Next

        Return result_dt

    End Function

    ''' <summary>
    ''' Gives every deepest-level row under one 00x0 code, across all of its 00x00 and fifth-level
    ''' children.
    ''' </summary>
    Public Function Get_Sifrarnik_Datatable_BySifra_00x0(ByVal in_sifra As String)

        Dim result_dt As DataTable = Me.var_00x00x00_DataTable.Clone

        For Each in_dr As DataRow In Me.var_00x00x00_DataTable.Rows
            If in_dr.Item("col_00x0_SIFRA") = in_sifra Then
                result_dt.ImportRow(in_dr)
            End If
        Next

        Return result_dt

    End Function

    ''' <summary>
    ''' Gives the deepest-level rows under one 00x00 code.
    ''' </summary>
    Public Function Get_Sifrarnik_Datatable_BySifra_00x00(ByVal in_sifra As String)

        Dim result_dt As DataTable = Me.var_00x00x00_DataTable.Clone

        For Each in_dr As DataRow In Me.var_00x00x00_DataTable.Rows
            If in_dr.Item("col_00x00_SIFRA") = in_sifra Then
                result_dt.ImportRow(in_dr)
            End If
        Next

        Return result_dt

    End Function

    ''' <summary>
    ''' Gives the deepest-level rows under one fifth-level code, for example every "01.11.1x" entry
    ''' under "01.11.1".
    ''' </summary>
    Public Function Get_Sifrarnik_Datatable_BySifra_00x00x0(ByVal in_sifra As String)

        Dim result_dt As DataTable = Me.var_00x00x00_DataTable.Clone

        For Each in_dr As DataRow In Me.var_00x00x00_DataTable.Rows
            If in_dr.Item("col_00x00x0_SIFRA") = in_sifra Then
                result_dt.ImportRow(in_dr)
            End If
        Next

        Return result_dt

    End Function

    ''' <summary>
    ''' Searches the full table row by row for the first row whose deepest code equals in_sifra, and
    ''' returns that live row rather than a copy, so edits to it change FULL_DATATABLE. A code at a
    ''' shallower level sits in another column and is not found, and a miss returns Nothing.
    ''' </summary>
    Public Function Get_Row_FullDatatable_By_KPD_SIFRA(ByVal in_sifra As String) As DataRow

        Dim result_dr As DataRow = Nothing
        Dim KPD_SIFRA As String


        For Each in_dr As DataRow In Me.FULL_DATATABLE.Rows

            ' The cell is converted back to app text before the comparison, in the same way
            ' KPD_Fill_REST_DATATABLE reads its values.
            KPD_SIFRA = mod_convert_data.mod_convert_data_DB_To_APP_Get_TEXT(in_dr("col_00x00x00_SIFRA"))

            If KPD_SIFRA = in_sifra Then
                result_dr = in_dr
                Exit For
            End If

        Next

        Return result_dr

    End Function

End Class
