/*
 * libuser32.so: a stand-in for the Windows user32 DLL, for running the program under Mono on
 * Linux (no renderer, no window system behind it). It holds no code of its own: it is linked to
 * libgdi32.so (gdi32.c, with rpath $ORIGIN), which holds the user32 functions (GetDC, ReleaseDC,
 * SetRect, GetKeyState and the clipboard calls) together with the gdi32 ones, so both libraries
 * share one handle table. Mono looks a user32 function up with dlsym on this library, and dlsym
 * also searches the libraries it depends on.
 */
