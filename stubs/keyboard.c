/* Stand-in for the Windows keyboard-layout and locale calls that clsPlatform declares: user32's
   GetKeyboardLayoutList, ActivateKeyboardLayout, GetKeyboardLayout and GetKeyboardLayoutNameA, and
   kernel32's GetLocaleInfoA. The build compiles it to libuser32.so and libkernel32.so, where Mono
   looks for those libraries. The installed layouts are read from KEYBOARD_LAYOUTS at each call:
   8-hex-digit layout ids separated by commas, the first active at start. */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>

#define MAX_LAYOUTS 64

static unsigned active_layout;

static int installed_layouts(unsigned *ids)
{
    const char *s = getenv("KEYBOARD_LAYOUTS");
    char *end;
    int n = 0;
    if (s == NULL) s = "00000409,0000045A";
    while (n < MAX_LAYOUTS && *s) {
        ids[n] = (unsigned)strtoul(s, &end, 16);
        if (end == s) break;
        n++;
        s = *end == ',' ? end + 1 : end;
    }
    return n;
}

/* A layout handle holds the language id in both halves. */
static int layout_handle(unsigned id)
{
    return (int)((id & 0xFFFF) * 0x10001);
}

static unsigned current_layout(void)
{
    unsigned ids[MAX_LAYOUTS];
    int n = installed_layouts(ids), i;
    for (i = 0; i < n; i++)
        if (ids[i] == active_layout) return active_layout;
    return active_layout = n ? ids[0] : 0;
}

int GetKeyboardLayoutList(int nBuff, int *lpList)
{
    unsigned ids[MAX_LAYOUTS];
    int n = installed_layouts(ids), i;
    for (i = 0; i < n && i < nBuff; i++) lpList[i] = layout_handle(ids[i]);
    return i;
}

int GetKeyboardLayout(int dwLayout)
{
    return layout_handle(current_layout());
}

int ActivateKeyboardLayout(int hkl, int flags)
{
    unsigned ids[MAX_LAYOUTS];
    int n = installed_layouts(ids), before = GetKeyboardLayout(0), i;
    for (i = 0; i < n; i++) {
        if (layout_handle(ids[i]) == hkl) {
            active_layout = ids[i];
            fprintf(stderr, "keyboard layout %08X active\n", active_layout);
            return before;
        }
    }
    return 0;
}

long GetKeyboardLayoutNameA(char *pwszKLID)
{
    sprintf(pwszKLID, "%08X", current_layout());
    return 1;
}

int GetLocaleInfoA(int Locale, int LCType, char *lpLCData, int cchData)
{
    static const struct { int lcid; const char *name; } languages[] = {
        { 0x409, "English (United States)" }, { 0x809, "English (United Kingdom)" },
        { 0x407, "German (Germany)" }, { 0x45A, "Syriac (Syria)" },
    };
    int i, n;
    if (LCType != 2) return 0; /* LOCALE_SLANGUAGE */
    for (i = 0; i < (int)(sizeof languages / sizeof languages[0]); i++) {
        if (languages[i].lcid == Locale) {
            n = (int)strlen(languages[i].name) + 1;
            if (n > cchData) n = cchData;
            memcpy(lpLCData, languages[i].name, n);
            return n;
        }
    }
    return 0;
}
