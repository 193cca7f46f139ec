/*
 * Stand-in for cti32.dll, the telephony board driver that 004_CTI32NetLib's cti class calls
 * (a device: not rebuilt, only made to answer). Mono maps "cti32.dll" to this libcti32.so
 * (CTI32NetLib.dll.config). Only the entry points that 003's engine and 007's IVR reach are here.
 *
 * A scripted caller stands on the line. $CTI32_SCRIPT names a text file with one call per line;
 * the words of a line are what the caller keys in answer to each digit request, in order
 * ("-" keys nothing and lets the request time out). When a line's words are used up the caller
 * hangs up. A call rings on a port once its line thread has registered its callback and put the
 * line on hook. Everything the line does (prompts played, text spoken, digits taken, hook
 * changes) is appended to $CTI32_LOG, one event a line.
 */
#include <pthread.h>
#include <stdarg.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <unistd.h>

/* Termination codes, as 004's cti.TermCode numbers them. */
#define TM_NORMTERM 0
#define TM_MAXDTMF  1
#define TM_LCOFF    8
#define TM_IDDTIME  0x10
#define TM_MAXTIME  0x20
#define TM_DIGIT    0x40

#define MAXDEV 256
#define MAXWORDS 64

typedef int (*cti_callback)(void);

typedef struct {
    cti_callback callback;
    int ring_thread;   /* a ring thread serves this device */
    int onhook;        /* set by SetHook(ONHOOK), read by the ring thread */
    int in_call;
    int hung_up;
    int partner;       /* device routed to this one (voice <-> line) */
    char *words[MAXWORDS];
    int nwords, next;
} device;

static device dev[MAXDEV];
static int next_dev = 1, call_number = 0, next_file = 1;
static pthread_mutex_t mx = PTHREAD_MUTEX_INITIALIZER;
static pthread_cond_t cv = PTHREAD_COND_INITIALIZER;
static FILE *script = NULL;
static int stopping = 0;

static void logf_(const char *fmt, ...)
{
    const char *p = getenv("CTI32_LOG");
    FILE *f;
    va_list ap;
    if (!p || !*p || !(f = fopen(p, "a"))) return;
    va_start(ap, fmt);
    vfprintf(f, fmt, ap);
    va_end(ap);
    fputc('\n', f);
    fclose(f);
}

/* The device that carries the call: a voice channel routed to a line stands for that line. */
static device *line_of(int d)
{
    if (d <= 0 || d >= MAXDEV) return NULL;
    if (!dev[d].in_call && dev[d].partner > 0 && dev[dev[d].partner].in_call) return &dev[dev[d].partner];
    return &dev[d];
}

static int next_call(device *l)
{
    char buf[1024], *w;
    int i;
    if (!script) return 0;
    do {
        if (!fgets(buf, sizeof buf, script)) return 0;
    } while (strspn(buf, " \t\r\n") == strlen(buf));
    for (i = 0; i < l->nwords; i++) free(l->words[i]);
    l->nwords = l->next = 0;
    for (w = strtok(buf, " \t\r\n"); w && l->nwords < MAXWORDS; w = strtok(NULL, " \t\r\n"))
        l->words[l->nwords++] = strdup(w);
    return 1;
}

static void *ring_thread(void *arg)
{
    int d = (int)(long)arg;
    device *l = &dev[d];
    pthread_mutex_lock(&mx);
    /* Rings until the script is done, the callback is taken away or the board stops. */
    for (;;) {
        while (l->callback && !l->onhook && !stopping) pthread_cond_wait(&cv, &mx);
        if (!l->callback || stopping) break;
        pthread_mutex_unlock(&mx);
        usleep(500000);   /* the line thread is waiting for its event by now */
        pthread_mutex_lock(&mx);
        if (!(l->onhook && l->callback) || stopping) continue;
        if (!next_call(l)) break;
        l->onhook = 0;
        l->in_call = 1;
        l->hung_up = 0;
        logf_("RING %d", d);
        {
            cti_callback cb = l->callback;
            pthread_mutex_unlock(&mx);
            cb();
            pthread_mutex_lock(&mx);
        }
    }
    l->ring_thread = 0;
    pthread_mutex_unlock(&mx);
    return NULL;
}

int CTIStart(const char *log, int screen, const char *deadair, int state)
{
    const char *p = getenv("CTI32_SCRIPT");
    (void)log; (void)screen; (void)deadair; (void)state;
    pthread_mutex_lock(&mx);
    stopping = 0;
    if (script) fclose(script);
    script = (p && *p) ? fopen(p, "r") : NULL;
    pthread_mutex_unlock(&mx);
    logf_("START");
    return 0;
}

int CTIStop(void)
{
    pthread_mutex_lock(&mx);
    stopping = 1;
    pthread_cond_broadcast(&cv);
    pthread_mutex_unlock(&mx);
    logf_("STOP");
    return 0;
}
int CTIVersion(char *s) { strcpy(s, "CTI32 board stand-in"); return 0; }

static int open_dev(const char *kind, const char *name)
{
    int d;
    pthread_mutex_lock(&mx);
    d = next_dev++;
    pthread_mutex_unlock(&mx);
    logf_("OPEN %s %s %d", kind, name, d);
    return d;
}
int CTIOpenVoicePort(const char *n, int board, int pc) { (void)board; (void)pc; return open_dev("VOICE", n); }
int CTIOpenT1Port(const char *n, int board) { (void)board; return open_dev("T1", n); }
int CTIOpenISDNPort(const char *n, int board) { (void)board; return open_dev("ISDN", n); }
int CTIOpenGCPort(const char *n, int board, const char *p) { (void)board; (void)p; return open_dev("GC", n); }
int CTIOpenStation(const char *n, int board) { (void)board; return open_dev("MSI", n); }
int CTICloseVoicePort(int d) { (void)d; return 0; }
int CTICloseT1Port(int d) { (void)d; return 0; }
int CTICloseISDNPort(int d) { (void)d; return 0; }
int CTICloseGCPort(int d) { (void)d; return 0; }
int CTICloseStation(int d) { (void)d; return 0; }

int CTIRoute(int route, int d1, int t1, int d2, int t2)
{
    (void)t1; (void)t2;
    if (route == 0 && d1 > 0 && d1 < MAXDEV && d2 > 0 && d2 < MAXDEV && d1 != d2) {
        dev[d1].partner = d2;
        dev[d2].partner = d1;
    }
    return 0;
}

int CTISetHook(int d, int hook)
{
    device *l;
    pthread_mutex_lock(&mx);
    l = line_of(d);
    if (l) {
        if (hook == 0) {   /* ONHOOK ends the call; the next one may ring */
            l->in_call = 0;
            l->onhook = 1;
            pthread_cond_broadcast(&cv);
        } else {
            l->onhook = 0;
        }
    }
    pthread_mutex_unlock(&mx);
    logf_("HOOK %d %s", d, hook == 0 ? "ON" : "OFF");
    return 0;
}

int CTISetCallBack(int d, cti_callback cb)
{
    pthread_t t;
    if (d <= 0 || d >= MAXDEV) return -1;
    pthread_mutex_lock(&mx);
    dev[d].callback = cb;
    if (cb && !dev[d].ring_thread) {
        dev[d].ring_thread = 1;
        pthread_create(&t, NULL, ring_thread, (void *)(long)d);
        pthread_detach(t);
    }
    pthread_cond_broadcast(&cv);
    pthread_mutex_unlock(&mx);
    return 0;
}

int CTIWaitForRing(int d, int rings, int timeout) { (void)d; (void)rings; (void)timeout; return 0; }
int CTIGetCallNumber(void) { return ++call_number; }
int CTIIsHangUp(int d) { device *l = line_of(d); return (l && l->hung_up) ? 1 : 0; }
int CTIWink(int d) { (void)d; return 0; }
int CTIStopChannel(int d) { (void)d; return 0; }

static int hung(int d)
{
    device *l = line_of(d);
    return !l || l->hung_up || !l->in_call;
}

int CTIPlay(int d, int source, int format, const char *file, int fh, const char *prompt,
            const char *digmask, int clear, const char *errfile)
{
    (void)source; (void)format; (void)fh; (void)prompt; (void)digmask; (void)clear; (void)errfile;
    if (hung(d)) return TM_LCOFF;
    logf_("PLAY %d %s", d, file);
    return TM_NORMTERM;
}

int CTIPlayTTS(int d, const char *text, const char *term, int clear, const char *errfile)
{
    (void)term; (void)clear; (void)errfile;
    if (hung(d)) return TM_LCOFF;
    logf_("TTS %d %s", d, text);
    return TM_NORMTERM;
}

int CTIRecord(int d, int source, int format, const char *file, int fh, int prompt, int maxtime,
              int maxsil, const char *digmask, int clear, int beep, const char *errfile,
              int *bytes, int *talk)
{
    (void)source; (void)format; (void)fh; (void)prompt; (void)maxtime; (void)maxsil;
    (void)digmask; (void)clear; (void)beep; (void)errfile;
    *bytes = 0;
    *talk = 0;
    if (hung(d)) return TM_LCOFF;
    logf_("RECORD %d %s", d, file);
    return TM_NORMTERM;
}

/* The caller's next answer: digits up to MaxDigits or a termination digit (which ends the
   entry and is not kept); "-" keys nothing. No answer left: the caller hangs up. */
int CTIGetDigits(int d, int maxdigits, int maxtime, int idd, const char *term, char *buf, int clear)
{
    device *l;
    const char *w;
    int n = 0, rc = TM_IDDTIME;
    (void)maxtime; (void)idd; (void)clear;
    buf[0] = 0;
    pthread_mutex_lock(&mx);
    l = line_of(d);
    if (!l || l->hung_up || !l->in_call) { pthread_mutex_unlock(&mx); return TM_LCOFF; }
    if (l->next >= l->nwords) {
        l->hung_up = 1;
        pthread_mutex_unlock(&mx);
        logf_("HANGUP %d", d);
        return TM_LCOFF;
    }
    w = l->words[l->next++];
    if (strcmp(w, "-") == 0) rc = TM_MAXTIME;
    else for (; *w; w++) {
        if (term && *w && strchr(term, *w)) { rc = TM_DIGIT; break; }
        buf[n++] = *w;
        if (n >= maxdigits) { rc = TM_MAXDTMF; break; }
    }
    buf[n] = 0;
    pthread_mutex_unlock(&mx);
    logf_("DIGITS %d %s", d, buf);
    return rc;
}

int CTIGetAnalogCallerId(int d, char *id) { (void)d; id[0] = 0; return 0; }
int CTIPbxCallInfo(int d, char *s) { (void)d; s[0] = 0; return 0; }
int CTIPbxDisplay(int d, char *s) { (void)d; s[0] = 0; return 0; }
int CTI_ISDN_DNIS_ANI_EX(int d, char *dnis, char *ani, char *name) { (void)d; dnis[0] = ani[0] = name[0] = 0; return 0; }
int CTI_ISDN_Restart(int d) { (void)d; return 0; }
int CTI_ISDN_Shutdown(void) { return 0; }

int CTIFileOpen(const char *file, int flags)
{
    FILE *f = fopen(file, "rb");
    (void)flags;
    if (!f) return -1;
    fclose(f);
    return next_file++;
}
int CTIFileClose(int h) { (void)h; return 0; }

int CTISetParmInt(int d, unsigned parm, int v) { (void)d; (void)parm; (void)v; return 0; }
int CTISetCap(int d, const char *field, int v) { (void)d; (void)field; (void)v; return 0; }
int CTISetStatistic(int cmd, int d, const char *s) { (void)cmd; (void)d; (void)s; return 0; }
int CTISendStatsReport(int y, int m, int day, const char *to, int att, const char *srv, const char *from)
{ (void)y; (void)m; (void)day; (void)to; (void)att; (void)srv; (void)from; return 0; }
int CTISetDialOption(const char *o) { (void)o; return 0; }
int CTIInitializeFax(int a, int b) { (void)a; (void)b; return 0; }
int CTIShutdownFax(int a, int b) { (void)a; (void)b; return 0; }
int CTIIsFaxPortReady(int d) { (void)d; return 0; }
int CTISetVolume(int d, int adj) { (void)d; (void)adj; return 0; }
