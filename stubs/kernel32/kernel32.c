/* Stand-in for the two Windows kernel32 locale calls that modVPControls declares, for machines
   without Windows. Built into libkernel32.so by src/VPControls.vbproj. */
#include <locale.h>
#include <string.h>

#define LOCALE_USER_DEFAULT 0x0400
#define LOCALE_SCURRENCY 20

int GetUserDefaultLCID(void)
{
    return LOCALE_USER_DEFAULT;
}

/* Writes the currency symbol of the process's monetary locale and returns its length with the
   terminating null; 0 when there is none, the buffer is too small or another LCType is asked. */
int GetLocaleInfoA(int locale, int lcType, char *lcData, int cchData)
{
    const char *symbol = localeconv()->currency_symbol;
    int size = (int)strlen(symbol) + 1;
    (void)locale;
    if (lcType != LOCALE_SCURRENCY || size == 1 || size > cchData)
        return 0;
    memcpy(lcData, symbol, size);
    return size;
}
