Imports Xunit

''' <summary>
''' One class: ML61_Const keeps its state in shared fields, so these tests must not run in parallel.
''' Each test sets what it reads.
''' </summary>
Public Class ML61_ConstTests

    <Fact>
    Public Sub WindowHandleAndSearchFlagKeepWhatTheCallerSets()
        ' Writing through the property and reading the field, then the reverse, checks that both
        ' names share one store.
        ML61_Const.MyWinHandle = 1234
        Assert.Equal(1234, ML61_Const._win_Handle_Yobidasi_Moto_)
        ML61_Const._win_Handle_Yobidasi_Moto_ = 99
        Assert.Equal(99, ML61_Const.MyWinHandle)

        ML61_Const.MySearchFlg = True
        Assert.True(ML61_Const.MySearchFlg)
        ML61_Const.MySearchFlg = False
        Assert.False(ML61_Const.MySearchFlg)
    End Sub

    <Fact>
    Public Sub SearchConditionsAndIniDataAreKeptByReferenceAndClearedByNothing()
        ' Both tables go through the same getter/setter checks, so the rule is stated once.
        AssertTableRule(Function() ML61_Const.MyOutputJyoken, Sub(t) ML61_Const.MyOutputJyoken = t)
        AssertTableRule(Function() ML61_Const.MyIniData, Sub(t) ML61_Const.MyIniData = t)
    End Sub

    Private Shared Sub AssertTableRule(getTable As Func(Of Hashtable), setTable As Action(Of Hashtable))
        Dim table As New Hashtable
        setTable(table)
        ' The entry is written after the set, so the read-back finds it only if the table is kept
        ' by reference.
        table(ML61_Const.CSTR_SERCH_SIIRE) = "S001"
        Assert.Same(table, getTable())
        Assert.Equal(Of Object)("S001", getTable()(ML61_Const.CSTR_SERCH_SIIRE))

        ' After Nothing, each read yields a fresh empty table. The next write lands on a throwaway
        ' table, so Empty still holds and two reads are never the same object.
        setTable(Nothing)
        getTable()(ML61_Const.CSTR_SERCH_SIIRE) = "S002"
        Assert.Empty(getTable())
        Assert.NotSame(getTable(), getTable())
    End Sub

    <Fact>
    Public Sub PrinterLabelNeverReadsBackNothing()
        ML61_Const.MyPrinterLabel = "PRN-01"
        Assert.Equal("PRN-01", ML61_Const.MyPrinterLabel)

        ML61_Const.MyPrinterLabel = Nothing
        ' Nothing set through the property is stored as String.Empty. Setting the field directly
        ' next checks that the getter also maps Nothing to empty.
        Assert.Equal(String.Empty, ML61_Const._priEstLabel)

        ML61_Const._priEstLabel = Nothing
        Assert.Equal(String.Empty, ML61_Const.MyPrinterLabel)
    End Sub

    <Fact>
    Public Sub ErrorLogFileIsNamedForToday()
        ' The name begins with a backslash and embeds today's date as yyyyMMdd, so a new log name
        ' starts each day.
        Assert.Equal("\ML61Err_" & DateTime.Today.ToString("yyyyMMdd") & ".log", ML61_Const.CSTR_ERR_LOG_FILE_PATH)
    End Sub

    <Fact>
    Public Sub ReportFormatsGiveAmountsPercentsAndDates()
        ' 1234567.6 rounds up to 1,234,568, so fractions are dropped. 0.125 becomes 12.50%, with
        ' two decimals.
        Assert.Equal("1,234,568", Format(1234567.6, ML61_Const.CSTR_VBREP_FMT_TOCURRENCY))
        Assert.Equal("12.50%", Format(0.125, ML61_Const.CSTR_VBREP_FMT_TOPARCENT))
        Assert.Equal("2026/03/04", Format(New DateTime(2026, 3, 4), ML61_Const.CSTR_VBREP_FMT_TOSHORT_DATE))
    End Sub

    <Fact>
    Public Sub LabelsPerPageMatchEachSheet()
        ' Labels per page must equal rows times columns, and each sheet name writes columns before
        ' rows.
        Assert.Equal(ML61_Const.CINT_PAGE_MAX_ROW, ML61_Const.CINT_ROW_DATA * ML61_Const.CINT_COL_DATA)
        Assert.Equal("ラベル" & ML61_Const.CINT_COL_DATA & "×" & ML61_Const.CINT_ROW_DATA, ML61_Const.CSTR_TEMP_SHEET_NM_LABEL)
        Assert.Equal(ML61_Const.CINT_PAGE_MAX_ROW_2, ML61_Const.CINT_ROW_DATA_2 * ML61_Const.CINT_COL_DATA_2)
        Assert.Equal("ラベル" & ML61_Const.CINT_COL_DATA_2 & "×" & ML61_Const.CINT_ROW_DATA_2, ML61_Const.CSTR_TEMP_SHEET_NM_LABEL_2)
    End Sub

    <Fact>
    Public Sub DelimitedTextSplitsBackOnSpaceAndComma()
        Dim parts = {"HtuNo_F", "HtuNo_T", "SirskCd"}
        Dim joined = String.Join(ML61_Const.cstrDelim, parts)
        ' Splitting on both space and comma, dropping empty entries, recovers the three parts
        ' whether cstrDelim holds a space, a comma or both.
        Assert.Equal(parts, joined.Split({" "c, ","c}, StringSplitOptions.RemoveEmptyEntries))
    End Sub

End Class
