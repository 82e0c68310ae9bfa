/*
 * Single-bit flags meant to be ORed together; MV_NONE is 0, and bits 4 through 128 and 2048 are
 * unassigned.
 */
namespace DZACTXLib
{
    public enum MULTIVOLCONTROL
    {
        MV_NONE = 0,
        MV_FORMAT = 1,
        MV_LOWDENSE = 2,
        MV_WIPE = 256,
        MV_SUBDIR = 512,
        MV_SYSHIDE = 1024,
        MV_CDFIRST = 4096,
        MV_FSA64 = 8192,
        MV_TOHD = 16384,
        MV_USEMULTI = 32768
    }
}
