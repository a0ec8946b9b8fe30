' The common layer's rules that the jobs rest on: INI access in both callers' forms, SQL values on MySQL, M_OPTION.
Public Class CommonTests
    <Test> Public Sub IniReadAndWriteInBothForms()
        TestEnv.Start()
        ' PMSC.ini form: the third argument is the default.
        Check.AreEqual("admax_db", GetINIValue("DB", "SYSDB", "x"), "PMSC.ini value")
        Check.AreEqual("dflt", GetINIValue("DB", "NOKEY", "dflt"), "PMSC.ini default")
        SetINIValue("CONTROL", "DATEFORMAT", "3")
        SetINIValue("CONTROL", "NEWKEY", "n")
        Check.AreEqual("3", GetINIValue("CONTROL", "DATEFORMAT", "1"), "value replaced")
        Check.AreEqual("n", GetINIValue("CONTROL", "NEWKEY", ""), "key added to its section")
        ' The [PATH] value must still read back after two writes into [CONTROL], one of which adds
        ' a new key.
        Check.AreEqual("/tmp/dorlelio/exp", GetINIValue("PATH", "EXP", ""), "later section intact")
        ' File form (001 and the import code): "ERROR" for a missing key or file; Windows separators.
        Dim dir As String = Path.Combine(Path.GetTempPath(), "ini-" & Guid.NewGuid().ToString("N").Substring(0, 8))
        ' The path is built with a backslash while the append below uses Path.Combine, so both
        ' must reach the same file; nothing here creates the folder, so the first SetINIValue on f
        ' has to.
        Dim f As String = dir & "\other.ini"
        Check.AreEqual("ERROR", GetINIValue("A", "K", f), "no file")
        SetINIValue("A", "K", "1", f)
        SetINIValue("B", "K", "4", f)
        SetINIValue("A", "K2", "2", f)
        SetINIValue("A", "K", "3", f)
        ' This line is appended after [B], the last section written, so Q belongs to [B]; the
        ' spaces around = and the quotes test trimming and quote removal.
        File.AppendAllText(Path.Combine(dir, "other.ini"), "Q = ""a b""" & vbCrLf)
        Check.AreEqual("3", GetINIValue("a", "k", f), "replaced, names without case")
        Check.AreEqual("2", GetINIValue("A", "K2", f), "added within [A]")
        Check.AreEqual("4", GetINIValue("B", "K", f), "other section")
        Check.AreEqual("a b", GetINIValue("B", "Q", f), "quotes dropped")
        Check.AreEqual("ERROR", GetINIValue("A", "Q", f), "missing key")
        ' Six lines are expected: [A], K=3, K2=2, [B], K=4 and the appended Q line.
        Check.AreEqual(6, File.ReadAllLines(Path.Combine(dir, "other.ini")).Length, "no duplicate keys or sections")
    End Sub

    <Test> Public Sub SqlValuesRoundTripOnMySql()
        TestEnv.Start()
        getControlOption()
        ' A quote and a backslash must be escaped in a MySQL string literal, and selecting the
        ' literal must return the text unchanged.
        Dim s As String = "O'Brien \ 50%"
        Check.AreEqual(s, CStr(TestEnv.Scalar("SELECT " & DECODE_Str(s, 2))), "string literal (mode 2)")
        Check.AreEqual("NULL", DECODE_Str("  ", 1), "empty is NULL (mode 1)")
        Check.AreEqual(s, CStr(TestEnv.Scalar("SELECT " & DECODE_Str(s, 1))), "string literal (mode 1)")
        Dim d As Date = #3/5/2026 1:45:10 PM#
        Check.AreEqual(d.Date, CDate(TestEnv.Scalar("SELECT CAST(" & DECODE_Date(d, 7) & " AS DATETIME)")), "mode 7: start of day")
        Check.AreEqual(d, CDate(TestEnv.Scalar("SELECT CAST(" & DECODE_Date(d, 8) & " AS DATETIME)")), "mode 8: date and time")
        ' Mode 9 should give the last second of the day, here 5 March 2026 23:59:59.
        Check.AreEqual(d.Date.AddDays(1).AddSeconds(-1), CDate(TestEnv.Scalar("SELECT CAST(" & DECODE_Date(d, 9) & " AS DATETIME)")), "mode 9: end of day")
        Check.AreEqual("NULL", DECODE_Date(DBNull.Value, 7), "no date")
        ' For d on 5 March 2026, "05/03/2026" puts the day first, as dd/MM/yyyy.
        Check.AreEqual("05/03/2026", DECODE_Date(d, 5), "display in DATEFORMAT 1")
        Check.AreEqual("", DECODE_Date(DBNull.Value, 5), "no date shown empty")
    End Sub

    <Test> Public Sub OptionValuesOfTheCompany()
        TestEnv.Start()
        setOptionValue("OPTION_DATA2", "7")
        ' The quote in "Cat's" checks that setOptionValue escapes text on the way in; the query
        ' below expects the row with COMPANY_ID 1 and SYSTEM_NO 1 in admax_db.
        setOptionValue("CONTROL_VAL1", "Cat's")
        Check.AreEqual(7, CInt(TestEnv.Scalar("SELECT OPTION_DATA2 FROM M_OPTION WHERE COMPANY_ID=1 AND SYSTEM_NO=1", "admax_db")), "saved")
        Check.AreEqual("7", getOptionValue("OPTION_DATA2"), "read back")
        Check.AreEqual("Cat's", getOptionValue("CONTROL_VAL1"), "text read back")
        TestEnv.Exec("DELETE FROM M_OPTION", "admax_db")
        ' With no row left, the expected fallback differs by column: "0" for the flag and empty
        ' for the text value.
        Check.AreEqual("0", getOptionValue("OPTION_FLAG1"), "no row: flag 0")
        Check.AreEqual("", getOptionValue("CONTROL_VAL1"), "no row: text empty")
    End Sub
End Class
