''' <summary>
''' Members of a Module can be used anywhere in EvtaTec without the HW_API prefix. The library
''' is looked up only on the first call, so a missing HW_API library fails then with
''' DllNotFoundException, not at program start.
''' </summary>
Module HW_API
    ''' <summary>
    ''' These are Public fields rather than Const, so any code in the program can reassign them, and
    ''' each library call receives whatever value the field holds at that moment. INT_USB and
    ''' INT_SERIAL suit printerOpen's interface_type argument.
    ''' </summary>
    Public INT_USB As Integer = 0, INT_SERIAL As Integer = 1 '통신인터페이스 USB or Serial
    ''' <summary>
    ''' Values for printerOpen's flowcontrol argument, which is passed alongside port and baudrate.
    ''' </summary>
    Public XON_XOFF As Integer = 0, RTS_CTS As Integer = 1, DTR_DSR As Integer = 2 '시리얼 통신 flow control
    ''' <summary>
    ''' The numbering does not follow the declared order. CUT_FULL is 0, CUT_PARTIAL is 1 and CUT_BM
    ''' is 2, so pass the field names rather than their position on this line.
    ''' </summary>
    Public CUT_BM As Integer = 2, CUT_FULL As Integer = 0, CUT_PARTIAL As Integer = 1 'cut 타입 
    ''' <summary>
    ''' ALIGN_LEFT, ALIGN_CENTER and ALIGN_RIGHT run 0 to 2, matching the Integer align argument of
    ''' textAlign.
    ''' </summary>
    Public vb_Default As Integer = 400, ROW_DEFAULT As Integer = 300, ALIGN_LEFT As Integer = 0, ALIGN_CENTER As Integer = 1, ALIGN_RIGHT As Integer = 2 ' !!INTERNAL USE ONLY!!
    ''' <summary>
    ''' The LANG_ fields run 0 through 13 with no gaps across these three lines. LANG_DM and
    ''' LANG_DM2 are distinct values (4 and 10).
    ''' </summary>
    Public LANG_EN As Integer = 0, LANG_FR As Integer = 1, LANG_DE As Integer = 2, LANG_GB As Integer = 3, LANG_DM As Integer = 4
    Public LANG_SW As Integer = 5, LANG_IT As Integer = 6, LANG_SP As Integer = 7, LANG_JA As Integer = 8, LANG_NO As Integer = 9, LANG_DM2 As Integer = 10
    Public LANG_SP2 As Integer = 11, LANG_LA As Integer = 12, LANG_KO As Integer = 13 'KR=null code

    ''' <summary>
    ''' The directions number 0 to 3 in the order 0, left 90, 180, right 90.
    ''' </summary>
    Public PAGEDIRECTION_0 As Integer = 0, PAGEDIRECTION_L_90 As Integer = 1, PAGEDIRECTION_180 As Integer = 2, PAGEDIRECTION_R_90 As Integer = 3 'page direction roll back

    '널폰트는 매뉴얼 참조
    Public FONT_KR24_EN24 As Integer = 0, FONT_KR16_EN24 As Integer = 1, FONT_JP24_EN24 As Integer = 2, FONT_CN24_EN24 As Integer = 3 '2byte:24x24, 1byte:16x24
    ''' <summary>
    ''' These four mirror the four FONT_ values above with 4 added, for example FONT_KR24_EN24 is 0
    ''' and FONT_KR24_EN16 is 4.
    ''' </summary>
    Public FONT_KR24_EN16 As Integer = 4, FONT_KR16_EN16 As Integer = 5, FONT_JP24_EN16 As Integer = 6, FONT_CN24_EN16 As Integer = 7
    ''' <summary>
    ''' CURRENT holds the same 400 as vb_Default, but they are separate fields, so reassigning one
    ''' leaves the other unchanged.
    ''' </summary>
    Public CURRENT As Integer = 400 'character spacing

    '일부페이지참조
    Public CODE_PC437 As Integer = 0, CODE_KANA As Integer = 1, CODE_PC850 As Integer = 2, CODE_PC860 As Integer = 3, CODE_PC863 As Integer = 4, CODE_PC865 As Integer = 5
    ''' <summary>
    ''' Together with the line above, the CODE_ series runs 0 through 9 with no gaps.
    ''' </summary>
    Public CODE_1250 As Integer = 6, CODE_1251 As Integer = 7, CODE_1252 As Integer = 8, CODE_PC866 As Integer = 9

    Public DRAWER_1 As Integer = 0, DRAWER_2 As Integer = 1 'cash drawer 1(7pin), 2(4pin)
    ''' <summary>
    ''' Each PULSE_ value is the millisecond figure divided by 100, minus 1. For example, PULSE_300
    ''' is 300/100 − 1 = 2. These pair with a DRAWER_ value as the time and drawer arguments of
    ''' pulse.
    ''' </summary>
    Public PULSE_100 As Integer = 0, PULSE_200 As Integer = 1, PULSE_300 As Integer = 2, PULSE_400 As Integer = 3, PULSE_500 As Integer = 4 'pulse 100ms종의 배수

    ''' <summary>
    ''' The BARCODE_ types run 0 through 10 across two lines and are passed as barCode's type
    ''' argument. HRI_ and BARCODE_FONT_ supply its hri and font arguments.
    ''' </summary>
    Public BARCODE_UPC_A As Integer = 0, BARCODE_UPC_E As Integer = 1, BARCODE_EAN13 As Integer = 2, BARCODE_EAN8 As Integer = 3, BARCODE_CODE39 As Integer = 4, BARCODE_ITF As Integer = 5, BARCODE_CODABAR As Integer = 6
    Public BARCODE_CODE93 As Integer = 7, BARCODE_CODE128A As Integer = 8, BARCODE_CODE128B As Integer = 9, BARCODE_CODE128C As Integer = 10
    Public HRI_NONE As Integer = 0, HRI_ABOVE As Integer = 1, HRI_BELOW As Integer = 2, HRI_BOTH As Integer = 3
    Public BARCODE_FONT_A As Integer = 0, BARCODE_FONT_B As Integer = 1

    'pdf417, MaxiCode 이후 지원
    Public QR_VER_1 As Integer = 1, QR_VER_3 As Integer = 3, QR_VER_5 As Integer = 5, QR_VER_9 As Integer = 9
    ''' <summary>
    ''' Each DM_ value equals the side length in its name; for example, DM_36x36 is 36, passed as
    ''' dataMatrix's size argument.
    ''' </summary>
    Public DM_20x20 As Integer = 20, DM_24x24 As Integer = 24, DM_36x36 As Integer = 36, DM_44x44 As Integer = 44

    Public LINESPC_DEFAULT As Integer = 32

    ''' <summary>
    ''' Declare with no Ansi, Unicode or Auto modifier marshals every String argument as ANSI, so
    ''' model and the other text parameters reach the library in the system ANSI code page.
    ''' Characters outside that code page cannot be represented.
    ''' </summary>
    Public Declare Function printerOpen Lib "HW_API" (ByVal interface_type As Integer, ByVal port As Integer, ByVal model As String, ByVal flowcontrol As Integer, ByVal baudrate As Integer) As Integer
    Public Declare Function printStr Lib "HW_API" (ByVal text As String) As Integer
    Public Declare Function printCmd Lib "HW_API" (ByVal cmd As Integer) As Integer
    Public Declare Function printerClose Lib "HW_API" () As Integer
    Public Declare Function cut Lib "HW_API" (ByVal mode As Integer) As Integer
    Public Declare Function feedLine Lib "HW_API" (ByVal line As Integer) As Integer
    Public Declare Function ff Lib "HW_API" () As Integer
    Public Declare Function ext_asc Lib "HW_API" (ByVal mode As Integer) As Integer
    Public Declare Function textBox Lib "HW_API" (ByVal box As Integer) As Integer
    Public Declare Function textLmargin Lib "HW_API" (ByVal margin As Integer) As Integer
    Public Declare Function under_ko Lib "HW_API" (ByVal underline As Integer) As Integer
    Public Declare Function under_as Lib "HW_API" (ByVal underline As Integer) As Integer
    Public Declare Function textLinespace Lib "HW_API" (ByVal unit As Integer) As Integer
    Public Declare Function textBold Lib "HW_API" (ByVal bold As Integer) As Integer
    Public Declare Function feedUnit Lib "HW_API" (ByVal unit As Integer) As Integer
    Public Declare Function textFont Lib "HW_API" (ByVal style As Integer) As Integer
    Public Declare Function inter_font Lib "HW_API" (ByVal region As Integer) As Integer
    Public Declare Function textAlign Lib "HW_API" (ByVal align As Integer) As Integer
    Public Declare Function codePage Lib "HW_API" (ByVal code As Integer) As Integer
    Public Declare Function pulse Lib "HW_API" (ByVal drawer As Integer, ByVal time As Integer) As Integer
    Public Declare Function twobyte_mode Lib "HW_API" (ByVal twobyte As Integer) As Integer
    Public Declare Function textStyle Lib "HW_API" (ByVal width As Integer, ByVal height As Integer, ByVal under As Integer, ByVal bold As Integer) As Integer
    Public Declare Function textSize Lib "HW_API" (ByVal width As Integer, ByVal height As Integer) As Integer
    Public Declare Function barCode Lib "HW_API" (ByVal data As String, ByVal type As Integer, ByVal hri As Integer, ByVal font As Integer, ByVal width As Integer, ByVal height As Integer) As Integer
    Public Declare Function printerStatus Lib "HW_API" () As Integer
    Public Declare Function qrCode Lib "HW_API" (ByVal data As String, ByVal version As Integer) As Integer
    Public Declare Function pdf417 Lib "HW_API" (ByVal data As String, ByVal column As Integer) As Integer
    Public Declare Function dataMatrix Lib "HW_API" (ByVal data As String, ByVal size As Integer) As Integer
    Public Declare Function setPagemode Lib "HW_API" () As Integer
    Public Declare Function setPagemodeDirection Lib "HW_API" (ByVal direction As Integer) As Integer
    ''' <summary>
    ''' x, y, dx and dy are four separate Integers passed by value.
    ''' </summary>
    Public Declare Function setPagemodePosition Lib "HW_API" (ByVal x As Integer, ByVal y As Integer, ByVal dx As Integer, ByVal dy As Integer) As Integer

    Public Declare Function setLinemode Lib "HW_API" () As Integer
    ''' <summary>
    ''' Unlike setPagemodePosition, this function takes its coordinates as Strings, so numeric
    ''' positions must be converted to text before the call.
    ''' </summary>
    Public Declare Function setTicketposition Lib "HW_API" (ByVal x As String, ByVal y As String) As Integer

    Public Declare Function printPagemode Lib "HW_API" () As Integer
    ''' <summary>
    ''' filename is marshaled as ANSI like the other strings, so a path containing characters
    ''' outside the ANSI code page cannot be passed intact.
    ''' </summary>
    Public Declare Function printImage Lib "HW_API" (ByVal linecnt As Integer, ByVal filename As String) As Integer

End Module
