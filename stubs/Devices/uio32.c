/* Stand-in for the USB I/O board library uio32.dll that MegaLock_LED_test (the call window's lamps) calls, a device:
   no board is attached here, so init reports no device and every output and reset fails. */
int usb_io_init(int pID) { return 0; }
int usb_io_output(int pID, unsigned char cmd, int io1, int io2, int io3, int io4) { return 0; }
int usb_io_reset(int pID) { return 0; }
