/* Stand-in for user32's PostMessageA, which MainForm.WndProc calls to let the borderless
 * window be dragged. Window management belongs to the host, so this posts nothing. */
int PostMessageA(int hwnd, int msg, int wParam, int lParam)
{
    (void)hwnd; (void)msg; (void)wParam; (void)lParam;
    return 0;
}
