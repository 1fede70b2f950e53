/* Stand-in for Gdi32.dll's CreateRoundRectRgn and DeleteObject under Mono: a libgdiplus region, which
   Region.FromHrgn copies, and its deletion. */
#include <dlfcn.h>

static void *gdip;

void *CreateRoundRectRgn(int x1, int y1, int x2, int y2, int w, int h)
{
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

int DeleteObject(void *rgn)
{
    int (*deleteRegion)(void *) = gdip ? dlsym(gdip, "GdipDeleteRegion") : 0;
    return deleteRegion && rgn && !deleteRegion(rgn);
}
