/*
 * Five one-bit flags, 1 through 16, combinable with OR.
 */
namespace DZACTXLib
{
    public enum ZIPSUBOPTION2
    {
        ZSO2_NONE = 0,
        ZSO2_DELNORECURSE = 1,
        ZSO2_EXTRENAME = 2,
        ZSO2_RESV1 = 4,
        ZSO2_RESV2 = 8,
        ZSO2_ALWAYSCOMPRESS = 16
    }
}
