/* Stand-in for Windows' user32.dll, which Linux lacks: only SystemParametersInfoA, which
   DSPModel.adjustSize calls. SPI_GETWORKAREA (48) gets the size of the X screen the program
   runs on and returns 1; any other action returns 0. Build: gcc -shared -fPIC -o libuser32.so
   user32.c -lX11 */
#include <X11/Xlib.h>

typedef struct { int Left, Top, Right, Bottom; } RECT;

int SystemParametersInfoA(int uiAction, int uiParam, RECT *pvParam, int fWinIni)
{
	Display *dpy;
	if (uiAction != 48 || (dpy = XOpenDisplay(NULL)) == NULL)
		return 0;
	pvParam->Left = 0;
	pvParam->Top = 0;
	pvParam->Right = DisplayWidth(dpy, DefaultScreen(dpy));
	pvParam->Bottom = DisplayHeight(dpy, DefaultScreen(dpy));
	XCloseDisplay(dpy);
	return 1;
}
