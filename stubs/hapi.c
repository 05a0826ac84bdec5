/*
 * Stand-in for hapi.dll, the client library of the molecular-modelling host program that DrariNix
 * drives. The host itself is not rebuilt: this library only keeps what the program hands it and
 * gives it back, so that every Declare of Module2 can be called and checked. Mono loads it for
 * Lib "hapi.dll" when this folder is on LD_LIBRARY_PATH.
 *
 * Types as Module2 marshals them under Mono: Long is int64_t, Double double, Integer int32_t, a
 * String argument is UTF-8 text, a ByVal String buffer a writable char* that Mono copies back, an
 * IntBuff or DblBuff an inline array of BUFF int64_t or double.
 *
 * Variables by id: a scalar is kept under index -1; vector element i under (i, 0); array element
 * (atom, molecule) under (atom, molecule). A whole Set stores its items at indexes 0, 1, 2, ... of
 * molecule 0, and a whole Get reads them back from index 0 until one is missing.
 */
#include <stdarg.h>
#include <stdint.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>

#define BUFF 100 /* LIntBuff and LDblBuff of Module1 */

enum { HAS_INT = 1, HAS_REAL = 2, HAS_XYZ = 4, HAS_STR = 8 };

typedef struct { int64_t id, i, j; int has; int64_t n; double r[3]; char *s; } Entry;
typedef struct { char *name, *value; int watched, pending; } Text;
typedef struct { int64_t cmd, n, v[BUFF]; } Bin;

static Entry *entries;
static Text *texts;
static Bin *bins;
static size_t n_entries, n_texts, n_bins;
static int connected, error_action, notify_with_text;
static int64_t notify_callback, timeouts[3];
static char *command, last_error[256];

static int fail(const char *fmt, ...)
{
    va_list ap;
    va_start(ap, fmt);
    vsnprintf(last_error, sizeof last_error, fmt, ap);
    va_end(ap);
    return 0;
}

#define CONNECTED if (!connected) return fail("not connected to the host")

static void *grow(void *items, size_t *n, size_t size)
{
    items = realloc(items, ++*n * size);
    memset((char *)items + (*n - 1) * size, 0, size);
    return items;
}

static Entry *entry(int64_t id, int64_t i, int64_t j, int make)
{
    for (size_t k = 0; k < n_entries; k++)
        if (entries[k].id == id && entries[k].i == i && entries[k].j == j)
            return &entries[k];
    if (!make)
        return NULL;
    entries = grow(entries, &n_entries, sizeof *entries);
    Entry *e = &entries[n_entries - 1];
    e->id = id, e->i = i, e->j = j;
    return e;
}

/* The entry with this kind of value, or NULL with a message. */
static Entry *kept(int64_t id, int64_t i, int64_t j, int has)
{
    Entry *e = entry(id, i, j, 0);
    if (!e || !(e->has & has)) {
        fail("variable %lld (%lld, %lld) has no such value", (long long)id, (long long)i, (long long)j);
        return NULL;
    }
    return e;
}

static int64_t set_int(int64_t id, int64_t i, int64_t j, int64_t value)
{
    CONNECTED;
    Entry *e = entry(id, i, j, 1);
    e->n = value, e->has |= HAS_INT;
    return 1;
}

static int64_t get_int(int64_t id, int64_t i, int64_t j)
{
    CONNECTED;
    Entry *e = kept(id, i, j, HAS_INT);
    return e ? e->n : 0;
}

static int64_t set_real(int64_t id, int64_t i, int64_t j, double x, double y, double z, int has)
{
    CONNECTED;
    Entry *e = entry(id, i, j, 1);
    e->r[0] = x, e->has |= has;
    if (has == HAS_XYZ)
        e->r[1] = y, e->r[2] = z;
    return 1;
}

static double get_real(int64_t id, int64_t i, int64_t j)
{
    CONNECTED;
    Entry *e = kept(id, i, j, HAS_REAL);
    return e ? e->r[0] : 0;
}

static int64_t get_xyz(int64_t id, int64_t i, int64_t j, double *x, double *y, double *z)
{
    CONNECTED;
    Entry *e = kept(id, i, j, HAS_XYZ);
    if (!e)
        return 0;
    *x = e->r[0], *y = e->r[1], *z = e->r[2];
    return 1;
}

static int64_t set_str(int64_t id, int64_t i, int64_t j, const char *s, size_t length)
{
    CONNECTED;
    Entry *e = entry(id, i, j, 1);
    free(e->s);
    e->s = strndup(s ? s : "", length);
    e->has |= HAS_STR;
    return 1;
}

/* Copies at most room characters of s into buff and returns how many it copied. */
static int64_t put(char *buff, int64_t room, const char *s)
{
    size_t n = strlen(s);
    if (room < 0)
        room = 0;
    if (n > (size_t)room)
        n = (size_t)room;
    memcpy(buff, s, n);
    buff[n] = 0;
    return (int64_t)n;
}

static int64_t get_str(int64_t id, int64_t i, int64_t j, char *buff, int64_t max_length)
{
    CONNECTED;
    Entry *e = kept(id, i, j, HAS_STR);
    return e ? put(buff, max_length, e->s) : 0;
}

static int64_t set_ints(int64_t id, const int64_t *buff, int64_t length)
{
    CONNECTED;
    for (int64_t k = 0; k < length && k < BUFF; k++)
        set_int(id, k, 0, buff[k]);
    return 1;
}

static int64_t get_ints(int64_t id, int64_t *buff, int64_t max_length)
{
    CONNECTED;
    int64_t k = 0;
    for (Entry *e; k < max_length && k < BUFF && (e = entry(id, k, 0, 0)) && (e->has & HAS_INT); k++)
        buff[k] = e->n;
    return k ? k : fail("variable %lld holds no integers", (long long)id);
}

static int64_t set_reals(int64_t id, const double *buff, int64_t length)
{
    CONNECTED;
    for (int64_t k = 0; k < length && k < BUFF; k++)
        set_real(id, k, 0, buff[k], 0, 0, HAS_REAL);
    return 1;
}

static int64_t get_reals(int64_t id, double *buff, int64_t max_length)
{
    CONNECTED;
    int64_t k = 0;
    for (Entry *e; k < max_length && k < BUFF && (e = entry(id, k, 0, 0)) && (e->has & HAS_REAL); k++)
        buff[k] = e->r[0];
    return k ? k : fail("variable %lld holds no reals", (long long)id);
}

static Text *text(const char *name, size_t length, int make)
{
    for (size_t k = 0; k < n_texts; k++)
        if (strlen(texts[k].name) == length && !strncmp(texts[k].name, name, length))
            return &texts[k];
    if (!make)
        return NULL;
    texts = grow(texts, &n_texts, sizeof *texts);
    texts[n_texts - 1].name = strndup(name, length);
    return &texts[n_texts - 1];
}

/* The script variable named by s, its surrounding blanks left out, or NULL with a message. */
static Text *named(const char *s)
{
    s += strspn(s ? s : "", " \t");
    size_t length = strcspn(s, " \t\r\n");
    Text *t = text(s, length, 0);
    if (!t || !t->value)
        fail("no variable named '%.*s'", (int)length, s);
    return t && t->value ? t : NULL;
}

int64_t hcInitAPI(void)
{
    for (size_t k = 0; k < n_entries; k++)
        free(entries[k].s);
    for (size_t k = 0; k < n_texts; k++)
        free(texts[k].name), free(texts[k].value);
    free(entries), free(texts), free(bins), free(command);
    entries = NULL, texts = NULL, bins = NULL, command = NULL;
    n_entries = n_texts = n_bins = 0;
    connected = error_action = notify_with_text = 0;
    notify_callback = timeouts[0] = timeouts[1] = timeouts[2] = 0;
    last_error[0] = 0;
    return 1;
}

int64_t hcConnect(const char *cmd)
{
    free(command);
    command = strdup(cmd ? cmd : "");
    connected = 1;
    return 1;
}

int64_t hcDisconnect(void)
{
    CONNECTED;
    connected = 0;
    return 1;
}

void hcExit(void) { connected = 0; }

/* "name value": sets the script variable name to the rest of the line. */
int64_t hcExecTxt(const char *script)
{
    CONNECTED;
    const char *s = script ? script + strspn(script, " \t") : "";
    size_t length = strcspn(s, " \t\r\n");
    if (!length)
        return fail("empty script");
    Text *t = text(s, length, 1);
    const char *value = s + length + strspn(s + length, " \t");
    free(t->value);
    t->value = strndup(value, strcspn(value, "\r\n"));
    t->pending = t->watched;
    return 1;
}

char *hbQueryTxt(const char *name)
{
    if (!connected)
        return fail("not connected to the host"), NULL;
    Text *t = named(name);
    return t ? strdup(t->value) : NULL;
}

int64_t hcExecBin(int64_t cmd, const int64_t *args, int64_t length)
{
    CONNECTED;
    Bin *b = NULL;
    for (size_t k = 0; k < n_bins && !b; k++)
        if (bins[k].cmd == cmd)
            b = &bins[k];
    if (!b)
        bins = grow(bins, &n_bins, sizeof *bins), b = &bins[n_bins - 1], b->cmd = cmd;
    b->n = length < 0 ? 0 : length > BUFF ? BUFF : length;
    memcpy(b->v, args, (size_t)b->n * sizeof *args);
    return 1;
}

int64_t hfQueryBin(int64_t var, int64_t index1, int64_t index2, int64_t *result, int64_t *cbL)
{
    (void)index1, (void)index2;
    CONNECTED;
    for (size_t k = 0; k < n_bins; k++)
        if (bins[k].cmd == var) {
            memcpy(result, bins[k].v, (size_t)bins[k].n * sizeof *result);
            *cbL = bins[k].n;
            return 1;
        }
    return fail("no binary command %lld", (long long)var);
}

int64_t hcGetInt(int64_t id) { return get_int(id, -1, -1); }
double hcGetReal(int64_t id) { return get_real(id, -1, -1); }
int64_t hcGetIntVec(int64_t id, int64_t *buff, int64_t max_length) { return get_ints(id, buff, max_length); }
int64_t hcGetIntArr(int64_t id, int64_t *buff, int64_t max_length) { return get_ints(id, buff, max_length); }
int64_t hcGetRealVec(int64_t id, double *buff, int64_t max_length) { return get_reals(id, buff, max_length); }
int64_t hcGetRealArr(int64_t id, double *buff, int64_t max_length) { return get_reals(id, buff, max_length); }
int64_t hcGetIntVecElm(int64_t id, int64_t i) { return get_int(id, i, 0); }
double hcGetRealVecElm(int64_t id, int64_t i) { return get_real(id, i, 0); }
int64_t hcGetIntArrElm(int64_t id, int64_t atom, int64_t molecule) { return get_int(id, atom, molecule); }
double hcGetRealArrElm(int64_t id, int64_t atom, int64_t molecule) { return get_real(id, atom, molecule); }
int64_t hcGetRealArrXYZ(int64_t id, int64_t atom, int64_t molecule, double *x, double *y, double *z) { return get_xyz(id, atom, molecule, x, y, z); }
int64_t hcGetRealVecXYZ(int64_t id, int64_t i, double *x, double *y, double *z) { return get_xyz(id, i, 0, x, y, z); }
int64_t hcGetStr(int64_t id, char *buff, int64_t max_length) { return get_str(id, -1, -1, buff, max_length); }
int64_t hcGetStrVecElm(int64_t id, int64_t i, char *buff, int64_t max_length) { return get_str(id, i, 0, buff, max_length); }
int64_t hcGetStrArrElm(int64_t id, int64_t atom, int64_t molecule, char *buff, int64_t max_length) { return get_str(id, atom, molecule, buff, max_length); }
int64_t hcGetBlock(int64_t id, char *buff, int64_t max_length) { return get_str(id, -1, -1, buff, max_length); }

int64_t hcSetInt(int64_t id, int64_t value) { return set_int(id, -1, -1, value); }
int64_t hcSetReal(int64_t id, double value) { return set_real(id, -1, -1, value, 0, 0, HAS_REAL); }
int64_t hcSetIntVec(int64_t id, const int64_t *buff, int64_t length) { return set_ints(id, buff, length); }
int64_t hcSetIntArr(int64_t id, const int64_t *buff, int64_t length) { return set_ints(id, buff, length); }
int64_t hcSetRealVec(int64_t id, const double *buff, int64_t length) { return set_reals(id, buff, length); }
int64_t hcSetRealArr(int64_t id, const double *buff, int64_t length) { return set_reals(id, buff, length); }
int64_t hcSetIntVecElm(int64_t id, int64_t i, int64_t value) { return set_int(id, i, 0, value); }
int64_t hcSetRealVecElm(int64_t id, int64_t i, double value) { return set_real(id, i, 0, value, 0, 0, HAS_REAL); }
int64_t hcSetIntArrElm(int64_t id, int64_t atom, int64_t molecule, int64_t value) { return set_int(id, atom, molecule, value); }
int64_t hcSetRealArrElm(int64_t id, int64_t atom, int64_t molecule, double value) { return set_real(id, atom, molecule, value, 0, 0, HAS_REAL); }
int64_t hcSetRealArrXYZ(int64_t id, int64_t atom, int64_t molecule, double x, double y, double z) { return set_real(id, atom, molecule, x, y, z, HAS_XYZ); }
int64_t hcSetRealVecXYZ(int64_t id, int64_t i, double x, double y, double z) { return set_real(id, i, 0, x, y, z, HAS_XYZ); }
int64_t hcSetStr(int64_t id, const char *buff) { return set_str(id, -1, -1, buff, SIZE_MAX); }
int64_t hcSetStrVecElm(int64_t id, int64_t i, const char *buff) { return set_str(id, i, 0, buff, SIZE_MAX); }
int64_t hcSetStrArrElm(int64_t id, int64_t atom, int64_t molecule, const char *buff) { return set_str(id, atom, molecule, buff, SIZE_MAX); }
int64_t hcSetBlock(int64_t id, const char *buff, int64_t max_length) { return set_str(id, -1, -1, buff, max_length < 0 ? 0 : (size_t)max_length); }

int64_t hcNotifyStart(const char *name)
{
    CONNECTED;
    Text *t = named(name);
    return t ? (t->watched = 1) : 0;
}

int64_t hcNotifyStop(const char *name)
{
    CONNECTED;
    Text *t = named(name);
    if (!t || !t->watched)
        return t ? fail("'%s' is not watched", t->name) : 0;
    t->watched = t->pending = 0;
    return 1;
}

int64_t hcNotifySetup(int64_t callback, int64_t with_text)
{
    notify_callback = callback, notify_with_text = (int)with_text;
    return 1;
}

int64_t hcNotifyDataAvail(const char *name)
{
    CONNECTED;
    Text *t = named(name);
    return t && t->pending;
}

int64_t hcGetNotifyData(const char *name, char *buffer, int64_t max_length)
{
    CONNECTED;
    Text *t = named(name);
    if (!t || !t->pending)
        return t ? fail("no new value of '%s'", t->name) : 0;
    t->pending = 0;
    return put(buffer, max_length, t->value);
}

int64_t hcSetTimeouts(int64_t exec, int64_t query, int64_t reset)
{
    timeouts[0] = exec, timeouts[1] = query, timeouts[2] = reset;
    return 1;
}

/* Copies the last failure's message into the caller's text, as far as its length allows. */
int64_t hcLastError(char *buff)
{
    put(buff, (int64_t)strlen(buff), last_error);
    return last_error[0] != 0;
}

int64_t hcGetErrorAction(void) { return error_action; }

int64_t hcSetErrorAction(int32_t action)
{
    error_action = action;
    return 1;
}
