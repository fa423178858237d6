/* Stand-in for user32.dll's PostMessageA, the only user32 function the program declares (Module1.vb; used by
 * FisherExcel.vb to post WM_QUIT to Excel). There are no windows to post to here: the message is accepted and
 * dropped, and the call reports success (1) as PostMessageA does. */
#define EXPORT __attribute__((visibility("default")))

EXPORT int PostMessageA(int hwnd, int wMsg, int wParam, int lParam)
{
    (void)hwnd; (void)wMsg; (void)wParam; (void)lParam;
    return 1;
}
