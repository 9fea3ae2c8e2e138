/* Stand-in for Windows' netapi32.dll: NetJoinDomain and NetUnjoinDomain, with strings in UTF-16.
   Each says on standard error what it was asked, the password by its length alone, and answers
   from its input; nothing on the machine changes. */
#include <stdint.h>
#include <stdio.h>

#define ERROR_INVALID_PARAMETER 87
#define ERROR_LOGON_FAILURE 1326

static int length(const uint16_t *text)
{
    int n = 0;

    while (text != NULL && text[n] != 0)
        n++;
    return n;
}

static void print(const char *label, const uint16_t *text)
{
    fprintf(stderr, " %s=", label);
    if (text == NULL)
        fputs("(none)", stderr);
    for (; text != NULL && *text != 0; text++) {
        if (*text < 0x80)
            fputc(*text, stderr);
        else if (*text < 0x800)
            fprintf(stderr, "%c%c", 0xC0 | *text >> 6, 0x80 | (*text & 0x3F));
        else
            fprintf(stderr, "%c%c%c", 0xE0 | *text >> 12, 0x80 | (*text >> 6 & 0x3F), 0x80 | (*text & 0x3F));
    }
}

unsigned NetJoinDomain(const uint16_t *server, const uint16_t *domain, const uint16_t *ou,
                       const uint16_t *account, const uint16_t *password, unsigned options)
{
    fputs("NetJoinDomain", stderr);
    print("domain", domain);
    print("ou", ou);
    print("account", account);
    fprintf(stderr, " options=0x%X password=%d characters\n", options, length(password));
    if (length(domain) == 0)
        return ERROR_INVALID_PARAMETER;
    return length(password) == 0 ? ERROR_LOGON_FAILURE : 0;
}

unsigned NetUnjoinDomain(const uint16_t *server, const uint16_t *account, const uint16_t *password,
                         unsigned options)
{
    fputs("NetUnjoinDomain", stderr);
    print("account", account);
    fprintf(stderr, " options=0x%X password=%d characters\n", options, length(password));
    return length(password) == 0 ? ERROR_LOGON_FAILURE : 0;
}
