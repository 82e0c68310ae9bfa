// Stand-in for the interop types of the status ActiveX control (DZSTACTXLib) that Axdzstactxctrl hosts;
// the control and its type library are not here, so only the members the wrapper calls are declared and the IID is a placeholder.
using System.Runtime.InteropServices;

namespace DZSTACTXLib
{
    [ComImport()]
    [Guid("b598e664-2853-4a54-8d1b-dd2a78933ae0")]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface Idzstactxctrl
    {
        [DispId(1)]
        int StatusPercent { get; set; }
        [DispId(2)]
        string StatusText { [return: MarshalAs(UnmanagedType.BStr)] get; [param: MarshalAs(UnmanagedType.BStr)] set; }
        [DispId(3)]
        [ComAliasName("System.UInt32")]
        uint MarkerColor { get; set; }
        [DispId(4)]
        bool Use3DFlag { get; set; }
        [DispId(5)]
        int StatusOldPercent { get; set; }
        [DispId(6)]
        int stOptions { get; set; }
        [DispId(-500)]
        bool AutoSize { get; set; }
        [DispId(-501)]
        [ComAliasName("System.UInt32")]
        uint BackColor { get; set; }
        [DispId(-503)]
        [ComAliasName("System.UInt32")]
        uint BorderColor { get; set; }
        [DispId(-512)]
        stdole.IFontDisp Font { [return: MarshalAs(UnmanagedType.Interface)] get; [param: MarshalAs(UnmanagedType.Interface)] set; }
        [DispId(-513)]
        [ComAliasName("System.UInt32")]
        uint ForeColor { get; set; }
        [DispId(-514)]
        bool Enabled { get; set; }
        [DispId(-515)]
        [ComAliasName("System.Int32")]
        int Window { get; }
        [DispId(-519)]
        bool BorderVisible { get; set; }
        [DispId(-552)]
        void About();
    }
}
