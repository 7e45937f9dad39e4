/* Stand-in for FlashWindowEx of Windows' user32.dll, which frmMain declares and calls when a
   message arrives while its window has no focus. Built as libuser32.so beside the program, where
   Mono looks for it. There is no taskbar to flash here: it does nothing and returns 0. */
int FlashWindowEx(void *pfwi)
{
    (void)pfwi;
    return 0;
}
