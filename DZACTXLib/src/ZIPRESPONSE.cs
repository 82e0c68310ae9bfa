/*
 * Result codes numbered 0 through 21 without gaps; ZE_OK is 0 and every other code is nonzero, so
 * a zero test separates ZE_OK from all the rest.
 */
namespace DZACTXLib
{
    public enum ZIPRESPONSE
    {
        ZE_OK = 0,
        ZE_BUSY = 1,
        ZE_EOF = 2,
        ZE_FORM = 3,
        ZE_MEM = 4,
        ZE_LOGIC = 5,
        ZE_BIG = 6,
        ZE_NOTE = 7,
        ZE_TEST = 8,
        ZE_ABORT = 9,
        ZE_TEMP = 10,
        ZE_READ = 11,
        ZE_NONE = 12,
        ZE_NAME = 13,
        ZE_WRITE = 14,
        ZE_CREAT = 15,
        ZE_PARMS = 16,
        ZE_INCOMPLETE = 17,
        ZE_OPEN = 18,
        ZE_MEDIA = 19,
        ZE_MVPARMS = 20,
        ZE_MVUSAGE = 21
    }
}
