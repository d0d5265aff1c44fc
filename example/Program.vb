''' <summary>
''' Runs one USB receipt session of styled text, a barcode, a QR code, feed, cut and drawer pulse,
''' then writes HW_API.out to the console, which holds a line for each call made.
''' </summary>
Module Program
    Sub Main()
        printerOpen(INT_USB, 0, "receipt", XON_XOFF, 9600)
        textAlign(ALIGN_CENTER)
        textStyle(2, 2, 0, 1)
        printStr("EvtaTec")
        textSize(1, 1)
        textAlign(ALIGN_LEFT)
        printStr("Americano x2  7,000")
        printStr("영수증")
        barCode("12345", BARCODE_CODE39, HRI_BELOW, BARCODE_FONT_A, 2, 80)
        qrCode("receipt 0001", QR_VER_3)
        feedLine(3)
        cut(CUT_PARTIAL)
        pulse(DRAWER_1, PULSE_100)
        printerClose()
        Console.Write(IO.File.ReadAllText("HW_API.out"))
    End Sub
End Module
