/* Stand-in for Windows' user32 on Linux: SystemParametersInfoA keeps the screen saver and
   wallpaper settings, and with SPIF_UPDATEINIFILE saves them to win.ini in the current folder. */
#include <stdio.h>
#include <string.h>

enum { GETTIMEOUT = 14, SETTIMEOUT, GETACTIVE, SETACTIVE, SETWALLPAPER = 20 };
static int timeout, active;
static char wallpaper[260];

int SystemParametersInfoA(int action, int param, char *value, int flags)
{
    switch (action) {
    case GETTIMEOUT: memcpy(value, &timeout, 4); return 1;
    case GETACTIVE: memcpy(value, &active, 4); return 1;
    case SETTIMEOUT: timeout = param; break;
    case SETACTIVE: active = param; break;
    case SETWALLPAPER: snprintf(wallpaper, sizeof wallpaper, "%s", value); break;
    default: return 0;
    }
    if (flags & 1) {
        FILE *f = fopen("win.ini", "w");
        if (!f) return 0;
        fprintf(f, "[Desktop]\nWallpaper=%s\nScreenSaveTimeOut=%d\nScreenSaveActive=%d\n",
                wallpaper, timeout, active);
        fclose(f);
    }
    return 1;
}
