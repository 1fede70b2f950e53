/* Stand-in for Gdi32.dll's CreateRoundRectRgn under Mono: a libgdiplus region, which Region.FromHrgn takes. */
#include <dlfcn.h>

void *CreateRoundRectRgn(int x1, int y1, int x2, int y2, int w, int h)
{
    static void *gdip;
    void *path = 0, *rgn = 0;
    if (!gdip && !(gdip = dlopen("libgdiplus.so.0", RTLD_LAZY)))
        return 0;
    int (*createPath)(int, void **) = dlsym(gdip, "GdipCreatePath");
    int (*arc)(void *, int, int, int, int, float, float) = dlsym(gdip, "GdipAddPathArcI");
    int (*closeFigure)(void *) = dlsym(gdip, "GdipClosePathFigure");
    int (*createRegion)(void *, void **) = dlsym(gdip, "GdipCreateRegionPath");
    int (*deletePath)(void *) = dlsym(gdip, "GdipDeletePath");
    if (createPath(0, &path))
        return 0;
    /* One quarter of the w x h ellipse in each corner, joined by the edges. */
    arc(path, x1, y1, w, h, 180, 90);
    arc(path, x2 - w, y1, w, h, 270, 90);
    arc(path, x2 - w, y2 - h, w, h, 0, 90);
    arc(path, x1, y2 - h, w, h, 90, 90);
    closeFigure(path);
    createRegion(path, &rgn);
    deletePath(path);
    return rgn;
}
