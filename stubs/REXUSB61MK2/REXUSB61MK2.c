/*
 * Stand-in for the adapter's driver library REXUSB61MK2, which needs the USB device that this
 * machine lacks. It exports only the functions BasicIO declares and keeps the device model of
 * shared/DESIGN.md: one adapter, unit 0; power code, direction and output latch kept; input
 * levels read at each access from the file named by REXUSB61MK2_DIO (one hex byte).
 */
#include <stdio.h>
#include <stdlib.h>

#define RS_SUCCESS 0
#define RS_CONTROL_ERROR (-3)

static unsigned int power_state;
static unsigned char dio_dir, dio_int, dio_pol, dio_trg, dio_latch;

static unsigned char input_levels(void)
{
    const char *path = getenv("REXUSB61MK2_DIO");
    unsigned int levels = 0;
    FILE *file = path ? fopen(path, "r") : NULL;
    if (file) {
        if (fscanf(file, "%x", &levels) != 1)
            levels = 0;
        fclose(file);
    }
    return (unsigned char)levels;
}

int usb61mk2_power_control(unsigned char UnitID, unsigned int fPowerState)
{
    if (UnitID != 0)
        return RS_CONTROL_ERROR;
    power_state = fPowerState;
    return RS_SUCCESS;
}

int usb61mk2_set_dio_mode(unsigned char UnitID, unsigned char bDir, unsigned char bInt, unsigned char bPol, unsigned char bTrg)
{
    if (UnitID != 0)
        return RS_CONTROL_ERROR;
    dio_dir = bDir;
    dio_int = bInt;
    dio_pol = bPol;
    dio_trg = bTrg;
    return RS_SUCCESS;
}

int usb61mk2_get_dio_mode(unsigned char UnitID, unsigned char *pDir, unsigned char *pInt, unsigned char *pPol, unsigned char *pTrg)
{
    if (UnitID != 0)
        return RS_CONTROL_ERROR;
    *pDir = dio_dir;
    *pInt = dio_int;
    *pPol = dio_pol;
    *pTrg = dio_trg;
    return RS_SUCCESS;
}

int usb61mk2_set_dio(unsigned char UnitID, unsigned char bData)
{
    if (UnitID != 0)
        return RS_CONTROL_ERROR;
    dio_latch = bData;
    return RS_SUCCESS;
}

int usb61mk2_get_dio(unsigned char UnitID, unsigned char *pData)
{
    if (UnitID != 0)
        return RS_CONTROL_ERROR;
    *pData = (unsigned char)((dio_latch & dio_dir) | (input_levels() & ~dio_dir));
    return RS_SUCCESS;
}
