/*
 * Eight action codes numbered 0 through 7; they are sequential, not bit flags.
 */
namespace DZACTXLib
{
    public enum DZACTION
    {
        ZIP_NOACTION = 0,
        ZIP_FRESHEN = 1,
        ZIP_DELETE = 2,
        ZIP_UPDATE = 3,
        ZIP_ADD = 4,
        ZIP_MEMTOFILE = 5,
        ZIP_MEMTOMEM = 6,
        ZIP_MEMTOFILE_STREAM = 7
    }
}
