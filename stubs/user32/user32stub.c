/* Stand-in for Windows' user32.dll under Mono, written from its caller in 002_ECGPro
   (modPantalla.LockWindowUpdate, around every list load). On Windows it holds off a window's
   repainting until it is called with no window; Mono's WinForms paints on its own, so there is
   nothing to hold and the call answers success. Mapped in 002_ECGPro/src/app.config. */
int LockWindowUpdate(void *hWndLock)
{
    (void)hWndLock;
    return 1;
}
