/* Stand-in for C1DigiUserSoftDll, the tachograph card-reader and data library (DTSA_*), built as
 * libC1DigiUserSoftDll.so and libC1DigiUserSoftDLL.so beside PrivoRo, where Mono finds it for both
 * spellings of the library's name. Only the functions PrivoRo calls; each computes its answer from
 * the data file it reads.
 *
 * Data file format (plain UTF-8 text, one item a line; the same format is imported and stored):
 *   C1DigiUserSoft data                       first line, always
 *   Key=Value                                 basic information: ReadTime (yyyy/MM/dd HH:mm:ss),
 *                                             DriverCode, DriverName, DriverPostName, ShareCode,
 *                                             ShareName, CarCode, CarName, TollName1 .. TollName8
 *   [Samples]
 *   yyyy/MM/dd HH:mm:ss.f,speed,engine,distance
 *                                             one sample each half second, in time order: f is 0
 *                                             or 5, speed in km/h, engine speed in rpm, odometer
 *                                             in km; lines starting with ';' are comments
 * Units handed back: times in seconds from 1970/01/01 00:00:00 (no time zone) plus a half-second
 * flag, speeds in 0.1 km/h, distances in 10 m. Expanded data (DTSA_DataExpand) is addressed by
 * half seconds from midnight of the expanded range's first day.
 * Imported files are stored as <DataFolder>/Data/Public/RecData/yyyyMMdd/DDDDDDDD_CCCCCCCC_NNN.bin
 * (record start day, driver and car code in 8 digits, next free number for that pair that day).
 * The card reader is a device: [PathName] CardFolder in the INI given to DTSA_Open names a folder
 * that plays the card, where DTSA_CardInit writes CARD.INI; without it the reader is not found.
 * Error codes: 3001 not a readable data file, 3002 file not written, 3501 no data in the range,
 * 10 nothing more found, 4100 INI not read, 8000 parameter error, 9000 no reader, 9020 not opened. */
#include <ctype.h>
#include <errno.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <sys/stat.h>
#include <time.h>

int GetPrivateProfileStringA(const char *, const char *, const char *, char *, int, const char *);
int WritePrivateProfileStringA(const char *, const char *, const char *, const char *);

#define TEXT_SIZE 64
#define PATH_SIZE 1024
#define MAGIC "C1DigiUserSoft data"

typedef struct { int lStart, lStart_05sec, lEnd, lEnd_05sec; } EXPANDDATA_RANGETIME_TBL;
typedef struct { int lTime, lDistance, lRoadKind, lCargoState; } EVENT_TBL;
typedef struct { int lMaxSpeed, lTime, lTime05sec; } EXPANDDATA_MAXSPEED;
typedef struct { int lStartTime, lStartTime05sec, lEndTime, lEndTime05sec, lStopTime; } EXPANDDATA_STOPTIME_TBL;
typedef struct { int lTime, lTime05sec, lSpd_Min, lSpd_Max, lEng_Min, lEng_Max, lStartDistance, lEndDistance; } EXPDATREAD_TBL;
typedef struct { int lStart, lEnd, lRunTime, lMaxRunTime; } EXPDATAINFO_TIME_TBL;
typedef struct { char szDriverName[TEXT_SIZE], szCarName[TEXT_SIZE]; } EXPDATAINFO_NAME_TBL;
typedef struct { int lRunDistance, lMaxSpeed; } EXPDATAINFO_RUN_TBL;
typedef struct {
    int lReadTime, lDriverCode;
    char szDriverName[TEXT_SIZE], szDriverPostName[TEXT_SIZE];
    int lShareCode;
    char szShareName[TEXT_SIZE];
    int lCarCode;
    char szCarName[TEXT_SIZE];
    int lRecStartTime, lRecEndTime, lRecStartDistance, lRecEndDistance, lWorkDayNum, lWorkTime;
    int lMaxSpd_Low, lMaxSpd_LowTime;
    char szEtcTollName[8][TEXT_SIZE];
} OPTDATA_BASICINFO_TBL;

typedef struct { int time, half, speed, engine, distance; } Sample;
typedef struct {
    char key[64][32], value[64][256];   /* basic information lines, in file order */
    int keys;
    Sample *samples;
    int count;
} DataFile;

static int opened;
static char data_folder[PATH_SIZE], card_folder[PATH_SIZE];
static char saved_path[PATH_SIZE];
static int saved_count;
static OPTDATA_BASICINFO_TBL option;       /* DTSA_OptionDataRead / DTSA_SetOpt_BasicInfo */
static DataFile expanded;                  /* DTSA_DataExpand */
static int expand_base;                    /* seconds of midnight of the range's first day */

/* A path as the program writes it: backslashes become slashes, and a %NAME% is expanded. */
static void unix_path(char *out, const char *in)
{
    const char *a = strchr(in, '%'), *b = a ? strchr(a + 1, '%') : NULL;
    char name[256];
    if (b && b - a - 1 < (int)sizeof name) {
        snprintf(name, sizeof name, "%.*s", (int)(b - a - 1), a + 1);
        snprintf(out, PATH_SIZE, "%.*s%s%s", (int)(a - in), in, getenv(name) ? getenv(name) : "", b + 1);
    } else {
        snprintf(out, PATH_SIZE, "%s", in);
    }
    for (; *out; out++) if (*out == '\\') *out = '/';
}

static long days_from_civil(int y, int m, int d)
{
    y -= m <= 2;
    long era = (y >= 0 ? y : y - 399) / 400;
    int yoe = y - era * 400, doy = (153 * (m + (m > 2 ? -3 : 9)) + 2) / 5 + d - 1;
    return era * 146097 + yoe * 365 + yoe / 4 - yoe / 100 + doy - 719468;
}

/* "yyyy/MM/dd HH:mm:ss[.f]" to seconds from 1970 and a half-second flag; 0 when malformed. */
static int parse_time(const char *s, int *time, int *half)
{
    int y, mo, d, h, mi, se, f = 0;
    if (sscanf(s, "%d/%d/%d %d:%d:%d.%d", &y, &mo, &d, &h, &mi, &se, &f) < 6) return 0;
    *time = (int)(days_from_civil(y, mo, d) * 86400 + h * 3600 + mi * 60 + se);
    if (half) *half = f >= 5;
    return 1;
}

static void format_time(char *out, size_t size, int seconds)
{
    time_t t = seconds;
    struct tm tm;
    gmtime_r(&t, &tm);
    strftime(out, size, "%Y/%m/%d %H:%M:%S", &tm);
}

/* Now, as seconds from 1970 in local time, the library's time base. */
static int now_local(void)
{
    time_t now = time(NULL);
    struct tm tm;
    localtime_r(&now, &tm);
    return (int)(days_from_civil(tm.tm_year + 1900, tm.tm_mon + 1, tm.tm_mday) * 86400 + tm.tm_hour * 3600 + tm.tm_min * 60 + tm.tm_sec);
}

static const char *get(DataFile *f, const char *key)
{
    int i;
    for (i = 0; i < f->keys; i++) if (strcmp(f->key[i], key) == 0) return f->value[i];
    return "";
}

static void set(DataFile *f, const char *key, const char *value)
{
    int i;
    for (i = 0; i < f->keys && strcmp(f->key[i], key) != 0; i++) ;
    if (i == f->keys) {
        if (f->keys == 64) return;
        snprintf(f->key[f->keys++], sizeof f->key[0], "%s", key);
    }
    snprintf(f->value[i], sizeof f->value[0], "%s", value);
}

static void release(DataFile *f)
{
    free(f->samples);
    memset(f, 0, sizeof *f);
}

/* Reads a data file; 0 on success, 3001 when it cannot be read or is not a data file. */
static int load(const char *path, DataFile *f)
{
    char p[PATH_SIZE], line[1024];
    int in_samples = 0, cap = 0;
    FILE *in;
    memset(f, 0, sizeof *f);
    unix_path(p, path);
    if (!(in = fopen(p, "r"))) return 3001;
    if (!fgets(line, sizeof line, in) || strncmp(line, MAGIC, strlen(MAGIC)) != 0) { fclose(in); return 3001; }
    while (fgets(line, sizeof line, in)) {
        char *eq;
        line[strcspn(line, "\r\n")] = 0;
        if (!*line || *line == ';') continue;
        if (strcmp(line, "[Samples]") == 0) { in_samples = 1; continue; }
        if (!in_samples) {
            if ((eq = strchr(line, '='))) { *eq = 0; set(f, line, eq + 1); }
            continue;
        }
        Sample s;
        double speed, distance;
        char *c1 = strchr(line, ',');
        if (!c1 || !parse_time(line, &s.time, &s.half) || sscanf(c1 + 1, "%lf,%d,%lf", &speed, &s.engine, &distance) != 3) {
            fclose(in); release(f); return 3001;
        }
        s.speed = (int)(speed * 10 + 0.5);
        s.distance = (int)(distance * 100 + 0.5);
        if (f->count == cap) f->samples = realloc(f->samples, sizeof(Sample) * (cap = cap ? cap * 2 : 1024));
        f->samples[f->count++] = s;
    }
    fclose(in);
    if (f->count == 0) { release(f); return 3001; }
    return 0;
}

/* Writes the data file with its basic information and samples; 0 or 3002. */
static int save(const char *path, DataFile *f)
{
    char p[PATH_SIZE], tmp[PATH_SIZE + 8], when[32];
    int i;
    FILE *out;
    unix_path(p, path);
    snprintf(tmp, sizeof tmp, "%s.tmp", p);
    if (!(out = fopen(tmp, "w"))) return 3002;
    fprintf(out, "%s\n", MAGIC);
    for (i = 0; i < f->keys; i++) fprintf(out, "%s=%s\n", f->key[i], f->value[i]);
    fprintf(out, "[Samples]\n");
    for (i = 0; i < f->count; i++) {
        Sample *s = &f->samples[i];
        format_time(when, sizeof when, s->time);
        fprintf(out, "%s.%d,%.1f,%d,%.2f\n", when, s->half ? 5 : 0, s->speed / 10.0, s->engine, s->distance / 100.0);
    }
    if (fclose(out) != 0 || rename(tmp, p) != 0) { remove(tmp); return 3002; }
    return 0;
}

static int serial_of(Sample *s) { return s->time * 2 + s->half; }

static void copy_text(char *out, const char *in)
{
    size_t n = strlen(in);
    if (n > TEXT_SIZE - 1) {   /* cut on a character boundary */
        n = TEXT_SIZE - 1;
        while (n > 0 && ((unsigned char)in[n] & 0xC0) == 0x80) n--;
    }
    memcpy(out, in, n);
    out[n] = 0;
}

/* Basic information: the file's own keys, and what its samples say. */
static void basic_info(DataFile *f, OPTDATA_BASICINFO_TBL *b)
{
    char key[16];
    int i, t, moving = 0;
    memset(b, 0, sizeof *b);
    if (parse_time(get(f, "ReadTime"), &t, NULL)) b->lReadTime = t;
    b->lDriverCode = atoi(get(f, "DriverCode"));
    copy_text(b->szDriverName, get(f, "DriverName"));
    copy_text(b->szDriverPostName, get(f, "DriverPostName"));
    b->lShareCode = atoi(get(f, "ShareCode"));
    copy_text(b->szShareName, get(f, "ShareName"));
    b->lCarCode = atoi(get(f, "CarCode"));
    copy_text(b->szCarName, get(f, "CarName"));
    for (i = 0; i < 8; i++) {
        snprintf(key, sizeof key, "TollName%d", i + 1);
        copy_text(b->szEtcTollName[i], get(f, key));
    }
    b->lRecStartTime = f->samples[0].time;
    b->lRecEndTime = f->samples[f->count - 1].time;
    b->lRecStartDistance = f->samples[0].distance;
    b->lRecEndDistance = f->samples[f->count - 1].distance;
    b->lWorkDayNum = b->lRecEndTime / 86400 - b->lRecStartTime / 86400 + 1;
    b->lMaxSpd_Low = -1;
    for (i = 0; i < f->count; i++) {
        if (f->samples[i].speed > 0) moving++;
        if (f->samples[i].speed > b->lMaxSpd_Low) { b->lMaxSpd_Low = f->samples[i].speed; b->lMaxSpd_LowTime = f->samples[i].time; }
    }
    b->lWorkTime = moving / 2;
}

static void set_int(DataFile *f, const char *key, int value)
{
    char text[16];
    snprintf(text, sizeof text, "%d", value);
    set(f, key, text);
}

static int mkdirs(const char *path)
{
    char p[PATH_SIZE], *c;
    snprintf(p, sizeof p, "%s", path);
    for (c = p + 1; *c; c++) if (*c == '/') { *c = 0; mkdir(p, 0777); *c = '/'; }
    return mkdir(p, 0777) == 0 || errno == EEXIST;
}

int DTSA_Open(int hWnd, int *plRWNumber, const char *pszIniFile, const char *pszDllLogFile)
{
    char value[PATH_SIZE], ini[PATH_SIZE];
    struct stat st;
    (void)hWnd; (void)pszDllLogFile;
    unix_path(ini, pszIniFile ? pszIniFile : "");
    if (stat(ini, &st) != 0) return 4100;
    GetPrivateProfileStringA("PathName", "DataFolder", "", value, sizeof value, pszIniFile);
    unix_path(data_folder, value);
    GetPrivateProfileStringA("PathName", "CardFolder", "", value, sizeof value, pszIniFile);
    unix_path(card_folder, value);
    *plRWNumber = card_folder[0] ? 1 : 0;
    opened = 1;
    return 0;
}

int DTSA_Close(int hWnd)
{
    (void)hWnd;
    opened = 0;
    saved_count = 0;
    release(&expanded);
    return 0;
}

/* The card folder plays the card: initialisation writes the crew code and the flags there. */
int DTSA_CardInit(int iRWNumber, int iSlot, int iDriverCode, int i24HDataRec, int iForceInit)
{
    char card[PATH_SIZE + 16], when[32], code[16], h24[16], force[16];
    struct stat st;
    (void)iRWNumber; (void)iSlot;
    if (!opened) return 9020;
    if (!card_folder[0] || stat(card_folder, &st) != 0 || !S_ISDIR(st.st_mode)) return 9000;
    snprintf(card, sizeof card, "%s/CARD.INI", card_folder);
    format_time(when, sizeof when, now_local());
    snprintf(code, sizeof code, "%d", iDriverCode);
    snprintf(h24, sizeof h24, "%d", i24HDataRec);
    snprintf(force, sizeof force, "%d", iForceInit);
    if (!WritePrivateProfileStringA("Card", "DriverCode", code, card)
        || !WritePrivateProfileStringA("Card", "Record24H", h24, card)
        || !WritePrivateProfileStringA("Card", "ForceInit", force, card)
        || !WritePrivateProfileStringA("Card", "InitTime", when, card)) return 3002;
    return 0;
}

/* Imports one data file into the data folder and keeps its saved path for the caller. */
int DTSA_DataRead(const char *pszReadDataPath, int *plSaveFileNum, char *pszDataPath)
{
    DataFile f;
    char dir[PATH_SIZE], path[PATH_SIZE + 64], prefix[32], when[32];
    int rc, number = 0, day;
    *plSaveFileNum = 0;
    saved_count = 0;
    if (!opened) return 9020;
    if ((rc = load(pszReadDataPath, &f)) != 0) return rc;
    day = f.samples[0].time;
    format_time(when, sizeof when, day);
    snprintf(dir, sizeof dir, "%s/Data/Public/RecData/%.4s%.2s%.2s", data_folder, when, when + 5, when + 8);
    if (!mkdirs(dir)) { release(&f); return 3002; }
    snprintf(prefix, sizeof prefix, "%08d_%08d_", atoi(get(&f, "DriverCode")), atoi(get(&f, "CarCode")));
    for (;;) {   /* the next number not yet used by this driver and car on this day */
        struct stat st;
        snprintf(path, sizeof path, "%s/%s%03d.bin", dir, prefix, ++number);
        if (stat(path, &st) != 0) break;
    }
    format_time(when, sizeof when, now_local());
    set(&f, "ReadTime", when);
    rc = save(path, &f);
    release(&f);
    if (rc != 0) return rc;
    snprintf(saved_path, sizeof saved_path, "%s", path);
    saved_count = 1;
    *plSaveFileNum = 1;
    snprintf(pszDataPath, 260, "%s", saved_path);
    return 0;
}

int DTSA_GetCardReadSaveFilePath(int lNum, char *pszDataPath)
{
    if (lNum < 1 || lNum > saved_count) return 8000;
    snprintf(pszDataPath, 260, "%s", saved_path);
    return 0;
}

int DTSA_OptionDataRead(const char *pszDataPath)
{
    DataFile f;
    int rc = load(pszDataPath, &f);
    if (rc != 0) return rc;
    basic_info(&f, &option);
    release(&f);
    return 0;
}

int DTSA_GetOpt_BasicInfo(OPTDATA_BASICINFO_TBL *p)
{
    *p = option;
    return 0;
}

int DTSA_SetOpt_BasicInfo(OPTDATA_BASICINFO_TBL *p)
{
    option = *p;
    return 0;
}

/* Writes the basic information held in memory back into the data file. */
int DTSA_OptionDataWrite(const char *pszDataPath)
{
    DataFile f;
    char key[16];
    int i, rc = load(pszDataPath, &f);
    if (rc != 0) return rc;
    set_int(&f, "DriverCode", option.lDriverCode);
    set(&f, "DriverName", option.szDriverName);
    set(&f, "DriverPostName", option.szDriverPostName);
    set_int(&f, "ShareCode", option.lShareCode);
    set(&f, "ShareName", option.szShareName);
    set_int(&f, "CarCode", option.lCarCode);
    set(&f, "CarName", option.szCarName);
    for (i = 0; i < 8; i++) {
        snprintf(key, sizeof key, "TollName%d", i + 1);
        set(&f, key, option.szEtcTollName[i]);
    }
    rc = save(pszDataPath, &f);
    release(&f);
    return rc;
}

/* The first sudden start (sign 1) or stop (sign -1): 7 km/h or more gained or lost in a second. */
static int find_event(const char *path, int sign, EVENT_TBL *e)
{
    DataFile f;
    int i, j, rc = load(path, &f);
    if (rc != 0) return rc;
    rc = 10;
    for (i = 0, j = 0; i < f.count; i++) {
        while (serial_of(&f.samples[i]) - serial_of(&f.samples[j]) > 2) j++;
        if (serial_of(&f.samples[i]) - serial_of(&f.samples[j]) == 2 && sign * (f.samples[i].speed - f.samples[j].speed) >= 70) {
            e->lTime = f.samples[i].time;
            e->lDistance = f.samples[i].distance;
            e->lRoadKind = 0;
            e->lCargoState = 0;
            rc = 0;
            break;
        }
    }
    release(&f);
    return rc;
}

int DTSA_GetEvent_Start(const char *pszDataPath, EVENT_TBL *p) { return find_event(pszDataPath, 1, p); }
int DTSA_GetEvent_End(const char *pszDataPath, EVENT_TBL *p) { return find_event(pszDataPath, -1, p); }

/* Keeps the file's samples within the range for the calls below. */
int DTSA_DataExpand(const char *pszDataPath, EXPANDDATA_RANGETIME_TBL *range)
{
    DataFile f;
    int i, n = 0, from = range->lStart * 2 + range->lStart_05sec, to = range->lEnd * 2 + range->lEnd_05sec;
    int rc = load(pszDataPath, &f);
    if (rc != 0) return rc;
    for (i = 0; i < f.count; i++)
        if (serial_of(&f.samples[i]) >= from && serial_of(&f.samples[i]) <= to) f.samples[n++] = f.samples[i];
    if (n == 0) { release(&f); return 3501; }
    f.count = n;
    release(&expanded);
    expanded = f;
    expand_base = range->lStart - range->lStart % 86400;
    return 0;
}

/* Samples from half second lSerNum (counted from the base midnight) for lScope half seconds. */
int DTSA_ExpandDataRead(int lSerNum, int lScope, EXPDATREAD_TBL *p)
{
    int i, found = 0, from = expand_base * 2 + lSerNum;
    memset(p, 0, sizeof *p);
    p->lTime = expand_base + lSerNum / 2;
    p->lTime05sec = lSerNum % 2;
    for (i = 0; i < expanded.count; i++) {
        Sample *s = &expanded.samples[i];
        if (serial_of(s) < from || serial_of(s) >= from + lScope) continue;
        if (!found++) {
            p->lSpd_Min = p->lSpd_Max = s->speed;
            p->lEng_Min = p->lEng_Max = s->engine;
            p->lStartDistance = s->distance;
        }
        if (s->speed < p->lSpd_Min) p->lSpd_Min = s->speed;
        if (s->speed > p->lSpd_Max) p->lSpd_Max = s->speed;
        if (s->engine < p->lEng_Min) p->lEng_Min = s->engine;
        if (s->engine > p->lEng_Max) p->lEng_Max = s->engine;
        p->lEndDistance = s->distance;
    }
    /* No sample in the range: the odometer holds the last reading before it, the first one
     * before the record starts. */
    for (i = 0; !found && i < expanded.count; i++)
        if (i == 0 || serial_of(&expanded.samples[i]) < from)
            p->lStartDistance = p->lEndDistance = expanded.samples[i].distance;
    return found ? 0 : 3501;
}

int DTSA_GetExpandDataInfo(EXPDATAINFO_TIME_TBL *t, EXPDATAINFO_NAME_TBL *n, EXPDATAINFO_RUN_TBL *r)
{
    int i, run = 0;
    if (expanded.count == 0) return 3501;
    memset(t, 0, sizeof *t);
    memset(r, 0, sizeof *r);
    t->lStart = expanded.samples[0].time;
    t->lEnd = expanded.samples[expanded.count - 1].time;
    for (i = 0; i < expanded.count; i++) {
        Sample *s = &expanded.samples[i];
        int joined = i > 0 && serial_of(s) - serial_of(s - 1) == 1;
        if (s->speed > 0) {
            t->lRunTime++;
            run = joined && s[-1].speed > 0 ? run + 1 : 1;
            if (run / 2 > t->lMaxRunTime) t->lMaxRunTime = run / 2;
        }
        if (s->speed > r->lMaxSpeed) r->lMaxSpeed = s->speed;
    }
    r->lRunDistance = expanded.samples[expanded.count - 1].distance - expanded.samples[0].distance;
    copy_text(n->szDriverName, get(&expanded, "DriverName"));
    copy_text(n->szCarName, get(&expanded, "CarName"));
    return 0;
}

int DTSA_GetMaxSpeed(int lSearchStart, int lSearchEnd, EXPANDDATA_MAXSPEED *p)
{
    int i, found = 0;
    memset(p, 0, sizeof *p);
    for (i = 0; i < expanded.count; i++) {
        Sample *s = &expanded.samples[i];
        if (s->time < lSearchStart || s->time > lSearchEnd) continue;
        if (!found++ || s->speed > p->lMaxSpeed) { p->lMaxSpeed = s->speed; p->lTime = s->time; p->lTime05sec = s->half; }
    }
    return found ? 0 : 3501;
}

/* Moving time in the range, in half seconds. */
int DTSA_GetRunTime(int lSearchStart, int lSearchEnd, int *plRunTime)
{
    int i;
    *plRunTime = 0;
    for (i = 0; i < expanded.count; i++)
        if (expanded.samples[i].time >= lSearchStart && expanded.samples[i].time <= lSearchEnd && expanded.samples[i].speed > 0) (*plRunTime)++;
    return 0;
}

/* The next stop (speed 0) that begins at or after the given time; it ends where moving resumes,
 * or with the data, and a stop that ran to the end of the data was the last. */
int DTSA_GetStopTime(int lSearchStart, int lSearchStart05sec, int lTimeSelect, EXPANDDATA_STOPTIME_TBL *p)
{
    int i, j, from = lSearchStart * 2 + lSearchStart05sec;
    Sample *s, *e;
    (void)lTimeSelect;
    for (i = 0; i < expanded.count; i++) {
        s = &expanded.samples[i];
        if (serial_of(s) < from || s->speed != 0) continue;
        for (j = i; j + 1 < expanded.count && expanded.samples[j + 1].speed == 0; j++) ;
        e = &expanded.samples[j + 1 < expanded.count ? j + 1 : j];
        if (serial_of(e) <= from) return 10;
        p->lStartTime = s->time;
        p->lStartTime05sec = s->half;
        p->lEndTime = e->time;
        p->lEndTime05sec = e->half;
        p->lStopTime = (serial_of(e) - serial_of(s)) / 2;
        return 0;
    }
    return 10;
}

/* A serial number of the expanded data: FNV-1a over its samples. */
int DTSA_GetExpandDataSerial(unsigned int *pdwSerial)
{
    unsigned int h = 2166136261u;
    int i;
    if (expanded.count == 0) return 3501;
    for (i = 0; i < expanded.count; i++) {
        const unsigned char *b = (const unsigned char *)&expanded.samples[i];
        size_t k;
        for (k = 0; k < sizeof(Sample); k++) h = (h ^ b[k]) * 16777619u;
    }
    *pdwSerial = h;
    return 0;
}
