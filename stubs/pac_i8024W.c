/* Stand-in for the I-8024W driver library pac_i8024W.dll, which exists only on the controller.
 * It drives no device: it keeps the last voltage and current code of each slot 1-7 and channel
 * 0-3, converts them with the full demo's mapping, and prints each Initial and Out call.
 * Built as the README says, into libpac_i8024W.so. */
#include <math.h>
#include <stdio.h>
#include <string.h>

static short voltage[7][4], current[7][4];

static int valid(int slot, int channel) { return slot >= 1 && slot <= 7 && channel >= 0 && channel <= 3; }
static float volts(int code) { return (code + 32768.0f) * 20.0f / 65535.0f - 10.0f; }
static float milliamps(int code) { return code * 20.0f / 32767.0f; }

short pac_i8024W_Initial(int slot)
{
    if (!valid(slot, 0)) return -1;
    printf("slot %d: initial\n", slot);
    fflush(stdout);
    return 0;
}

void pac_i8024W_VoltageOut_Hex(int slot, int channel, int hData)
{
    if (!valid(slot, channel)) return;
    voltage[slot - 1][channel] = (short)hData;
    printf("slot %d channel %d: voltage %.4f V (code %04X)\n", slot, channel, volts((short)hData), hData & 0xFFFF);
    fflush(stdout);
}

void pac_i8024W_VoltageOut(int slot, int channel, float fData)
{
    long code = lrintf((fData + 10.0f) / 20.0f * 65535.0f - 32768.0f);
    pac_i8024W_VoltageOut_Hex(slot, channel, code < -32768 ? -32768 : code > 32767 ? 32767 : code);
}

void pac_i8024W_CurrentOut_Hex(int slot, int channel, int hData)
{
    if (!valid(slot, channel)) return;
    current[slot - 1][channel] = hData < 0 ? 0 : hData > 32767 ? 32767 : hData;
    printf("slot %d channel %d: current %.4f mA (code %04X)\n", slot, channel,
           milliamps(current[slot - 1][channel]), current[slot - 1][channel]);
    fflush(stdout);
}

void pac_i8024W_CurrentOut(int slot, int channel, float fData)
{
    pac_i8024W_CurrentOut_Hex(slot, channel, (int)lrintf(fData / 20.0f * 32767.0f));
}

int pac_i8024W_ReadVoltageHex(int slot, int channel) { return valid(slot, channel) ? voltage[slot - 1][channel] : 0; }
float pac_i8024W_ReadVoltage(int slot, int channel) { return valid(slot, channel) ? volts(voltage[slot - 1][channel]) : 0; }
int pac_i8024W_ReadCurrentHex(int slot, int channel) { return valid(slot, channel) ? current[slot - 1][channel] : 0; }
float pac_i8024W_ReadCurrent(int slot, int channel) { return valid(slot, channel) ? milliamps(current[slot - 1][channel]) : 0; }

short pac_i8024W_GetLibVersion(void) { return 0x0100; }

void pac_i8024W_GetLibDate(char *libDate) { strncpy(libDate, __DATE__, 63); }
