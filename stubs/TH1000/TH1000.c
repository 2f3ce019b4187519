/*
 * STAND-IN for the device driver TH1000.dll (the USB thermometer can't be had here).
 * Built as libTH1000.so beside DLH1000.exe, where Mono finds it for Lib "TH1000.dll".
 * It is driven by environment variables:
 *   TH1000_PORT  the port InitSensor hands back (default 3; -1 = open error, 0 = device error)
 *   TH1000_DATA  a text file, one reading a line: "thermocouple environment" in degrees C;
 *                each GetTH1000Too hands back the next line, and the last pair at its end
 *   TH1000_ID    what register 0x58 answers in ReadValue (default 0x5B)
 *   TH1000_ERR   what GetLastErr answers (default 0)
 */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>

static FILE *data;
static char dataPath[4096];
static double lastTH, lastLM;

static int envInt(const char *name, int fallback)
{
    const char *v = getenv(name);
    return (v && *v) ? (int)strtol(v, NULL, 0) : fallback;
}

int InitSensor(unsigned char comX, int *portNum)
{
    (void)comX;
    *portNum = envInt("TH1000_PORT", 3);
    return *portNum;
}

void FreeSensor(void)
{
}

double GetTH1000Too(double *TH, double *LM)
{
    const char *path = getenv("TH1000_DATA");
    char line[256];
    double th, lm;

    if (path && strcmp(path, dataPath) != 0) {
        /* a new data file starts from its first line */
        if (data) fclose(data);
        data = fopen(path, "r");
        snprintf(dataPath, sizeof dataPath, "%s", path);
    }
    while (data && fgets(line, sizeof line, data)) {
        if (sscanf(line, "%lf %lf", &th, &lm) == 2) {
            lastTH = th;
            lastLM = lm;
            break;
        }
    }
    *TH = lastTH;
    *LM = lastLM;
    return lastTH;
}

unsigned char ReadValue(unsigned char EEadd)
{
    return EEadd == 0x58 ? (unsigned char)envInt("TH1000_ID", 0x5B) : 0;
}

int GetLastErr(void)
{
    return envInt("TH1000_ERR", 0);
}
