/*
 * Twenty consecutive integer values, 0 through 19, with no gaps; each member's name is just its
 * number, so a value converts to or from its int by a plain cast.
 */
namespace DZACTXLib
{
    public enum CompFactor
    {
        COMPFACTOR_0 = 0,
        COMPFACTOR_1 = 1,
        COMPFACTOR_2 = 2,
        COMPFACTOR_3 = 3,
        COMPFACTOR_4 = 4,
        COMPFACTOR_5 = 5,
        COMPFACTOR_6 = 6,
        COMPFACTOR_7 = 7,
        COMPFACTOR_8 = 8,
        COMPFACTOR_9 = 9,
        COMPFACTOR_10 = 10,
        COMPFACTOR_11 = 11,
        COMPFACTOR_12 = 12,
        COMPFACTOR_13 = 13,
        COMPFACTOR_14 = 14,
        COMPFACTOR_15 = 15,
        COMPFACTOR_16 = 16,
        COMPFACTOR_17 = 17,
        COMPFACTOR_18 = 18,
        COMPFACTOR_19 = 19
    }
}
