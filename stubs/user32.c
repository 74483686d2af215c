/* Stand-in for Windows' user32.dll: Form1 sends a scroll message with SendMessage. Linux has no
   window messages to deliver it to, so it is taken and 0 is returned. Mono finds this library as
   libuser32.so through LD_LIBRARY_PATH. */
int SendMessage(void *hwnd, int msg, int wparam, int lparam)
{
    return 0;
}
