/* Stand-in for the receipt printer maker's native library HW_API and its printer, for machines
   that have neither. The paper is the file HW_API.out in the current directory: printerOpen
   creates it, and every call while the printer is open appends one line, the function's name
   and its arguments, and returns 0. A call while no printer is open writes nothing and returns -1. */
#include <stdarg.h>
#include <stdio.h>

static FILE *paper;

static int put(const char *format, ...)
{
    va_list args;
    if (!paper) return -1;
    va_start(args, format);
    vfprintf(paper, format, args);
    va_end(args);
    fputc('\n', paper);
    fflush(paper);
    return 0;
}

#define CALL0(name) int name(void) { return put(#name); }
#define CALL1(name) int name(int a) { return put(#name " %d", a); }
#define CALL2(name) int name(int a, int b) { return put(#name " %d %d", a, b); }
#define CALLS(name) int name(const char *data, int a) { return put(#name " %s %d", data, a); }

int printerOpen(int interface_type, int port, const char *model, int flowcontrol, int baudrate)
{
    if (paper) fclose(paper);
    paper = fopen("HW_API.out", "w");
    return put("printerOpen %d %d %s %d %d", interface_type, port, model, flowcontrol, baudrate);
}

int printerClose(void)
{
    int result = put("printerClose");
    if (paper) fclose(paper);
    paper = NULL;
    return result;
}

int printStr(const char *text) { return put("printStr %s", text); }

int textStyle(int width, int height, int under, int bold)
{
    return put("textStyle %d %d %d %d", width, height, under, bold);
}

int barCode(const char *data, int type, int hri, int font, int width, int height)
{
    return put("barCode %s %d %d %d %d %d", data, type, hri, font, width, height);
}

int setPagemodePosition(int x, int y, int dx, int dy)
{
    return put("setPagemodePosition %d %d %d %d", x, y, dx, dy);
}

int setTicketposition(const char *x, const char *y) { return put("setTicketposition %s %s", x, y); }

int printImage(int linecnt, const char *filename)
{
    FILE *image = fopen(filename, "rb");
    if (!image) return -1;
    fclose(image);
    return put("printImage %d %s", linecnt, filename);
}

CALL0(ff) CALL0(printerStatus) CALL0(setPagemode) CALL0(setLinemode) CALL0(printPagemode)
CALL1(printCmd) CALL1(cut) CALL1(feedLine) CALL1(ext_asc) CALL1(textBox) CALL1(textLmargin)
CALL1(under_ko) CALL1(under_as) CALL1(textLinespace) CALL1(textBold) CALL1(feedUnit)
CALL1(textFont) CALL1(inter_font) CALL1(textAlign) CALL1(codePage) CALL1(twobyte_mode)
CALL1(setPagemodeDirection)
CALL2(pulse) CALL2(textSize)
CALLS(qrCode) CALLS(pdf417) CALLS(dataMatrix)
