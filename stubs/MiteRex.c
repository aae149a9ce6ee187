/* Stand-in for the native skin engine Interop.MiteRex.dll, a Windows renderer that can't be had
 * here. It holds only the members that the project calls. A skin file is plain text, one entry a
 * line, '#' starts a comment line:
 *   <field> <width> <height> <RRGGBB>   an image field of SkinMenuStrip / SkinToolBar
 *                                       (array elements as MenuBarItem.3)
 *   <field> <number>                    an int field (nItemLeftWidth)
 *   <field> <RRGGBB>                    a TextStyle field (TextNormal)
 * Drawing goes to the libgdiplus graphics handle that Mono's Graphics.GetHdc() returns. */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <stddef.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>

#pragma pack(push, 1)
typedef struct { int Left, Top, Right, Bottom; } RECT;
typedef struct {
    void *ImageObject;
    RECT rect;
    int nTopHeight, nBottomHeight, nLeftWidth, nRightWidth;
    int bLeftEdgeStretch, bRightEdgeStretch, bTopEdgeStretch, bBottomEdgeStretch, bClientAreaStretch;
    char szImageObjectName[260];
} SkinImageBase;
typedef struct { int clrText, clrShadow; } TextStyle;
typedef struct {
    int lMenuBarHeight, lMenuBarItemHeight, lMenuBarItemSpaceBetween;
    SkinImageBase MenuBarBk, MenuBarBkInactive, MenuBarItem[5], MDIRestore[5], MDIMin[5], MDIClose[5];
    SkinImageBase MenuBackground, MenuItem, MenuVBar;
    int nMenuItemHeight;
    SkinImageBase PopupMenuArrow, PopupMenuArrowHighlighted, SeparatorImage;
    int nItemLeftWidth, nItemRightWidth, nItemTopHeight, nItemBottomHeight;
    SkinImageBase CheckImage, RadioImage, CheckImageBk, RadioImageBk;
    TextStyle TextNormal, TextHighlighted, TextDisabled, TextDefault;
    int nTransparency;
} SkinMenuStrip;
typedef struct {
    int lObjectID;
    char szResourceID[255];
    int clrBackground, bTransparent;
    SkinImageBase Background, ToolBarItem[5], DropdownLeft[5], DropdownRight[5], DropdownArrow[5];
    int clrArrow[5];
    SkinImageBase SeparatorImage, SeparatorImageHorz, Gripper, GripperHorz;
} SkinToolBar;
#pragma pack(pop)

enum kind { IMAGE, INT, TEXT };
struct field { const char *name; size_t offset; enum kind kind; int count; };
#define M(f, k, n) { #f, offsetof(SkinMenuStrip, f), k, n }
#define T(f, n) { #f, offsetof(SkinToolBar, f), IMAGE, n }
static const struct field menuFields[] = {
    M(lMenuBarHeight, INT, 1), M(lMenuBarItemHeight, INT, 1), M(lMenuBarItemSpaceBetween, INT, 1),
    M(MenuBarBk, IMAGE, 1), M(MenuBarBkInactive, IMAGE, 1), M(MenuBarItem, IMAGE, 5),
    M(MDIRestore, IMAGE, 5), M(MDIMin, IMAGE, 5), M(MDIClose, IMAGE, 5), M(MenuBackground, IMAGE, 1),
    M(MenuItem, IMAGE, 1), M(MenuVBar, IMAGE, 1), M(nMenuItemHeight, INT, 1),
    M(PopupMenuArrow, IMAGE, 1), M(PopupMenuArrowHighlighted, IMAGE, 1), M(SeparatorImage, IMAGE, 1),
    M(nItemLeftWidth, INT, 1), M(nItemRightWidth, INT, 1), M(nItemTopHeight, INT, 1),
    M(nItemBottomHeight, INT, 1), M(CheckImage, IMAGE, 1), M(RadioImage, IMAGE, 1),
    M(CheckImageBk, IMAGE, 1), M(RadioImageBk, IMAGE, 1), M(TextNormal, TEXT, 1),
    M(TextHighlighted, TEXT, 1), M(TextDisabled, TEXT, 1), M(TextDefault, TEXT, 1),
    M(nTransparency, INT, 1), { NULL, 0, 0, 0 } };
static const struct field toolBarFields[] = {
    T(Background, 1), T(ToolBarItem, 5), T(DropdownLeft, 5), T(DropdownRight, 5),
    T(DropdownArrow, 5), T(SeparatorImage, 1), T(SeparatorImageHorz, 1), T(Gripper, 1),
    T(GripperHorz, 1), { NULL, 0, 0, 0 } };

/* One line of the loaded skin: the values after its name. */
struct entry { char name[64]; char value[3][32]; int count; };
static struct entry skin[512];
static int skinEntries = -1; /* -1: no skin loaded */
static SkinMenuStrip menuBlock;
static SkinToolBar toolBarBlock;

/* The windows handed to the engine and their resource ids. */
struct skinnedWindow { void *hWnd; int nResID; };
struct skinnedWindow skinnedWindows[1024];
int skinnedWindowCount;

static const struct entry *find(const char *name)
{
    for (int i = 0; i < skinEntries; i++)
        if (strcmp(skin[i].name, name) == 0)
            return &skin[i];
    return NULL;
}

int LoadSkinFile(const char *pszFileName, const char *pszPassWord)
{
    char path[4096], line[512];
    snprintf(path, sizeof path, "%s", pszFileName);
    for (char *p = path; *p; p++)
        if (*p == '\\')
            *p = '/';
    FILE *file = fopen(path, "r");
    if (!file)
        return 0;
    int n = 0;
    while (n < 512 && fgets(line, sizeof line, file)) {
        struct entry *e = &skin[n];
        int words = sscanf(line, "%63s %31s %31s %31s", e->name, e->value[0], e->value[1], e->value[2]);
        if (words < 2 || e->name[0] == '#')
            continue;
        e->count = words - 1;
        n++;
    }
    fclose(file);
    skinEntries = n;
    return 1;
}

int LoadSkinFromResource(void *hInstance, const char *pszResourceType, const char *pszFileName,
                         const char *pszPassWord)
{
    /* No resource sections here: the skin file of that name beside the program is read. */
    Dl_info info;
    char path[4096];
    dladdr((void *)LoadSkinFromResource, &info);
    snprintf(path, sizeof path, "%s", info.dli_fname);
    char *folderEnd = strrchr(path, '/') + 1;
    snprintf(folderEnd, sizeof path - (folderEnd - path), "%s", pszFileName);
    return LoadSkinFile(path, pszPassWord);
}

static int rgb(const char *value)
{
    return (int)strtol(value, NULL, 16);
}

/* Win32 COLORREF (0x00BBGGRR) of an RRGGBB value. */
static int colorref(int rgb)
{
    return ((rgb & 0xff) << 16) | (rgb & 0xff00) | ((rgb >> 16) & 0xff);
}

static void build(char *block, const struct field *fields)
{
    for (const struct field *f = fields; f->name; f++) {
        for (int i = 0; i < f->count; i++) {
            char name[64];
            if (f->count == 1)
                snprintf(name, sizeof name, "%s", f->name);
            else
                snprintf(name, sizeof name, "%s.%d", f->name, i);
            const struct entry *e = find(name);
            if (f->kind == IMAGE) {
                SkinImageBase *image = (SkinImageBase *)(block + f->offset) + i;
                image->rect.Right = image->rect.Bottom = 1;
                if (e && e->count == 3) {
                    image->rect.Right = atoi(e->value[0]);
                    image->rect.Bottom = atoi(e->value[1]);
                    snprintf(image->szImageObjectName, sizeof image->szImageObjectName, "%s", name);
                }
            } else if (f->kind == INT && e) {
                *(int *)(block + f->offset) = atoi(e->value[0]);
            } else if (f->kind == TEXT && e) {
                ((TextStyle *)(block + f->offset))->clrText = colorref(rgb(e->value[0]));
            }
        }
    }
}

void *GetSkinResStruct(int nResType, int nResID)
{
    if (skinEntries < 0)
        return NULL;
    if (nResType == 3000) {
        memset(&menuBlock, 0, sizeof menuBlock);
        build((char *)&menuBlock, menuFields);
        return &menuBlock;
    }
    if (nResType == 4000) {
        memset(&toolBarBlock, 0, sizeof toolBarBlock);
        build((char *)&toolBarBlock, toolBarFields);
        return &toolBarBlock;
    }
    return NULL;
}

/* libgdiplus: Mono's HDC is the graphics handle itself, marked busy while it is out. */
extern int GdipReleaseDC(void *graphics, void *hdc);
extern int GdipGetDC(void *graphics, void **hdc);
extern int GdipCreateSolidFill(unsigned int argb, void **brush);
extern int GdipFillRectangleI(void *graphics, void *brush, int x, int y, int width, int height);
extern int GdipDeleteBrush(void *brush);
extern int GdipDrawImageRectRectI(void *graphics, void *image, int dstx, int dsty, int dstwidth,
                                  int dstheight, int srcx, int srcy, int srcwidth, int srcheight,
                                  int srcUnit, void *imageAttributes, void *callback, void *data);

void DrawSkinImageRes(void *hdc, RECT *rect, const char *pszResName, int nLeftWidth,
                      int nRightWidth, int nTopHeight, int nBottomHeight, int bStretchAll,
                      int clrTrans, int bTrans, RECT *rectSrc)
{
    const struct entry *e = pszResName[0] ? find(pszResName) : NULL;
    if (!e || e->count != 3)
        return;
    void *brush;
    GdipReleaseDC(hdc, hdc);
    GdipCreateSolidFill(0xff000000u | (unsigned int)rgb(e->value[2]), &brush);
    GdipFillRectangleI(hdc, brush, rect->Left, rect->Top, rect->Right - rect->Left,
                       rect->Bottom - rect->Top);
    GdipDeleteBrush(brush);
    GdipGetDC(hdc, &hdc);
}

void DrawSkinImage(void *hdc, RECT *rect, void *hBitmap, int nLeftWidth, int nRightWidth,
                   int nTopHeight, int nBottomHeight, int bStretchAll, int clrTrans, int bTrans,
                   RECT *rectSrc)
{
    if (!hBitmap)
        return;
    GdipReleaseDC(hdc, hdc);
    GdipDrawImageRectRectI(hdc, hBitmap, rect->Left, rect->Top, rect->Right - rect->Left,
                           rect->Bottom - rect->Top, rectSrc->Left, rectSrc->Top,
                           rectSrc->Right - rectSrc->Left, rectSrc->Bottom - rectSrc->Top,
                           2 /* UnitPixel */, NULL, NULL, NULL);
    GdipGetDC(hdc, &hdc);
}

void *GetParentDC(void *hWnd)
{
    return NULL; /* no parent DC to give under Mono */
}

void SetWindowSkinResID(void *hWnd, int nResID)
{
    int i = 0;
    while (i < skinnedWindowCount && skinnedWindows[i].hWnd != hWnd)
        i++;
    if (i == 1024)
        return;
    skinnedWindows[i] = (struct skinnedWindow){ hWnd, nResID };
    if (i == skinnedWindowCount)
        skinnedWindowCount++;
}

int SetShapeWindowSkin(void *hWnd, int nResID)
{
    SetWindowSkinResID(hWnd, nResID);
    return skinEntries >= 0;
}
