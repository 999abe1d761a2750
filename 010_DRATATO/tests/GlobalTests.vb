''' <summary>
''' Checks the project's shared helpers without a database: reading row values, turning parameter
''' values into DBNull, rewording server errors, looking up captions and formatting dates. Row
''' builds a one-cell DataRow so that GetValue can be fed any value, DBNull included.
''' </summary>
Public Class GlobalTests

    Private Shared Function Row(ByVal value As Object) As DataRow
        Dim dt As New DataTable
        dt.Columns.Add("VAL", GetType(Object))
        dt.Rows.Add(value)
        Return dt.Rows(0)
    End Function

    ' Rows read from procedures: DBNull and a misspelt column give Nothing / "" rather than an exception.
    <Fact>
    Public Sub GetValueTurnsDBNullAndMissingColumnsIntoNothing()
        Assert.Equal(42, mod_Global.GetValue(Row(42), "VAL"))
        Assert.Null(mod_Global.GetValue(Row(DBNull.Value), "VAL"))
        Assert.Null(mod_Global.GetValue(Row(42), "NO_SUCH_COLUMN"))
        Assert.Equal("", mod_Global.GetStringValue(Row(DBNull.Value), "VAL"))
        Assert.Equal("", mod_Global.GetStringValue(DBNull.Value))
        ' Callers convert the result themselves: Nothing becomes 0 for an Integer.
        Dim i As Integer = mod_Global.GetValue(Row(DBNull.Value), "VAL")
        Assert.Equal(0, i)
    End Sub

    ' Parameter values: an unset or unreadable id, text, date or guid is sent as NULL.
    <Fact>
    Public Sub CheckSendsUnsetAndBadValuesAsDBNull()
        ' CheckInteger sends 0 as NULL and parses numeric text to a Long (12L). Other values, such
        ' as 7 or False, pass through unchanged.
        Assert.Equal(DBNull.Value, mod_Global.CheckInteger(0))
        Assert.Equal(DBNull.Value, mod_Global.CheckInteger(DBNull.Value))
        Assert.Equal(DBNull.Value, mod_Global.CheckInteger("12a"))
        Assert.Equal(12L, mod_Global.CheckInteger("12"))
        Assert.Equal(7, mod_Global.CheckInteger(7))
        Assert.Equal(False, mod_Global.CheckInteger(False))
        ' Text of only spaces counts as unset.
        Assert.Equal(DBNull.Value, mod_Global.CheckString("   "))
        Assert.Equal("Zagreb", mod_Global.CheckString("Zagreb"))
        Assert.Equal(DBNull.Value, mod_Global.CheckDate(Date.MinValue))
        Assert.Equal(DBNull.Value, mod_Global.CheckDate("nije datum"))
        Assert.Equal(New Date(2024, 3, 5), mod_Global.CheckDate(New Date(2024, 3, 5)))
        Assert.Equal(DBNull.Value, mod_Global.CheckGUID(Guid.Empty))
        Assert.Equal(DBNull.Value, mod_Global.CheckGUID("x"))
        Dim g As Guid = Guid.NewGuid()
        ' Guid text is parsed, so the string form of a guid comes back as the Guid itself.
        Assert.Equal(g, mod_Global.CheckGUID(g.ToString()))
    End Sub

    ' Messages from the server: a known constraint gets its text, any other FK its name.
    <Fact>
    Public Sub ErrorMessagesNameTheBrokenConstraint()
        Assert.Equal("Već postoji firma s istim imenom!", Mod_Main.GetErrorMessage("Violation of UNIQUE KEY constraint 'UC_COMPANY_NAME'."))
        ' For a REFERENCE constraint, the name between the double quotes is placed into the fixed
        ' message.
        Assert.Equal("Akcija NIJE moguća zbog narušavanja konzistentnosti baze (FK_X_Y) !",
                     Mod_Main.GetErrorMessage("The DELETE statement conflicted with the REFERENCE constraint ""FK_X_Y"". The conflict occurred"))
        ' Text that matches no known pattern comes back unchanged.
        Assert.Equal("other", Mod_Main.GetErrorMessage("other"))
    End Sub

    ' Captions come from the language table when it has the key, otherwise the default text stays.
    <Fact>
    Public Sub SetControlStaticPrefersTheLanguageTable()
        Dim old As Hashtable = mod_Global.G_HASH_LANGUAGE
        Try
            ' BASE_EMPTY maps to an empty string, which does not replace the default. BASE_ERROR
            ' is absent, so SetControlStaticText leaves its argument as it was.
            mod_Global.G_HASH_LANGUAGE = New Hashtable From {{"BASE_USER", "Djelatnik"}, {"BASE_EMPTY", ""}}
            Assert.Equal("Djelatnik", mod_Language.SetControlStatic("Korisnik", "BASE_USER", True))
            Assert.Equal("Prazno", mod_Language.SetControlStatic("Prazno", "BASE_EMPTY"))
            Dim s As Object = "Greška"
            mod_Language.SetControlStaticText(s, "BASE_ERROR")
            Assert.Equal("Greška", s)
        Finally
            ' The language table is global, so the original is put back even when an assertion
            ' fails.
            mod_Global.G_HASH_LANGUAGE = old
        End Try
    End Sub

    <Fact>
    Public Sub DatesPrintEmptyForUnsetAndSpanTheWholeDay()
        Assert.Equal("", Mod_Main.DateToString(Date.MinValue))
        ' With True, the day.month.year. date is followed by the time in hours and minutes, and
        ' the seconds are dropped.
        Assert.Equal("05.03.2024. 14:07", Mod_Main.DateToString(New Date(2024, 3, 5, 14, 7, 31), True))
        ' DateToMaxHour keeps the day and sets the time to 23:59:59, its last second.
        Assert.Equal(New Date(2024, 3, 5, 23, 59, 59), Mod_Main.DateToMaxHour(New Date(2024, 3, 5, 14, 7, 31)))
        ' With False, the ISO string carries midnight instead of the value's own time.
        Assert.Equal("2024-03-05T00:00:00", Mod_Main.Date_to_ISO_8601_string(New Date(2024, 3, 5, 14, 7, 31), False))
    End Sub

End Class
