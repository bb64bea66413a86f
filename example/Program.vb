''' <summary>
''' What a calling screen does with ML61_Const: hands its state over, then reads it back.
''' </summary>
Module Program

    Sub Main()
        ' The tests read this value back through the shared field as well, so every later caller
        ' sees the same handle.
        ML61_Const.MyWinHandle = 4660
        ML61_Const.MySearchFlg = True

        ' Keys come from the ML61_Const constants so that the reads below find the same entries. A
        ' key spelled any other way would read back Nothing.
        Dim jyoken As New Hashtable
        jyoken(ML61_Const.CSTR_SERCH_HTUNO_F) = "H000100"
        jyoken(ML61_Const.CSTR_SERCH_HTUNO_T) = "H000199"
        jyoken(ML61_Const.CSTR_SERCH_SIIRE) = "S001"
        ' The table is kept by reference, not copied, so later changes to jyoken still show
        ' through MyOutputJyoken.
        ML61_Const.MyOutputJyoken = jyoken

        Dim ini As New Hashtable
        ini(ML61_Const.CSTR_INI_KEY_PREVIEW) = "1"
        ini(ML61_Const.CSTR_INI_KEY_SORT) = "0"
        ' The ini table follows the same reference rule. Its "1" and "0" stay strings and print as
        ' they are.
        ML61_Const.MyIniData = ini

        ' Setting Nothing here would read back as an empty string, not Nothing.
        ML61_Const.MyPrinterLabel = "LabelPrinter-01"

        Console.WriteLine("Window handle: " & ML61_Const.MyWinHandle)
        Console.WriteLine("Detailed search: " & ML61_Const.MySearchFlg)
        ' A Hashtable returns Nothing for a key it lacks, and & joins that as an empty string.
        Console.WriteLine("Order No: " & ML61_Const.MyOutputJyoken(ML61_Const.CSTR_SERCH_HTUNO_F) &
                          " - " & ML61_Const.MyOutputJyoken(ML61_Const.CSTR_SERCH_HTUNO_T))
        Console.WriteLine("Supplier: " & ML61_Const.MyOutputJyoken(ML61_Const.CSTR_SERCH_SIIRE))
        Console.WriteLine("Preview: " & ML61_Const.MyIniData(ML61_Const.CSTR_INI_KEY_PREVIEW) &
                          ", sort: " & ML61_Const.MyIniData(ML61_Const.CSTR_INI_KEY_SORT))
        Console.WriteLine("Printer label: " & ML61_Const.MyPrinterLabel)
        Console.WriteLine("Error log: " & ML61_Const.CSTR_ERR_LOG_FILE_PATH)
        ' The tests show this format groups thousands and rounds to whole units, so 1234567 prints
        ' as 1,234,567.
        Console.WriteLine("Amount: " & Format(1234567, ML61_Const.CSTR_VBREP_FMT_TOCURRENCY))
        Console.WriteLine("Date: " & Format(DateTime.Today, ML61_Const.CSTR_VBREP_FMT_TOSHORT_DATE))
        ' Labels per page is rows times columns, and the sheet name carries columns×rows.
        Console.WriteLine(ML61_Const.CSTR_TEMP_SHEET_NM_LABEL & ": " & ML61_Const.CINT_PAGE_MAX_ROW & " labels per page")
        Console.WriteLine(ML61_Const.CSTR_TEMP_SHEET_NM_LABEL_2 & ": " & ML61_Const.CINT_PAGE_MAX_ROW_2 & " labels per page")
    End Sub

End Module
