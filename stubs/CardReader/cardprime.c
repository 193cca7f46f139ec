/*
 * Stand-in for cardprime.dll, the smart-card reader driver that 014_SmartCardInterop's
 * SmartCard class calls (a device: not rebuilt, only made to answer). Mono maps
 * "cardprime.dll" to this libcardprime.so (SmartCardInterop.dll.config).
 *
 * The card in the reader is a text file: the card's fields separated by character 28,
 * as SmartCard.SplitCard reads them. Its path is $CARDPRIME_CARD, else cardprime-card.txt
 * in the current directory. No file means no card inserted. Reads return the file,
 * writes replace it. Every call answers ERR_OK (0x20000000) when it worked.
 */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>

#define ERR_OK        0x20000000
#define ERR_NOCARD    0x20000001
#define ERR_NOTINIT   0x20000002
#define ERR_WRITE     0x20000003

static int initialized = 0;

static const char *card_path(void)
{
    const char *p = getenv("CARDPRIME_CARD");
    return (p && *p) ? p : "cardprime-card.txt";
}

int GetReaderPort(char *port) { strcpy(port, "STANDIN"); return ERR_OK; }
int Initialize(const char *port) { (void)port; initialized = 1; return ERR_OK; }
int Finalize(void) { initialized = 0; return ERR_OK; }

int CardPresent(void)
{
    FILE *f = fopen(card_path(), "rb");
    if (!f) return ERR_NOCARD;
    fclose(f);
    return ERR_OK;
}

/* The caller's buffer holds 300 characters (SmartCard._CardString). */
int ReadCardString(char *card)
{
    FILE *f;
    size_t n;
    if (!initialized) return ERR_NOTINIT;
    f = fopen(card_path(), "rb");
    if (!f) return ERR_NOCARD;
    n = fread(card, 1, 299, f);
    fclose(f);
    while (n > 0 && (card[n - 1] == '\n' || card[n - 1] == '\r')) n--;
    card[n] = 0;
    return ERR_OK;
}

int WriteCardString(const char *card)
{
    FILE *f;
    if (!initialized) return ERR_NOTINIT;
    if (CardPresent() != ERR_OK) return ERR_NOCARD;
    f = fopen(card_path(), "wb");
    if (!f) return ERR_WRITE;
    fputs(card, f);
    fclose(f);
    return ERR_OK;
}

int CreateInstallation(unsigned short id, const char *name) { (void)id; (void)name; return ERR_OK; }
int SetAllowInsertCardDialog(int flag) { (void)flag; return ERR_OK; }
int SetAllowRemoveCardDialog(int flag) { (void)flag; return ERR_OK; }
int SetAllowReadCardProgressBar(int flag) { (void)flag; return ERR_OK; }
int SetAllowWriteCardProgressBar(int flag) { (void)flag; return ERR_OK; }
int SetAllowSystemKeyConfirmation(int flag) { (void)flag; return ERR_OK; }
int SetEnableBalanceDisplay(int flag) { (void)flag; return ERR_OK; }
int SetEnableReturnButton(int flag) { (void)flag; return ERR_OK; }

/* SmartCard.ReadCard compares the text with "DLL Not Initialized" to retry Initialize. */
int GetError(int err, char *text, unsigned short maxlen)
{
    const char *msg = "Unknown Error";
    if (err == ERR_NOCARD) msg = "No Card In Reader";
    else if (err == ERR_NOTINIT) msg = "DLL Not Initialized";
    else if (err == ERR_WRITE) msg = "Card Write Failed";
    if (maxlen == 0) return ERR_OK;
    strncpy(text, msg, maxlen - 1);
    text[maxlen - 1] = 0;
    return ERR_OK;
}
