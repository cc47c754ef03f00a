/* Stand-in for two Windows calls that APILibrary declares and frmWaitWindow uses: gdi32
   CreateEllipticRgn and user32 SetWindowRgn (Mono has neither). The program's app.config maps
   "gdi32" and "user32" here with a dllmap; the build compiles this file with gcc.
   A region is an ellipse kept in a table; SetWindowRgn clips the window (an X11 window under
   Mono's Windows Forms) to it with the X SHAPE extension, whose libraries are loaded at run time.
   As on Windows, SetWindowRgn takes the region over and returns 0 when it fails. */
#include <dlfcn.h>
#include <math.h>
#include <stdlib.h>

typedef struct { short x, y; } XPoint;
typedef struct { int x1, y1, x2, y2, used; } Ellipse;

static Ellipse *rgns;
static int nrgns;

int CreateEllipticRgn(int x1, int y1, int x2, int y2)
{
    int i;
    for (i = 0; i < nrgns; i++)
        if (!rgns[i].used) break;
    if (i == nrgns) {
        Ellipse *more = realloc(rgns, (nrgns + 1) * sizeof(Ellipse));
        if (!more) return 0;
        rgns = more;
        nrgns++;
    }
    rgns[i].x1 = x1; rgns[i].y1 = y1; rgns[i].x2 = x2; rgns[i].y2 = y2; rgns[i].used = 1;
    return i + 1;
}

static void *(*pXOpenDisplay)(const char *);
static void *(*pXPolygonRegion)(XPoint *, int, int);
static int (*pXDestroyRegion)(void *);
static int (*pXSync)(void *, int);
static void *(*pXSetErrorHandler)(void *);
static int (*pXQueryTree)(void *, unsigned long, unsigned long *, unsigned long *, unsigned long **, unsigned int *);
static int (*pXFree)(void *);
static void (*pXShapeCombineRegion)(void *, unsigned long, int, int, int, void *, int);
static void *display;
static int xerror;

static int on_xerror(void *d, void *e) { (void)d; (void)e; xerror = 1; return 0; }

static int load_x11(void)
{
    void *x11, *xext;
    if (display) return 1;
    x11 = dlopen("libX11.so.6", RTLD_LAZY);
    xext = dlopen("libXext.so.6", RTLD_LAZY);
    if (!x11 || !xext) return 0;
    pXOpenDisplay = dlsym(x11, "XOpenDisplay");
    pXPolygonRegion = dlsym(x11, "XPolygonRegion");
    pXDestroyRegion = dlsym(x11, "XDestroyRegion");
    pXSync = dlsym(x11, "XSync");
    pXSetErrorHandler = dlsym(x11, "XSetErrorHandler");
    pXQueryTree = dlsym(x11, "XQueryTree");
    pXFree = dlsym(x11, "XFree");
    pXShapeCombineRegion = dlsym(xext, "XShapeCombineRegion");
    if (!pXOpenDisplay || !pXPolygonRegion || !pXDestroyRegion || !pXSync || !pXSetErrorHandler
        || !pXQueryTree || !pXFree || !pXShapeCombineRegion)
        return 0;
    display = pXOpenDisplay(NULL);
    return display != NULL;
}

int SetWindowRgn(int hwnd, int hrgn, int redraw)
{
    enum { N = 64 };
    XPoint pts[N];
    Ellipse e;
    void *region, *old;
    unsigned long window = (unsigned int)hwnd, root, parent, *children;
    unsigned int nchildren;
    double cx, cy, rx, ry;
    int i;
    (void)redraw;
    if (hrgn < 1 || hrgn > nrgns || !rgns[hrgn - 1].used) return 0;
    e = rgns[hrgn - 1];
    rgns[hrgn - 1].used = 0;
    if (!load_x11()) return 0;
    /* Windows leaves the right and bottom edges out of the ellipse's bounding box. */
    cx = (e.x1 + e.x2 - 1) / 2.0; cy = (e.y1 + e.y2 - 1) / 2.0;
    rx = (e.x2 - e.x1) / 2.0; ry = (e.y2 - e.y1) / 2.0;
    for (i = 0; i < N; i++) {
        pts[i].x = (short)lround(cx + rx * cos(2 * M_PI * i / N));
        pts[i].y = (short)lround(cy + ry * sin(2 * M_PI * i / N));
    }
    region = pXPolygonRegion(pts, N, 0 /* EvenOddRule */);
    if (!region) return 0;
    xerror = 0;
    old = pXSetErrorHandler((void *)on_xerror);
    /* Mono's handle is the client window; the region is relative to the whole window around it
       (its parent), as on Windows, and clipping that clips the client too. */
    if (pXQueryTree(display, window, &root, &parent, &children, &nchildren)) {
        if (children) pXFree(children);
        if (parent != root) window = parent;
    }
    if (!xerror)
        pXShapeCombineRegion(display, window, 0 /* ShapeBounding */, 0, 0, region, 0 /* ShapeSet */);
    pXSync(display, 0);
    pXSetErrorHandler(old);
    pXDestroyRegion(region);
    return xerror ? 0 : 1;
}
