/* Stand-in for the two INI functions of Windows' kernel32.dll (GetPrivateProfileString,
   WritePrivateProfileString) that the programs declare with "Declare ... Lib kernel32.dll".
   Built into bin/libkernel32.so and mapped by each program's App.config (<dllmap>).
   Windows INI semantics as the callers use them: sections and keys are looked up without
   regard to case, the default comes back when the key is missing, the return value is the
   count of characters copied, and a write creates the file, the section or the key.
   Paths arrive with backslashes; they are turned into slashes. */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>
#include <ctype.h>

static char *percorso(const char *file)
{
    char *p = strdup(file ? file : ""), *c;
    for (c = p; *c; c++) if (*c == '\\') *c = '/';
    return p;
}

static char *leggi_file(const char *nome, long *len)
{
    FILE *f = fopen(nome, "rb");
    char *buf;
    if (!f) { *len = 0; return NULL; }
    fseek(f, 0, SEEK_END); *len = ftell(f); fseek(f, 0, SEEK_SET);
    buf = malloc(*len + 1);
    *len = (long)fread(buf, 1, *len, f);
    buf[*len] = 0;
    fclose(f);
    return buf;
}

static char *pulisci(char *s) /* toglie spazi e fine riga ai due capi */
{
    char *e;
    while (*s == ' ' || *s == '\t') s++;
    e = s + strlen(s);
    while (e > s && (e[-1] == ' ' || e[-1] == '\t' || e[-1] == '\r' || e[-1] == '\n')) *--e = 0;
    return s;
}

/* Cerca sezione/chiave: restituisce l'inizio e la fine (in byte) della riga della chiave,
   o, se la chiave manca, il punto dove inserirla (fine sezione, *trovata_sezione = 1). */
static int cerca(const char *buf, long len, const char *sez, const char *chiave,
                 long *inizio, long *fine, int *trovata_sezione, char *valore, int nvalore)
{
    long pos = 0, fine_sezione = -1;
    int dentro = 0;
    *trovata_sezione = 0;
    while (buf && pos < len) {
        long a = pos, b = pos;
        char riga[4096], *r;
        while (b < len && buf[b] != '\n') b++;
        snprintf(riga, sizeof riga, "%.*s", (int)(b - a), buf + a);
        pos = b < len ? b + 1 : b;
        r = pulisci(riga);
        if (*r == '[') {
            char *chiusa = strchr(r, ']');
            if (chiusa) *chiusa = 0;
            if (dentro) break;
            dentro = strcasecmp(pulisci(r + 1), sez) == 0;
            if (dentro) { *trovata_sezione = 1; fine_sezione = pos; }
            continue;
        }
        if (!dentro) continue;
        if (*r) fine_sezione = pos;
        {
            char *uguale = strchr(r, '=');
            if (!uguale || *r == ';') continue;
            *uguale = 0;
            if (strcasecmp(pulisci(r), chiave) == 0) {
                if (valore) snprintf(valore, nvalore, "%s", pulisci(uguale + 1));
                *inizio = a; *fine = pos;
                return 1;
            }
        }
    }
    *inizio = *fine = (*trovata_sezione ? fine_sezione : len);
    return 0;
}

int GetPrivateProfileString(const char *sez, const char *chiave, const char *predefinito,
                            char *risultato, int dimensione, const char *file)
{
    char *nome = percorso(file), valore[4096];
    long len, a, b;
    int sezione, n;
    char *buf = leggi_file(nome, &len);
    if (dimensione <= 0) { free(buf); free(nome); return 0; }
    if (sez && chiave && cerca(buf, len, sez, chiave, &a, &b, &sezione, valore, sizeof valore))
        ;
    else
        snprintf(valore, sizeof valore, "%s", predefinito ? predefinito : "");
    n = (int)strlen(valore);
    if (n > dimensione - 1) n = dimensione - 1;
    while (n > 0 && (valore[n] & 0xC0) == 0x80) n--;   /* un carattere UTF-8 non si taglia a metà */
    memcpy(risultato, valore, n);
    risultato[n] = 0;
    free(buf); free(nome);
    for (a = n = 0; risultato[a]; a++)                 /* i caratteri (UTF-16) copiati, non i byte */
        n += ((risultato[a] & 0xC0) != 0x80) + ((unsigned char)risultato[a] >= 0xF0);
    return n;
}

int WritePrivateProfileString(const char *sez, const char *chiave, const char *valore, const char *file)
{
    char *nome = percorso(file), *riga;
    long len, a, b;
    int sezione, trovata;
    FILE *f;
    char *buf = leggi_file(nome, &len);
    if (!sez) { free(buf); free(nome); return 0; }
    trovata = chiave ? cerca(buf, len, sez, chiave, &a, &b, &sezione, NULL, 0) : 0;
    if (!chiave) { free(buf); free(nome); return 1; }
    riga = malloc(strlen(sez) + strlen(chiave) + (valore ? strlen(valore) : 0) + 16);
    if (!valore) riga[0] = 0;                      /* chiave Nothing: la riga si toglie */
    else if (trovata || sezione) sprintf(riga, "%s=%s\r\n", chiave, valore);
    else sprintf(riga, "%s[%s]\r\n%s=%s\r\n", (len && buf[len - 1] != '\n') ? "\r\n" : "", sez, chiave, valore);
    if (!trovata && !valore) { free(riga); free(buf); free(nome); return 1; }
    f = fopen(nome, "wb");
    if (!f) { free(riga); free(buf); free(nome); return 0; }
    if (buf) fwrite(buf, 1, a, f);
    fputs(riga, f);
    if (buf) fwrite(buf + b, 1, len - b, f);
    fclose(f);
    free(riga); free(buf); free(nome);
    return 1;
}
