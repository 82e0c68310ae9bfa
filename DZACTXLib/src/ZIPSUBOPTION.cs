/*
 * Each member is one bit, and together they fill bits 0 to 15, so any combination fits in 16 bits;
 * ZSO_DONTCHECKNAMES at 32768 is the top one, with ZSO_NONE as 0.
 */
namespace DZACTXLib
{
    public enum ZIPSUBOPTION
    {
        ZSO_NONE = 0,
        ZSO_RELATIVEPATHFLAG = 1,
        ZSO_MINORCANCEL = 2,
        ZSO_EXTERNALPROG = 4,
        ZSO_EXTERNALPROGCANCEL = 8,
        ZSO_IGNORELONGNAMES = 16,
        ZSO_MANGLELONGNAMES = 32,
        ZSO_SKIPLOCKEDFILES = 64,
        ZSO_FORCEREMOVABLE = 128,
        ZSO_LOGZIPRESULTS = 256,
        ZSO_JUSTARCHIVED = 512,
        ZSO_RESETARCHIVED = 1024,
        ZSO_ANSI_NAMES = 2048,
        ZSO_MODIFY_DATA = 4096,
        ZSO_RENAME_EARLY = 8192,
        ZSO_INHIBITPUMP = 16384,
        ZSO_DONTCHECKNAMES = 32768
    }
}
