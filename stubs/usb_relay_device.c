/* Stand-in for usb_relay_device.dll, the driver library of the USB relay board that switches the
 * room's blackbox (not the real thing: it drives no device). It has only the entry points that
 * FLoading declares, keeps each channel's state, and reports every switch on stdout and, when
 * MAINPLAYER_COMMAND_LOG is set, as a line appended to that file. Built by tests/run and the
 * README into stubs/libusb_relay_device.so, which Mono loads for "usb_relay_device.dll". */
#include <stdio.h>
#include <stdlib.h>

#define CHANNELS 8

static int channel_on[CHANNELS + 1];

static int report(int channel, int on)
{
    const char *log = getenv("MAINPLAYER_COMMAND_LOG");
    if (channel < 1 || channel > CHANNELS)
        return 1;
    channel_on[channel] = on;
    printf("usb_relay channel %d %s\n", channel, on ? "on" : "off");
    fflush(stdout);
    if (log && *log) {
        FILE *f = fopen(log, "a");
        if (f) {
            fprintf(f, "usb_relay channel %d %s\n", channel, on ? "on" : "off");
            fclose(f);
        }
    }
    return 0;
}

int usb_relay_init(void) { return 0; }

/* One board is attached; its number is handed to usb_relay_device_open. */
int usb_relay_device_enumerate(void) { return 1; }

int usb_relay_device_open(int device) { return device; }

int usb_relay_device_open_one_relay_channel(int handle, int channel)
{
    return handle ? report(channel, 1) : 2;
}

int usb_relay_device_close_one_relay_channel(int handle, int channel)
{
    return handle ? report(channel, 0) : 2;
}
