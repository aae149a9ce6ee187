/* Stand-in for the two user32.dll calls that SliderNet (WinPlay.Net) makes. Mono's own WinForms keeps the
 * mouse on the control that a button went down on while it is held, so there is nothing to do. */
void *SetCapture(void *hWnd)
{
    return 0;
}

void *ReleaseCapture(void)
{
    return 0;
}
