/* Stand-in for gdi32.dll's BitBlt, called by the link-label renderer (LorlaTo) with the engine's
 * parent DC as its source. The engine stand-in has no parent DC to give (NULL), and from a NULL
 * source nothing is copied. */
int BitBlt(void *hDestDC, int x, int y, int nWidth, int nHeight, void *hSrcDC, int xSrc, int ySrc,
           int dwRop)
{
    return 0;
}
