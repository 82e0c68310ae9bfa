/* Stand-in for the key-lock device library Interop.DZSFCTXlib.dll that KeyLock (ElsaRen) calls:
   no key-lock device is attached here, so every read and write of a key slot is refused. */
int read_sio(int nID, int nLine, char *cString) { return 0; }
int write_sio(int nID, int nLine, char *cString) { return 0; }
