/*
 * Dual COM interface of the control, whose three members are bound by DispId; the two array
 * setters take their arguments as VARIANTs through UnmanagedType.Struct.
 */
using System;
using System.Runtime.InteropServices;

namespace DZACTXLib
{
    [ComImport()]
    [Guid("0E9D0E4E-7AB8-11D1-9400-00A0248F2EF0")]
    [TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    public partial interface Idzactxctrl
    {
        [DispId(-552)]
        void About();
        [DispId(1001)]
        void SetFileSizeArrayDim([MarshalAs(UnmanagedType.Struct)] object newDim);
        [DispId(1002)]
        void SetFileSizeArrayValue([MarshalAs(UnmanagedType.Struct)] object value, [MarshalAs(UnmanagedType.Struct)] object index);
    }
}
