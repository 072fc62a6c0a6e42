/*
 * libgdi32.so: a stand-in for the Windows gdi32 and user32 DLLs, for running the program under
 * Mono on Linux. It is not a renderer: device contexts, pens and fonts are only handles, and
 * nothing is drawn on screen. The one real piece of work is the enhanced metafile (EMF): a DC from
 * CreateEnhMetaFileA records MoveToEx, LineTo, TextOutA and the pens, fonts, colours and mapping
 * set on it as EMF records, and CloseEnhMetaFile writes a valid .emf file.
 *
 * This library holds every function and all the state. libuser32.so (user32.c) is a thin library
 * that only links to this one, so P/Invoke through either name reaches the same handle table.
 *
 * Handles are small positive integers (the VB code keeps them in Integer). The exported names and
 * C signatures follow the Declare lines in src/ModuleAPI.vb and src/MDIParent1.vb: VB Integer is
 * int32_t, IntPtr is intptr_t, String is a char* (Mono passes UTF-8), ByRef RECT is a RECT*.
 */
#include <stdint.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>

#define API __attribute__((visibility("default")))

typedef struct { int32_t left, top, right, bottom; } RECT;

/* The fixed screen every DC answers for: 1920x1080 pixels, 508x286 mm, 96 dpi. */
enum { SCREEN_W = 1920, SCREEN_H = 1080, SCREEN_MM_W = 508, SCREEN_MM_H = 286, SCREEN_DPI = 96 };

/* EMF record types (MS-EMF 2.1.1) and the few other constants used here. */
enum {
    EMR_HEADER = 1, EMR_SETWINDOWEXTEX = 9, EMR_SETVIEWPORTEXTEX = 11, EMR_EOF = 14,
    EMR_SETMAPMODE = 17, EMR_SETBKMODE = 18, EMR_SETTEXTCOLOR = 24, EMR_MOVETOEX = 27,
    EMR_SAVEDC = 33, EMR_RESTOREDC = 34, EMR_SELECTOBJECT = 37, EMR_CREATEPEN = 38,
    EMR_DELETEOBJECT = 40, EMR_LINETO = 54, EMR_GDICOMMENT = 70,
    EMR_EXTCREATEFONTINDIRECTW = 82, EMR_EXTTEXTOUTW = 84
};
#define EMF_SIGNATURE 0x464D4520u /* " EMF" */
#define STOCK_OBJECT 0x80000000u
#define BLACK_PEN 7
#define SYSTEM_FONT 13
#define MM_TEXT 1
#define MM_ISOTROPIC 7
#define MM_ANISOTROPIC 8

enum kind { K_FREE, K_DC, K_PEN, K_FONT, K_EMF };

typedef struct { unsigned char *p; size_t len, cap; } buf_t;

typedef struct { int32_t h, ih; } objmap_t; /* a GDI handle and its index in the metafile */

typedef struct {
    int32_t pen, font, text_color, bk_mode, map_mode;
    int32_t wext_x, wext_y, vext_x, vext_y;
    /* only for a metafile recording DC */
    int recording;
    FILE *file;
    RECT frame;
    int has_frame;
    buf_t rec;
    uint32_t nrec;
    int32_t next_ih;
    objmap_t *map;
    int nmap;
    int32_t bounds[4];
    int has_bounds;
} dc_t;

typedef struct {
    int kind;
    int stock;
    int32_t pen_style, pen_width, color; /* pen */
    int32_t lf[5];                       /* font: height, width, escapement, orientation, weight */
    unsigned char lfb[8];                /* italic, underline, strikeout, charset, out/clip prec, quality, pitch */
    uint16_t face[32];
    dc_t *dc;
    unsigned char *emf;                  /* metafile bytes */
    size_t emf_len;
} obj_t;

static obj_t *objs;
static int nobjs;
static int32_t stock_pen, stock_font;

/* ---- small helpers ---- */

static void buf_put(buf_t *b, const void *data, size_t n)
{
    if (b->len + n > b->cap) {
        size_t cap = b->cap ? b->cap : 1024;
        while (cap < b->len + n)
            cap *= 2;
        b->p = realloc(b->p, cap);
        if (!b->p)
            abort();
        b->cap = cap;
    }
    memcpy(b->p + b->len, data, n);
    b->len += n;
}

static void put32(unsigned char *p, uint32_t v) { memcpy(p, &v, 4); }
static uint32_t get32(const unsigned char *p) { uint32_t v; memcpy(&v, p, 4); return v; }

static int32_t new_handle(int kind)
{
    int i;
    for (i = 1; i < nobjs; i++)
        if (objs[i].kind == K_FREE)
            break;
    if (i >= nobjs) {
        int n = nobjs ? nobjs * 2 : 64;
        objs = realloc(objs, n * sizeof *objs);
        if (!objs)
            abort();
        memset(objs + nobjs, 0, (n - nobjs) * sizeof *objs);
        i = nobjs ? nobjs : 1;
        nobjs = n;
    }
    memset(&objs[i], 0, sizeof objs[i]);
    objs[i].kind = kind;
    return i;
}

static void init_stock(void)
{
    if (stock_pen)
        return;
    stock_pen = new_handle(K_PEN);
    objs[stock_pen].stock = 1;
    stock_font = new_handle(K_FONT);
    objs[stock_font].stock = 1;
}

static obj_t *get(intptr_t h, int kind)
{
    init_stock();
    if (h <= 0 || h >= nobjs || objs[h].kind != kind)
        return NULL;
    return &objs[h];
}

static dc_t *get_dc(intptr_t h)
{
    obj_t *o = get(h, K_DC);
    return o ? o->dc : NULL;
}

static int32_t new_dc(void)
{
    int32_t h;
    dc_t *dc = calloc(1, sizeof *dc);
    if (!dc)
        abort();
    init_stock();
    h = new_handle(K_DC);
    dc->pen = stock_pen;
    dc->font = stock_font;
    dc->bk_mode = 2; /* OPAQUE */
    dc->map_mode = MM_TEXT;
    dc->wext_x = dc->wext_y = dc->vext_x = dc->vext_y = 1;
    objs[h].dc = dc;
    return h;
}

static void free_dc(int32_t h)
{
    dc_t *dc = objs[h].dc;
    if (dc->file)
        fclose(dc->file);
    free(dc->rec.p);
    free(dc->map);
    free(dc);
    memset(&objs[h], 0, sizeof objs[h]);
}

/* Decodes UTF-8 into at most max UTF-16 code units; a byte that is not UTF-8 is taken as Latin-1. */
static int utf8_to_utf16(const char *s, uint16_t *out, int max)
{
    const unsigned char *p = (const unsigned char *)s;
    int n = 0;
    while (p && *p && n < max) {
        uint32_t c = *p;
        int need = c >= 0xF0 && c < 0xF8 ? 3 : c >= 0xE0 && c < 0xF0 ? 2 : c >= 0xC2 && c < 0xE0 ? 1 : 0;
        int i;
        for (i = 1; i <= need && (p[i] & 0xC0) == 0x80; i++)
            ;
        if (need && i > need) {
            c &= 0x3Fu >> need;
            for (i = 1; i <= need; i++)
                c = (c << 6) | (p[i] & 0x3Fu);
            p += need + 1;
        } else {
            p++;
        }
        if (c >= 0x10000) {
            if (n + 2 > max)
                break;
            c -= 0x10000;
            out[n++] = (uint16_t)(0xD800 | (c >> 10));
            out[n++] = (uint16_t)(0xDC00 | (c & 0x3FF));
        } else {
            out[n++] = (uint16_t)c;
        }
    }
    return n;
}

/* Opens a file named the Windows way: backslashes become slashes. */
static FILE *open_file(const char *name, const char *mode)
{
    FILE *f;
    char *path = strdup(name), *c;
    if (!path)
        return NULL;
    for (c = path; *c; c++)
        if (*c == '\\')
            *c = '/';
    f = fopen(path, mode);
    free(path);
    return f;
}

/* ---- recording ---- */

/* Appends one record: its type, its size and n parameter words. */
static void record(dc_t *dc, uint32_t type, int n, const int32_t *params)
{
    unsigned char head[8];
    put32(head, type);
    put32(head + 4, 8 + 4 * n);
    buf_put(&dc->rec, head, 8);
    buf_put(&dc->rec, params, 4 * n);
    dc->nrec++;
}

static void record1(dc_t *dc, uint32_t type, int32_t a) { record(dc, type, 1, &a); }

static void record2(dc_t *dc, uint32_t type, int32_t a, int32_t b)
{
    int32_t p[2] = { a, b };
    record(dc, type, 2, p);
}

/* Logical to device (reference screen pixel) coordinates, for the header bounds. */
static void add_bounds(dc_t *dc, int32_t x, int32_t y)
{
    if (dc->map_mode == MM_ISOTROPIC || dc->map_mode == MM_ANISOTROPIC) {
        if (dc->wext_x)
            x = (int32_t)((int64_t)x * dc->vext_x / dc->wext_x);
        if (dc->wext_y)
            y = (int32_t)((int64_t)y * dc->vext_y / dc->wext_y);
    }
    if (!dc->has_bounds) {
        dc->bounds[0] = dc->bounds[2] = x;
        dc->bounds[1] = dc->bounds[3] = y;
        dc->has_bounds = 1;
        return;
    }
    if (x < dc->bounds[0]) dc->bounds[0] = x;
    if (y < dc->bounds[1]) dc->bounds[1] = y;
    if (x > dc->bounds[2]) dc->bounds[2] = x;
    if (y > dc->bounds[3]) dc->bounds[3] = y;
}

static void record_pen(dc_t *dc, int32_t ih, obj_t *o)
{
    int32_t p[5] = { ih, o->pen_style, o->pen_width, 0, o->color };
    record(dc, EMR_CREATEPEN, 5, p);
}

static void record_font(dc_t *dc, int32_t ih, obj_t *o)
{
    int32_t p[1 + 23]; /* ih and a LOGFONTW of 92 bytes */
    memset(p, 0, sizeof p);
    p[0] = ih;
    memcpy(p + 1, o->lf, 20);
    memcpy((unsigned char *)(p + 6), o->lfb, 8);
    memcpy((unsigned char *)(p + 8), o->face, 64);
    record(dc, EMR_EXTCREATEFONTINDIRECTW, 24, p);
}

/* The metafile index of a pen or font, creating it in the metafile on first use. */
static int32_t object_index(dc_t *dc, int32_t h)
{
    obj_t *o = &objs[h];
    int i;
    if (o->stock)
        return (int32_t)(STOCK_OBJECT | (o->kind == K_PEN ? BLACK_PEN : SYSTEM_FONT));
    for (i = 0; i < dc->nmap; i++)
        if (dc->map[i].h == h)
            return dc->map[i].ih;
    dc->map = realloc(dc->map, (dc->nmap + 1) * sizeof *dc->map);
    if (!dc->map)
        abort();
    dc->map[dc->nmap].h = h;
    dc->map[dc->nmap].ih = dc->next_ih++;
    if (o->kind == K_PEN)
        record_pen(dc, dc->map[dc->nmap].ih, o);
    else
        record_font(dc, dc->map[dc->nmap].ih, o);
    return dc->map[dc->nmap++].ih;
}

/* ---- user32 ---- */

API int32_t GetKeyState(intptr_t nVirtKey) { (void)nVirtKey; return 0; }

API intptr_t GetDC(intptr_t hwnd) { (void)hwnd; return new_dc(); }

API int32_t ReleaseDC(intptr_t hwnd, intptr_t hdc)
{
    dc_t *dc = get_dc(hdc);
    (void)hwnd;
    if (!dc || dc->recording)
        return 0;
    free_dc((int32_t)hdc);
    return 1;
}

API int32_t SetRect(RECT *r, int32_t x1, int32_t y1, int32_t x2, int32_t y2)
{
    if (!r)
        return 0;
    r->left = x1;
    r->top = y1;
    r->right = x2;
    r->bottom = y2;
    return 1;
}

API int32_t DeleteEnhMetaFile(int32_t hemf);
/* As on Windows, the clipboard owns the metafile that SetClipboardData is given and frees it when
   it is emptied or given another. */
static int32_t clip_emf;
API int32_t OpenClipboard(intptr_t hwnd) { (void)hwnd; return 1; }
API int32_t CloseClipboard(void) { return 1; }
API int32_t EmptyClipboard(void) { DeleteEnhMetaFile(clip_emf); clip_emf = 0; return 1; }
API intptr_t SetClipboardData(int32_t wFormat, intptr_t hMem)
{
    (void)wFormat;
    if (clip_emf != (int32_t)hMem)
        DeleteEnhMetaFile(clip_emf);
    clip_emf = (int32_t)hMem;
    return hMem;
}
/* The metafile held is never answered: the clipboard reads as empty of metafiles. */
API int32_t IsClipboardFormatAvailable(int32_t wFormat) { (void)wFormat; return 0; }
API int32_t GetClipboardData(int32_t wFormat) { (void)wFormat; return 0; }

/* ---- gdi32: device contexts and objects ---- */

API int32_t GetDeviceCaps(intptr_t hdc, int32_t nIndex)
{
    (void)hdc;
    switch (nIndex) {
    case 4: return SCREEN_MM_W;  /* HORZSIZE */
    case 6: return SCREEN_MM_H;  /* VERTSIZE */
    case 8: return SCREEN_W;     /* HORZRES */
    case 10: return SCREEN_H;    /* VERTRES */
    case 12: return 32;          /* BITSPIXEL */
    case 14: return 1;           /* PLANES */
    case 88: return SCREEN_DPI;  /* LOGPIXELSX */
    case 90: return SCREEN_DPI;  /* LOGPIXELSY */
    default: return 0;
    }
}

API int32_t CreatePen(int32_t nPenStyle, int32_t nWidth, int32_t crColor)
{
    int32_t h;
    init_stock();
    h = new_handle(K_PEN);
    objs[h].pen_style = nPenStyle;
    objs[h].pen_width = nWidth;
    objs[h].color = crColor;
    return h;
}

API int32_t CreateFontA(int32_t H, int32_t W, int32_t E, int32_t O, int32_t PS, int32_t I,
                        int32_t U, int32_t S, int32_t C, int32_t OP, int32_t CP, int32_t Q,
                        int32_t PAF, const char *F)
{
    int32_t h;
    obj_t *o;
    init_stock();
    h = new_handle(K_FONT);
    o = &objs[h];
    o->lf[0] = H;
    o->lf[1] = W;
    o->lf[2] = E;
    o->lf[3] = O;
    o->lf[4] = PS;
    o->lfb[0] = (unsigned char)(I != 0);
    o->lfb[1] = (unsigned char)(U != 0);
    o->lfb[2] = (unsigned char)(S != 0);
    o->lfb[3] = (unsigned char)C;
    o->lfb[4] = (unsigned char)OP;
    o->lfb[5] = (unsigned char)CP;
    o->lfb[6] = (unsigned char)Q;
    o->lfb[7] = (unsigned char)PAF;
    utf8_to_utf16(F, o->face, 31);
    return h;
}

API int32_t SelectObject(intptr_t hdc, intptr_t hObject)
{
    dc_t *dc = get_dc(hdc);
    int32_t prev, *slot;
    if (!dc || hObject <= 0 || hObject >= nobjs)
        return 0;
    if (objs[hObject].kind == K_PEN)
        slot = &dc->pen;
    else if (objs[hObject].kind == K_FONT)
        slot = &dc->font;
    else
        return 0;
    prev = *slot;
    *slot = (int32_t)hObject;
    if (dc->recording)
        record1(dc, EMR_SELECTOBJECT, object_index(dc, (int32_t)hObject));
    return prev;
}

API int32_t DeleteObject(intptr_t hObject)
{
    int i, j;
    if (hObject <= 0 || hObject >= nobjs)
        return 1;
    if ((objs[hObject].kind != K_PEN && objs[hObject].kind != K_FONT) || objs[hObject].stock)
        return 1;
    /* A metafile that used the object gets an EMR_DELETEOBJECT (unless it is still selected). */
    for (i = 1; i < nobjs; i++) {
        dc_t *dc = objs[i].kind == K_DC ? objs[i].dc : NULL;
        if (!dc)
            continue;
        for (j = 0; j < dc->nmap; j++) {
            if (dc->map[j].h != hObject)
                continue;
            if (dc->pen != hObject && dc->font != hObject)
                record1(dc, EMR_DELETEOBJECT, dc->map[j].ih);
            dc->map[j] = dc->map[--dc->nmap];
            break;
        }
        if (dc->pen == hObject)
            dc->pen = stock_pen;
        if (dc->font == hObject)
            dc->font = stock_font;
    }
    memset(&objs[hObject], 0, sizeof objs[hObject]);
    return 1;
}

API int32_t SetTextColor(intptr_t hdc, int32_t crColor)
{
    dc_t *dc = get_dc(hdc);
    int32_t prev;
    if (!dc)
        return -1; /* CLR_INVALID */
    prev = dc->text_color;
    dc->text_color = crColor;
    if (dc->recording)
        record1(dc, EMR_SETTEXTCOLOR, crColor);
    return prev;
}

API int32_t SetBkMode(intptr_t hdc, int32_t nBkMode)
{
    dc_t *dc = get_dc(hdc);
    int32_t prev;
    if (!dc)
        return 0;
    prev = dc->bk_mode;
    dc->bk_mode = nBkMode;
    if (dc->recording)
        record1(dc, EMR_SETBKMODE, nBkMode);
    return prev;
}

API int32_t SetMapMode(intptr_t hdc, int32_t nMapMode)
{
    dc_t *dc = get_dc(hdc);
    int32_t prev;
    if (!dc)
        return 0;
    prev = dc->map_mode;
    dc->map_mode = nMapMode;
    if (dc->recording)
        record1(dc, EMR_SETMAPMODE, nMapMode);
    return prev;
}

/* The last parameter is Windows' LPSIZE for the previous extent; the VB code passes 0. */
API int32_t SetWindowExtEx(intptr_t hdc, int32_t nX, int32_t nY, int32_t Null)
{
    dc_t *dc = get_dc(hdc);
    (void)Null;
    if (!dc)
        return 0;
    dc->wext_x = nX;
    dc->wext_y = nY;
    if (dc->recording)
        record2(dc, EMR_SETWINDOWEXTEX, nX, nY);
    return 1;
}

API int32_t SetViewportExtEx(intptr_t hdc, int32_t nX, int32_t nY, int32_t Null)
{
    dc_t *dc = get_dc(hdc);
    (void)Null;
    if (!dc)
        return 0;
    dc->vext_x = nX;
    dc->vext_y = nY;
    if (dc->recording)
        record2(dc, EMR_SETVIEWPORTEXTEX, nX, nY);
    return 1;
}

/* ---- gdi32: drawing (recorded only on a metafile DC) ---- */

API int32_t MoveToEx(intptr_t hdc, int32_t x, int32_t y, int32_t Null)
{
    dc_t *dc = get_dc(hdc);
    (void)Null;
    if (!dc)
        return 0;
    if (dc->recording) {
        record2(dc, EMR_MOVETOEX, x, y);
        add_bounds(dc, x, y);
    }
    return 1;
}

API int32_t LineTo(intptr_t hdc, int32_t x, int32_t y)
{
    dc_t *dc = get_dc(hdc);
    if (!dc)
        return 0;
    if (dc->recording) {
        record2(dc, EMR_LINETO, x, y);
        add_bounds(dc, x, y);
    }
    return 1;
}

/*
 * Recorded as EMR_EXTTEXTOUTW. nCount counts characters; the VB code sometimes passes one more
 * than the string has (Len(Str(n)) counts Str's leading space), so the string's end also ends it.
 */
API int32_t TextOutA(intptr_t hdc, int32_t x, int32_t y, const char *lpString, int32_t nCount)
{
    dc_t *dc = get_dc(hdc);
    uint16_t *text;
    unsigned char *r;
    int n, i, size, str_size;
    int32_t height = 16, advance;
    float scale_x = SCREEN_MM_W * 100.0f / SCREEN_W, scale_y = SCREEN_MM_H * 100.0f / SCREEN_H;
    if (!dc || nCount < 0)
        return 0;
    if (!dc->recording || nCount == 0 || !lpString)
        return 1;
    text = calloc((size_t)nCount + 1, sizeof *text);
    if (!text)
        abort();
    n = utf8_to_utf16(lpString, text, nCount);
    if (!objs[dc->font].stock && objs[dc->font].lf[0])
        height = abs(objs[dc->font].lf[0]);
    advance = objs[dc->font].lf[1] && !objs[dc->font].stock ? abs(objs[dc->font].lf[1]) : (height + 1) / 2;

    str_size = (n * 2 + 3) & ~3;
    size = 76 + str_size + 4 * n;
    r = calloc(1, (size_t)size);
    if (!r)
        abort();
    put32(r, EMR_EXTTEXTOUTW);
    put32(r + 4, (uint32_t)size);
    put32(r + 8, 0);                      /* rclBounds: not computed */
    put32(r + 12, 0);
    put32(r + 16, (uint32_t)-1);
    put32(r + 20, (uint32_t)-1);
    put32(r + 24, 1);                     /* iGraphicsMode: GM_COMPATIBLE */
    memcpy(r + 28, &scale_x, 4);          /* exScale, eyScale: .01 mm per device pixel */
    memcpy(r + 32, &scale_y, 4);
    put32(r + 36, (uint32_t)x);           /* EmrText: reference point */
    put32(r + 40, (uint32_t)y);
    put32(r + 44, (uint32_t)n);           /* nChars */
    put32(r + 48, 76);                    /* offString */
    put32(r + 52, 0);                     /* fOptions */
    put32(r + 56, 0);                     /* rcl: no clipping rectangle */
    put32(r + 60, 0);
    put32(r + 64, (uint32_t)-1);
    put32(r + 68, (uint32_t)-1);
    put32(r + 72, (uint32_t)(76 + str_size)); /* offDx */
    memcpy(r + 76, text, (size_t)n * 2);
    for (i = 0; i < n; i++)
        put32(r + 76 + str_size + 4 * i, (uint32_t)advance);
    buf_put(&dc->rec, r, (size_t)size);
    dc->nrec++;
    add_bounds(dc, x, y);
    add_bounds(dc, x + advance * n, y + height);
    free(r);
    free(text);
    return 1;
}

/* ---- gdi32: enhanced metafiles ---- */

API int32_t CreateEnhMetaFileA(intptr_t hdcRef, const char *lpFileName, const RECT *lpRect,
                               const char *lpDescription)
{
    int32_t h;
    dc_t *dc;
    FILE *f = NULL;
    /* The description is left out of the file: libgdiplus (6.1) loops forever drawing an EMF whose
     * header carries one. The reference DC is always the fixed screen. */
    (void)hdcRef;
    (void)lpDescription;
    /* Windows creates the file at once, so a name that cannot be written fails here. */
    if (lpFileName && *lpFileName) {
        f = open_file(lpFileName, "wb");
        if (!f)
            return 0;
    }
    h = new_dc();
    dc = objs[h].dc;
    dc->recording = 1;
    dc->file = f;
    dc->next_ih = 1; /* index 0 is reserved for the metafile itself */
    if (lpRect) {
        dc->frame = *lpRect;
        dc->has_frame = 1;
    }
    return h;
}

API int32_t CloseEnhMetaFile(intptr_t hdc)
{
    dc_t *dc = get_dc(hdc);
    unsigned char head[88], eof[20];
    int32_t h, frame[4], b[4] = { 0, 0, -1, -1 };
    uint32_t total;
    buf_t out = { 0 };
    int i;
    if (!dc || !dc->recording)
        return 0;
    if (dc->has_bounds)
        memcpy(b, dc->bounds, sizeof b);
    if (dc->has_frame) {
        frame[0] = dc->frame.left;
        frame[1] = dc->frame.top;
        frame[2] = dc->frame.right;
        frame[3] = dc->frame.bottom;
    } else { /* no frame given: the bounds, in .01 mm */
        frame[0] = b[0] * SCREEN_MM_W * 100 / SCREEN_W;
        frame[1] = b[1] * SCREEN_MM_H * 100 / SCREEN_H;
        frame[2] = b[2] * SCREEN_MM_W * 100 / SCREEN_W;
        frame[3] = b[3] * SCREEN_MM_H * 100 / SCREEN_H;
    }
    total = 88 + (uint32_t)dc->rec.len + 20;

    memset(head, 0, sizeof head);
    put32(head, EMR_HEADER);
    put32(head + 4, 88);                              /* nSize: no description, no extensions */
    for (i = 0; i < 4; i++) {
        put32(head + 8 + 4 * i, (uint32_t)b[i]);       /* rclBounds, device pixels */
        put32(head + 24 + 4 * i, (uint32_t)frame[i]);  /* rclFrame, .01 mm */
    }
    put32(head + 40, EMF_SIGNATURE);
    put32(head + 44, 0x10000);                        /* nVersion */
    put32(head + 48, total);                          /* nBytes */
    put32(head + 52, dc->nrec + 2);                   /* nRecords, with header and EOF */
    head[56] = (unsigned char)(dc->next_ih & 0xFF);   /* nHandles (16 bits), sReserved 0 */
    head[57] = (unsigned char)((dc->next_ih >> 8) & 0xFF);
    /* nDescription, offDescription and nPalEntries stay 0 */
    put32(head + 72, SCREEN_W);                       /* szlDevice */
    put32(head + 76, SCREEN_H);
    put32(head + 80, SCREEN_MM_W);                    /* szlMillimeters */
    put32(head + 84, SCREEN_MM_H);

    memset(eof, 0, sizeof eof);
    put32(eof, EMR_EOF);
    put32(eof + 4, 20);
    put32(eof + 8, 0);  /* nPalEntries */
    put32(eof + 12, 16); /* offPalEntries */
    put32(eof + 16, 20); /* nSizeLast */

    buf_put(&out, head, sizeof head);
    if (dc->rec.len)
        buf_put(&out, dc->rec.p, dc->rec.len);
    buf_put(&out, eof, sizeof eof);

    if (dc->file) {
        size_t w = fwrite(out.p, 1, out.len, dc->file);
        int bad = fclose(dc->file) != 0 || w != out.len;
        dc->file = NULL;
        if (bad) {
            free(out.p);
            free_dc((int32_t)hdc);
            return 0;
        }
    }
    free_dc((int32_t)hdc);
    h = new_handle(K_EMF);
    objs[h].emf = out.p;
    objs[h].emf_len = out.len;
    return h;
}

API int32_t GetEnhMetaFileA(const char *lpszMetaFile)
{
    FILE *f;
    long len;
    unsigned char *p;
    int32_t h;
    if (!lpszMetaFile || !(f = open_file(lpszMetaFile, "rb")))
        return 0;
    if (fseek(f, 0, SEEK_END) != 0 || (len = ftell(f)) < 88 || fseek(f, 0, SEEK_SET) != 0) {
        fclose(f);
        return 0;
    }
    p = malloc((size_t)len);
    if (!p || fread(p, 1, (size_t)len, f) != (size_t)len) {
        free(p);
        fclose(f);
        return 0;
    }
    fclose(f);
    if (get32(p) != EMR_HEADER || get32(p + 40) != EMF_SIGNATURE || get32(p + 4) < 88
        || get32(p + 48) < get32(p + 4) || get32(p + 48) > (uint32_t)len) {
        free(p);
        return 0;
    }
    h = new_handle(K_EMF);
    objs[h].emf = p;
    objs[h].emf_len = get32(p + 48);
    return h;
}

API int32_t DeleteEnhMetaFile(int32_t hemf)
{
    obj_t *o = get(hemf, K_EMF);
    if (!o)
        return 0;
    free(o->emf);
    memset(o, 0, sizeof *o);
    return 1;
}

API int32_t GetEnhMetaFileHeader(int32_t hemf, int32_t cbBuffer, void *lpemh)
{
    obj_t *o = get(hemf, K_EMF);
    uint32_t size;
    if (!o)
        return 0;
    size = get32(o->emf + 4);
    if (!lpemh)
        return (int32_t)size;
    if (cbBuffer < 88)
        return 0;
    if ((uint32_t)cbBuffer < size)
        size = (uint32_t)cbBuffer;
    memcpy(lpemh, o->emf, size);
    return (int32_t)size;
}

/* The records whose first parameter is an object-table index (MS-EMF 2.3.7 and 2.3.8). */
static int has_object_index(uint32_t type)
{
    switch (type) {
    case 37: case 38: case 39: case 40: case 48: case 49: case 50: case 51: case 82:
    case 93: case 94: case 95: case 99: case 100: case 101: case 111: case 122:
        return 1;
    default:
        return 0;
    }
}

/*
 * Appends the drawing records of a metafile (not its header or EOF) to a recording DC, between
 * EMR_SAVEDC and EMR_RESTOREDC, with its object indexes moved past the ones this DC already uses.
 * EMF+ comments are left out. The drawing is not scaled into lpRect.
 */
API int32_t PlayEnhMetaFile(intptr_t hdc, int32_t hemf, const RECT *lpRect)
{
    dc_t *dc = get_dc(hdc);
    obj_t *o = get(hemf, K_EMF);
    size_t pos;
    int32_t base, top = 0;
    if (!dc || !o)
        return 0;
    if (!dc->recording)
        return 1; /* nothing to draw on */
    base = dc->next_ih - 1;
    record(dc, EMR_SAVEDC, 0, NULL);
    for (pos = get32(o->emf + 4); pos + 8 <= o->emf_len;) {
        unsigned char *r = o->emf + pos;
        uint32_t type = get32(r), size = get32(r + 4);
        if (size < 8 || (size & 3) || pos + size > o->emf_len || type == EMR_EOF)
            break;
        pos += size;
        if (type == EMR_HEADER)
            continue;
        if (type == EMR_GDICOMMENT && size >= 16 && get32(r + 12) == 0x2B464D45) /* "EMF+" */
            continue;
        buf_put(&dc->rec, r, size);
        dc->nrec++;
        if (size >= 12 && has_object_index(type)) {
            unsigned char *copy = dc->rec.p + dc->rec.len - size;
            uint32_t ih = get32(copy + 8);
            if (!(ih & STOCK_OBJECT)) {
                put32(copy + 8, ih + (uint32_t)base);
                if ((int32_t)ih > top)
                    top = (int32_t)ih;
            }
        } else if (size >= 32 && (type == 71 || type == 72)) { /* EMR_FILLRGN, EMR_FRAMERGN */
            unsigned char *copy = dc->rec.p + dc->rec.len - size;
            uint32_t ih = get32(copy + 28);
            put32(copy + 28, ih + (uint32_t)base);
            if ((int32_t)ih > top)
                top = (int32_t)ih;
        }
    }
    record1(dc, EMR_RESTOREDC, -1);
    dc->next_ih = base + 1 + top;
    if (lpRect) {
        add_bounds(dc, lpRect->left, lpRect->top);
        add_bounds(dc, lpRect->right, lpRect->bottom);
    }
    return 1;
}
