' All tests share the one printer file, HW_API.out, so they stay in this one class.
Public Class HW_APITests
    ''' <summary>Opens the printer, makes the calls, closes it, and returns the lines in between.</summary>
    Private Shared Function Print(ParamArray calls As Func(Of Integer)()) As String()
        ' Each call, open and close included, must return 0; afterwards the file holds one line
        ' per call, wrapped by the printerOpen and printerClose lines.
        Assert.Equal(0, printerOpen(INT_USB, 0, "TP-80", XON_XOFF, 9600))
        For Each c In calls
            Assert.Equal(0, c())
        Next
        Assert.Equal(0, printerClose())
        Dim lines = IO.File.ReadAllLines("HW_API.out")
        ' For two calls the file has four lines, and Skip(1).Take(2) returns just lines two and
        ' three.
        Return lines.Skip(1).Take(lines.Length - 2).ToArray()
    End Function

    <Fact>
    Sub Connect()
        Assert.Equal(0, printerOpen(INT_USB, 0, "TP-80", XON_XOFF, 9600))
        Assert.Equal(0, printerStatus())
        Assert.Equal(0, printerClose())
        ' Each call is logged as its name and its space-separated arguments, constants as numbers,
        ' so INT_USB and XON_XOFF appear as 0.
        Assert.Equal({"printerOpen 0 0 TP-80 0 9600", "printerStatus", "printerClose"}, IO.File.ReadAllLines("HW_API.out"))
        ' The second assertion expects only this session's two lines, so opening again starts the
        ' file afresh rather than appending.
        Assert.Equal(0, printerOpen(INT_SERIAL, 3, "TP-80", DTR_DSR, 115200))
        Assert.Equal(0, printerClose())
        Assert.Equal({"printerOpen 1 3 TP-80 2 115200", "printerClose"}, IO.File.ReadAllLines("HW_API.out"))
    End Sub

    <Fact>
    Sub StyledText()
        ' Strings are logged verbatim, spaces and Korean text included, and named constants by
        ' value, such as CODE_1252 as 8 and LINESPC_DEFAULT as 32.
        Assert.Equal({"codePage 8", "inter_font 13", "twobyte_mode 1", "ext_asc 1", "textFont 1", "textAlign 1",
                      "textBold 1", "textSize 2 2", "textStyle 1 2 1 0", "under_ko 1", "under_as 2", "textLinespace 32",
                      "textLmargin 10", "textBox 1", "printStr Total 7,000", "printStr 영수증"},
                     Print(Function() codePage(CODE_1252), Function() inter_font(LANG_KO), Function() twobyte_mode(1),
                           Function() ext_asc(1), Function() textFont(FONT_KR16_EN24), Function() textAlign(ALIGN_CENTER),
                           Function() textBold(1), Function() textSize(2, 2), Function() textStyle(1, 2, 1, 0),
                           Function() under_ko(1), Function() under_as(2), Function() textLinespace(LINESPC_DEFAULT),
                           Function() textLmargin(10), Function() textBox(1), Function() printStr("Total 7,000"),
                           Function() printStr("영수증")))
    End Sub

    <Fact>
    Sub Paper()
        ' Calls without arguments, like ff, log just their name; the three cut modes log as 0, 1
        ' and 2.
        Assert.Equal({"feedLine 3", "feedUnit 24", "ff", "cut 0", "cut 1", "cut 2", "printCmd 10"},
                     Print(Function() feedLine(3), Function() feedUnit(24), Function() ff(), Function() cut(CUT_FULL),
                           Function() cut(CUT_PARTIAL), Function() cut(CUT_BM), Function() printCmd(10)))
    End Sub

    ' A constant is a field: a call passes whatever value it holds at that moment.
    <Fact>
    Sub CashDrawer()
        ' The field is restored in Finally so later tests see its original value even when an
        ' assertion fails.
        Dim saved = PULSE_500
        Try
            Assert.Equal({"pulse 0 0", "pulse 1 4"}, Print(Function() pulse(DRAWER_1, PULSE_100), Function() pulse(DRAWER_2, PULSE_500)))
            PULSE_500 = 5
            ' The lambda reads PULSE_500 when it runs, after the assignment, so the logged value
            ' is 5 rather than 4.
            Assert.Equal({"pulse 1 5"}, Print(Function() pulse(DRAWER_2, PULSE_500)))
        Finally
            PULSE_500 = saved
        End Try
    End Sub

    <Fact>
    Sub Barcodes()
        Assert.Equal({"barCode 12345 4 2 0 2 80", "barCode 4006381333931 2 3 1 3 60"},
                     Print(Function() barCode("12345", BARCODE_CODE39, HRI_BELOW, BARCODE_FONT_A, 2, 80),
                           Function() barCode("4006381333931", BARCODE_EAN13, HRI_BOTH, BARCODE_FONT_B, 3, 60)))
    End Sub

    <Fact>
    Sub TwoDimensionalCodes()
        Assert.Equal({"qrCode receipt 0001 5", "pdf417 receipt 0001 4", "dataMatrix receipt 0001 24"},
                     Print(Function() qrCode("receipt 0001", QR_VER_5), Function() pdf417("receipt 0001", 4),
                           Function() dataMatrix("receipt 0001", DM_24x24)))
    End Sub

    <Fact>
    Sub PageMode()
        ' setTicketposition takes its coordinates as strings, yet they log exactly like the
        ' numeric arguments.
        Assert.Equal({"setPagemode", "setPagemodeDirection 3", "setPagemodePosition 0 0 512 400",
                      "setTicketposition 40 120", "printPagemode", "setLinemode"},
                     Print(Function() setPagemode(), Function() setPagemodeDirection(PAGEDIRECTION_R_90),
                           Function() setPagemodePosition(0, 0, 512, 400), Function() setTicketposition("40", "120"),
                           Function() printPagemode(), Function() setLinemode()))
    End Sub

    <Fact>
    Sub Image()
        Dim file = IO.Path.GetFullPath("logo.bmp")
        IO.File.WriteAllBytes(file, {66, 77})
        ' The expected line is built from the same absolute path that is passed, since the path is
        ' logged after the first argument as given.
        Assert.Equal({"printImage 2 " & file}, Print(Function() printImage(2, file)))
    End Sub
End Class
