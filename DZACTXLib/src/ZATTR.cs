/*
 * Attribute bits that combine with OR; ZA_ENCRYPT and ZA_LFNAME sit at 32768 and 65536, well above
 * the six low bits.
 */
namespace DZACTXLib
{
    public enum ZATTR
    {
        ZA_NONE = 0,
        ZA_READONLY = 1,
        ZA_HIDDEN = 2,
        ZA_SYSTEM = 4,
        ZA_VOLUME = 8,
        ZA_SUBDIR = 16,
        ZA_ARCHIVE = 32,
        ZA_ENCRYPT = 32768,
        ZA_LFNAME = 65536
    }
}
