/*
 * Stand-in for HiiF.dll, the driver of the kiosk's MEI coin acceptor on its HII link, that
 * 019_libBookingKiosk's hii class calls through modHiiAccess (a device: not rebuilt, only made to
 * answer). Mono maps "HiiF.dll" to this libhiif.so (libBookingKiosk.dll.config).
 *
 * The coins are inserted through the file or FIFO named by $HIIF_COINS (made as a FIFO when it is
 * missing): one coin a line, its value in cents (1, 5, 10, 25, 50 or 100). While the link is open
 * a thread reads the lines and reports each coin through the installed callbacks: accepted, with
 * its payment number, while the host has the acceptor enabled and the coin not inhibited; else
 * rejected (master inhibit, software inhibit, or unknown payment for another value).
 * No $HIIF_COINS means no acceptor on the port: HII_Open fails with HIIERR_NOPORT.
 * Built by 019_libBookingKiosk's project into stubs/Acceptors/bin/libhiif.so.
 */
#include <errno.h>
#include <fcntl.h>
#include <poll.h>
#include <pthread.h>
#include <stdlib.h>
#include <string.h>
#include <sys/stat.h>
#include <unistd.h>

typedef unsigned char BYTE;
typedef unsigned short WORD;
typedef unsigned int DWORD;

#define HIIERR_NONE 0
#define HIIERR_NOTINITIALISED 102
#define HIIERR_INVALIDPARAMETER 103
#define HIIERR_NOTOPEN 202
#define HIIERR_ALREADYOPEN 203
#define HIIERR_NOPORT 204
#define HIIERR_NOREPLY 207

#define DEVICE_NODE 1
#define PAYMENT_COIN 0
#define REJECT_UNKNOWN 1
#define REJECT_MASTER_INHIBIT 4
#define REJECT_SOFTWARE_INHIBIT 11

typedef int (*PaymentAcceptedProc)(BYTE node, BYTE number, BYTE type, WORD value);
typedef int (*PaymentRejectedProc)(BYTE node, BYTE reason, BYTE slug);
typedef int (*NodeByteProc)(BYTE node, BYTE code);

/* The acceptor's coin set: value in cents and payment number. */
static const struct { int cents; BYTE number; } coins[] = {
    {1, 0x13}, {5, 0x03}, {10, 0x04}, {25, 0x06}, {50, 0x07}, {100, 0x08}
};

static pthread_mutex_t lock = PTHREAD_MUTEX_INITIALIZER;
static int initialised, is_open, running, channel = -1;
static int hii_enabled, inhibit_all = 1;
static WORD inhibits[8];                      /* a bit a payment number, 16 a page */
static pthread_t poller;
static PaymentAcceptedProc on_accepted;
static PaymentRejectedProc on_rejected;
static NodeByteProc on_fraud, on_flightdeck;

static void insert_coin(int cents)
{
    BYTE number = 0, reason = 0;
    for (unsigned i = 0; i < sizeof coins / sizeof coins[0]; i++)
        if (coins[i].cents == cents) number = coins[i].number;
    pthread_mutex_lock(&lock);
    if (!number) reason = REJECT_UNKNOWN;
    else if (!hii_enabled || inhibit_all) reason = REJECT_MASTER_INHIBIT;
    else if (inhibits[(number - 1) / 16] & (1 << ((number - 1) % 16))) reason = REJECT_SOFTWARE_INHIBIT;
    PaymentAcceptedProc accepted = on_accepted;
    PaymentRejectedProc rejected = on_rejected;
    pthread_mutex_unlock(&lock);
    if (!reason) { if (accepted) accepted(DEVICE_NODE, number, PAYMENT_COIN, (WORD)cents); }
    else if (rejected) rejected(DEVICE_NODE, reason, 0);
}

/* Reads the coin lines; a regular file is followed like a log, a FIFO waited on. */
static void *poll_coins(void *arg)
{
    char line[64];
    size_t len = 0;
    (void)arg;
    while (running) {
        struct pollfd p = { channel, POLLIN, 0 };
        if (poll(&p, 1, 200) <= 0) continue;
        char c;
        ssize_t n = read(channel, &c, 1);
        if (n <= 0) { usleep(100000); continue; }
        if (c != '\n') { if (len < sizeof line - 1) line[len++] = c; continue; }
        line[len] = 0;
        len = 0;
        if (line[0] && line[0] != '\r') insert_coin(atoi(line));
    }
    return NULL;
}

DWORD HII_Init(void) { initialised = 1; return HIIERR_NONE; }

DWORD HII_Open(int port, BYTE address, DWORD flags)
{
    (void)port; (void)address; (void)flags;
    if (!initialised) return HIIERR_NOTINITIALISED;
    if (is_open) return HIIERR_ALREADYOPEN;
    const char *path = getenv("HIIF_COINS");
    if (!path || !*path) return HIIERR_NOPORT;
    if (access(path, F_OK) != 0 && mkfifo(path, 0666) != 0) return HIIERR_NOPORT;
    channel = open(path, O_RDWR | O_CLOEXEC);
    if (channel < 0) return HIIERR_NOPORT;
    hii_enabled = 0;
    inhibit_all = 1;
    memset(inhibits, 0, sizeof inhibits);
    running = 1;
    pthread_create(&poller, NULL, poll_coins, NULL);
    is_open = 1;
    return HIIERR_NONE;
}

DWORD HII_Close(void)
{
    if (!is_open) return HIIERR_NOTOPEN;
    running = 0;
    pthread_join(poller, NULL);
    close(channel);
    channel = -1;
    is_open = 0;
    return HIIERR_NONE;
}

DWORD HII_Terminate(void)
{
    if (is_open) HII_Close();
    initialised = 0;
    return HIIERR_NONE;
}

int HII_GetHIIFErrorText(DWORD error, char *text, int max)
{
    const char *s;
    switch (error) {
    case HIIERR_NONE: s = "Completed OK"; break;
    case HIIERR_NOTINITIALISED: s = "Function called before initialisation"; break;
    case HIIERR_INVALIDPARAMETER: s = "An invalid parameter was passed to the function"; break;
    case HIIERR_NOTOPEN: s = "Link has not been opened"; break;
    case HIIERR_ALREADYOPEN: s = "Link is already open"; break;
    case HIIERR_NOPORT: s = "Unable to open specified port"; break;
    case HIIERR_NOREPLY: s = "No reply to last transmission"; break;
    default: s = "Unknown error";
    }
    if (!text || max <= 0) return 0;
    strncpy(text, s, max - 1);
    text[max - 1] = 0;
    return (int)strlen(text);
}

/* Commands reach the acceptor only over an open link and only at its node. */
static DWORD check_link(BYTE node)
{
    if (!initialised) return HIIERR_NOTINITIALISED;
    if (!is_open) return HIIERR_NOTOPEN;
    return node == DEVICE_NODE ? HIIERR_NONE : HIIERR_NOREPLY;
}

DWORD HII_OperatingMode(BYTE node, BYTE mode)
{
    DWORD r = check_link(node);
    if (r) return r;
    pthread_mutex_lock(&lock);
    if ((mode & 0x7F) == 0x0F) inhibit_all = (mode & 0x80) != 0;
    if ((mode & 0x7F) == 0x0E) hii_enabled = (mode & 0x80) != 0;
    pthread_mutex_unlock(&lock);
    return HIIERR_NONE;
}

DWORD HII_UpdateInhibitStatus(BYTE node, BYTE page, WORD mask)
{
    DWORD r = check_link(node);
    if (r) return r;
    if (page >= sizeof inhibits / sizeof inhibits[0]) return HIIERR_INVALIDPARAMETER;
    pthread_mutex_lock(&lock);
    inhibits[page] = mask;
    pthread_mutex_unlock(&lock);
    return HIIERR_NONE;
}

/* Reinitialising the acceptor clears its coin inhibits; the operating mode stays. */
DWORD HII_ReInitialise(BYTE node, BYTE action)
{
    (void)action;
    DWORD r = check_link(node);
    if (r) return r;
    pthread_mutex_lock(&lock);
    memset(inhibits, 0, sizeof inhibits);
    pthread_mutex_unlock(&lock);
    return HIIERR_NONE;
}

#define INSTALL(name, type, slot) \
    DWORD name(type proc) \
    { \
        if (!initialised) return HIIERR_NOTINITIALISED; \
        pthread_mutex_lock(&lock); \
        slot = proc; \
        pthread_mutex_unlock(&lock); \
        return HIIERR_NONE; \
    }

INSTALL(HII_InstallPaymentAcceptedProc, PaymentAcceptedProc, on_accepted)
INSTALL(HII_InstallPaymentRejectedProc, PaymentRejectedProc, on_rejected)
INSTALL(HII_InstallFraudAttemptProc, NodeByteProc, on_fraud)
INSTALL(HII_InstallFlightDeckStatusProc, NodeByteProc, on_flightdeck)
