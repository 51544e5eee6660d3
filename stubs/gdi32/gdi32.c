/* libgdi32.so: a stand-in for the GDI32.DLL functions SYTALIX calls (GraphicsObjects/GDI.vb:
   BitBlt to print, regions, DeleteObject and PolyPolygon for the contour and strip bands),
   mapped to this library by the dllmap lines in SYTALIX.exe.config. Under Mono the HDC that Graphics.GetHdc
   gives is libgdiplus's own graphics, so each function does its drawing on it through
   libgdiplus's flat API; BitBlt copies pixels through the graphics' cairo context.
   Region handles are indexes into a table here; a DC's pen, brush, brush colour and clip
   region are kept here per graphics. The code passes some HDCs as Integer, which Mono cuts to
   their low 32 bits, so a DC is also found by those. */
#include <stdint.h>
#include <stdlib.h>

typedef struct { int x, y; } POINT;
typedef void GpGraphics, GpRegion, GpPath, GpBrush, GpPen;

int GdipCreatePath(int fillMode, GpPath **path);
int GdipAddPathPolygonI(GpPath *path, const POINT *points, int count);
int GdipCreateRegionPath(GpPath *path, GpRegion **region);
int GdipDeletePath(GpPath *path);
int GdipCloneRegion(GpRegion *region, GpRegion **clone);
int GdipDeleteRegion(GpRegion *region);
int GdipCombineRegionRegion(GpRegion *region, GpRegion *region2, int combineMode);
int GdipCreateFromHDC(void *hdc, GpGraphics **graphics);
int GdipDeleteGraphics(GpGraphics *graphics);
int GdipSetSmoothingMode(GpGraphics *graphics, int mode);
int GdipSetClipRegion(GpGraphics *graphics, GpRegion *region, int combineMode);
int GdipCreateSolidFill(unsigned int argb, GpBrush **brush);
int GdipDeleteBrush(GpBrush *brush);
int GdipFillPolygonI(GpGraphics *graphics, GpBrush *brush, const POINT *points, int count, int fillMode);
int GdipCreatePen1(unsigned int argb, float width, int unit, GpPen **pen);
int GdipDrawPolygonI(GpGraphics *graphics, GpPen *pen, const POINT *points, int count);
int GdipDeletePen(GpPen *pen);

void *cairo_get_target(void *cr);
void cairo_surface_flush(void *surface);
void cairo_surface_mark_dirty(void *surface);
void cairo_save(void *cr);
void cairo_restore(void *cr);
void cairo_identity_matrix(void *cr);
void cairo_set_operator(void *cr, int op);
void cairo_set_source_surface(void *cr, void *surface, double x, double y);
void cairo_rectangle(void *cr, double x, double y, double width, double height);
void cairo_fill(void *cr);

/* libgdiplus's graphics starts with its backend and its cairo context. */
typedef struct { int backend; void *ct; } GraphicsHead;

#define SRCCOPY 0x00CC0020
#define STOCK 0x10000 /* stock object handles: STOCK + GetStockObject index */
#define WHITE_BRUSH 0
#define NULL_BRUSH 5
#define WHITE_PEN 6
#define BLACK_PEN 7
#define NULL_PEN 8
#define DC_BRUSH 18

typedef struct { GpGraphics *g; int pen, brush; unsigned int color; GpRegion *clip; } DC;

static DC *dcs;
static int ndcs;
static GpRegion **regions;
static int nregions;

/* The DC of a graphics, made with GDI's defaults on first use. */
static DC *dc_of(GpGraphics *g)
{
	for (int i = 0; i < ndcs; i++)
		if (dcs[i].g == g) return &dcs[i];
	dcs = realloc(dcs, ++ndcs * sizeof(DC));
	dcs[ndcs - 1] = (DC){ g, STOCK + BLACK_PEN, STOCK + WHITE_BRUSH, 0xFFFFFF, NULL };
	return &dcs[ndcs - 1];
}

static DC *dc_of_int(int hdc)
{
	for (int i = 0; i < ndcs; i++)
		if ((uint32_t)(uintptr_t)dcs[i].g == (uint32_t)hdc) return &dcs[i];
	return NULL;
}

static GpRegion *region(int h)
{
	return h > 0 && h <= nregions ? regions[h - 1] : NULL;
}

/* COLORREF 0x00BBGGRR -> opaque ARGB */
static unsigned int argb(unsigned int c)
{
	return 0xFF000000u | (c & 0xFF) << 16 | (c & 0xFF00) | (c >> 16 & 0xFF);
}

int BitBlt(GpGraphics *dest, int x, int y, int width, int height, GpGraphics *src, int xsrc, int ysrc, int rop)
{
	if (rop != SRCCOPY || !dest || !src) return 0;
	void *cr = ((GraphicsHead *)dest)->ct, *from = cairo_get_target(((GraphicsHead *)src)->ct);
	cairo_surface_flush(from);
	cairo_save(cr);
	cairo_identity_matrix(cr);
	cairo_set_operator(cr, 1 /* CAIRO_OPERATOR_SOURCE */);
	cairo_set_source_surface(cr, from, x - xsrc, y - ysrc);
	cairo_rectangle(cr, x, y, width, height);
	cairo_fill(cr);
	cairo_restore(cr);
	cairo_surface_flush(cairo_get_target(cr));
	return 1;
}

int GetStockObject(int index)
{
	return (index >= WHITE_BRUSH && index <= NULL_PEN) || index == DC_BRUSH ? STOCK + index : 0;
}

/* Selects a stock pen or brush; returns the one selected before. */
int SelectObject(GpGraphics *hdc, int object)
{
	DC *dc = dc_of(hdc);
	int old, index = object - STOCK;
	if (index >= WHITE_PEN && index <= NULL_PEN) {
		old = dc->pen;
		dc->pen = object;
	} else if ((index >= WHITE_BRUSH && index <= NULL_BRUSH) || index == DC_BRUSH) {
		old = dc->brush;
		dc->brush = object;
	} else
		return 0;
	return old;
}

int SetDCBrushColor(GpGraphics *hdc, int colorref)
{
	DC *dc = dc_of(hdc);
	unsigned int old = dc->color;
	dc->color = (unsigned int)colorref & 0xFFFFFF;
	return (int)old;
}

/* nPolyFillMode 1 ALTERNATE, 2 WINDING */
int CreatePolygonRgn(const POINT *points, int count, int fillMode)
{
	GpPath *path;
	GpRegion *rgn;
	if (GdipCreatePath(fillMode == 2 ? 1 : 0, &path) != 0) return 0;
	GdipAddPathPolygonI(path, points, count);
	int status = GdipCreateRegionPath(path, &rgn);
	GdipDeletePath(path);
	if (status != 0) return 0;
	int h = 0;
	while (h < nregions && regions[h]) h++;
	if (h == nregions) regions = realloc(regions, ++nregions * sizeof(GpRegion *));
	regions[h] = rgn;
	return h + 1;
}

/* Modes RGN_AND 1, RGN_OR 2, RGN_XOR 3, RGN_DIFF 4 are GDI+'s Intersect, Union, Xor and
   Exclude; RGN_COPY 5 copies hrgnSrc1. Returns COMPLEXREGION, or ERROR. */
int CombineRgn(int dest, int src1, int src2, int mode)
{
	GpRegion *d = region(dest), *s1 = region(src1), *s2 = region(src2);
	if (!d || !s1 || (mode != 5 && !s2)) return 0;
	if (d != s1) GdipCombineRegionRegion(d, s1, 0 /* Replace */);
	if (mode != 5 && GdipCombineRegionRegion(d, s2, mode) != 0) return 0;
	return 3;
}

/* The DC keeps a copy of the region; 0 removes the clip. */
int SelectClipRgn(int hdc, int rgn)
{
	DC *dc = dc_of_int(hdc);
	if (!dc) return 0;
	if (dc->clip) GdipDeleteRegion(dc->clip);
	dc->clip = NULL;
	if (!rgn) return 2;
	if (!region(rgn) || GdipCloneRegion(region(rgn), &dc->clip) != 0) return 0;
	return 3;
}

/* Frees a region, whose handle is then reused; stock objects are not freed. A DC keeps its own
   copy of its clip region. */
int DeleteObject(int object)
{
	GpRegion *r = region(object);
	if (!r) return object > STOCK;
	GdipDeleteRegion(r);
	regions[object - 1] = NULL;
	return 1;
}

static const unsigned int stock_brushes[] = { 0xFFFFFF, 0xC0C0C0, 0x808080, 0x404040, 0x000000 };

/* Fills each polygon with the DC's brush (ALTERNATE) and outlines it with its pen, in device
   pixels, inside the DC's clip region. libgdiplus refuses drawing on a graphics while its HDC
   is out, so this draws through a new graphics made from the HDC, as GDI+ does on Windows. */
int PolyPolygon(int hdc, const POINT *points, const int *counts, int count)
{
	DC *dc = dc_of_int(hdc);
	GpBrush *brush = NULL;
	GpPen *pen = NULL;
	GpGraphics *g;
	if (!dc || GdipCreateFromHDC(dc->g, &g) != 0) return 0;
	int b = dc->brush - STOCK, p = dc->pen - STOCK;
	if (b == DC_BRUSH) GdipCreateSolidFill(argb(dc->color), &brush);
	else if (b != NULL_BRUSH) GdipCreateSolidFill(argb(stock_brushes[b]), &brush);
	if (p != NULL_PEN) GdipCreatePen1(p == WHITE_PEN ? 0xFFFFFFFF : 0xFF000000, 1, 2 /* UnitPixel */, &pen);
	GdipSetSmoothingMode(g, 3 /* None */);
	if (dc->clip) GdipSetClipRegion(g, dc->clip, 0 /* Replace */);
	for (int i = 0; i < count; points += counts[i++]) {
		if (brush) GdipFillPolygonI(g, brush, points, counts[i], 0 /* Alternate */);
		if (pen) GdipDrawPolygonI(g, pen, points, counts[i]);
	}
	GdipDeleteGraphics(g);
	if (brush) GdipDeleteBrush(brush);
	if (pen) GdipDeletePen(pen);
	return 1;
}
