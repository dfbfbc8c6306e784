/* Stand-in for the measuring amplifier and its Windows driver library MEGSV, which can't be had here.
   The amplifier on port N is a text file named by the environment variable MEGSV_COM<N>. Its first
   line holds the frequency, the unit code and the norm; each further line holds one measured value.
   The Makefile renames the functions to the ordinals the programs bind ("#10" and so on). */
#define _GNU_SOURCE
#include <locale.h>
#include <stdio.h>
#include <stdlib.h>

#define GSV_OK 0
#define GSV_ERROR -1
#define GSV_TRUE 1
#define PORTS 256

static struct { FILE *file; double freq; int unit; double norm; } port[PORTS];

/* Reads the next line's first n numbers into v, with a decimal point whatever the locale;
   returns how many were read. */
static int numbers(FILE *file, double *v, int n)
{
    static locale_t c;
    char line[256], *p = line, *end;
    int i;
    if (!c) c = newlocale(LC_NUMERIC_MASK, "C", (locale_t)0);
    if (!fgets(line, sizeof line, file)) return 0;
    for (i = 0; i < n; i++, p = end) {
        v[i] = strtod_l(p, &end, c);
        if (end == p) break;
    }
    return i;
}

static int active(int no)
{
    return no >= 0 && no < PORTS && port[no].file;
}

int GSVactivate(int no, int buffersize)
{
    char name[32];
    const char *path;
    double v[3];
    FILE *file;
    (void)buffersize;
    if (no < 0 || no >= PORTS || port[no].file) return GSV_ERROR;
    snprintf(name, sizeof name, "MEGSV_COM%d", no);
    if (!(path = getenv(name)) || !(file = fopen(path, "r"))) return GSV_ERROR;
    if (numbers(file, v, 3) != 3) {
        fclose(file);
        return GSV_ERROR;
    }
    port[no].file = file;
    port[no].freq = v[0];
    port[no].unit = (int)v[1];
    port[no].norm = v[2];
    return GSV_OK;
}

void GSVrelease(int no)
{
    if (!active(no)) return;
    fclose(port[no].file);
    port[no].file = NULL;
}

int GSVread(int no, double *ad)
{
    double v;
    if (!active(no)) return GSV_ERROR;
    if (numbers(port[no].file, &v, 1) != 1) return GSV_OK;
    *ad = v;
    return GSV_TRUE;
}

double GSVgetFreq(int no)
{
    return active(no) ? port[no].freq : GSV_ERROR;
}

double GSVDispGetNorm(int no)
{
    return active(no) ? port[no].norm : GSV_ERROR;
}

int GSVDispGetUnit(int no)
{
    return active(no) ? port[no].unit : GSV_ERROR;
}
