// Stand-in for the interop types of the unzip ActiveX control (DUZSACTXLib) that UnZipControl hosts;
// the control and its type library are not here, so only the members the wrapper calls are declared, the enums carry
// no named values (the wrapper names none) and the IIDs are placeholders.
using System.Runtime.InteropServices;

namespace DUZSACTXLib
{
    [ComImport()]
    [Guid("6106fd4f-ccbd-4371-8661-d5ba276021c1")]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface Iduzactxctrl
    {
        [DispId(1)]
        string ZipFile { [return: MarshalAs(UnmanagedType.BStr)] get; [param: MarshalAs(UnmanagedType.BStr)] set; }
        [DispId(2)]
        string Filespec { [return: MarshalAs(UnmanagedType.BStr)] get; [param: MarshalAs(UnmanagedType.BStr)] set; }
        [DispId(3)]
        int UnZIPIndex { get; set; }
        [DispId(4)]
        string Destination { [return: MarshalAs(UnmanagedType.BStr)] get; [param: MarshalAs(UnmanagedType.BStr)] set; }
        [DispId(5)]
        bool BackgroundProcessFlag { get; set; }
        [DispId(6)]
        bool MajorStatusFlag { get; set; }
        [DispId(7)]
        bool MinorStatusFlag { get; set; }
        [DispId(8)]
        bool FreshenFlag { get; set; }
        [DispId(9)]
        bool UpdateFlag { get; set; }
        [DispId(10)]
        bool OverwriteFlag { get; set; }
        [DispId(11)]
        bool QuietFlag { get; set; }
        [DispId(12)]
        bool TestFlag { get; set; }
        [DispId(13)]
        bool NoDirectoryNamesFlag { get; set; }
        [DispId(14)]
        bool RecurseFlag { get; set; }
        [DispId(15)]
        bool NoDirectoryItemsFlag { get; set; }
        [DispId(16)]
        int ReturnCount { get; set; }
        [DispId(17)]
        string ReturnString { [return: MarshalAs(UnmanagedType.BStr)] get; [param: MarshalAs(UnmanagedType.BStr)] set; }
        [DispId(18)]
        bool DiagnosticFlag { get; set; }
        [DispId(19)]
        bool ConvertLFtoCRLFFlag { get; set; }
        [DispId(20)]
        bool DecryptFlag { get; set; }
        [DispId(21)]
        string DecryptCode { [return: MarshalAs(UnmanagedType.BStr)] get; [param: MarshalAs(UnmanagedType.BStr)] set; }
        [DispId(22)]
        bool MessageCallbackFlag { get; set; }
        [DispId(23)]
        UNZIPSUBOPTION UnZipSubOptions { get; set; }
        [DispId(24)]
        UNZIPRESPONSE ErrorCode { get; set; }
        [DispId(25)]
        int zi_index { get; set; }
        [DispId(26)]
        int zi_oSize { get; set; }
        [DispId(27)]
        int zi_cSize { get; set; }
        [DispId(28)]
        short zi_cMethod { get; set; }
        [DispId(29)]
        short zi_cPathType { get; set; }
        [DispId(30)]
        int zi_crc_32 { get; set; }
        [DispId(31)]
        string zi_DateTime { [return: MarshalAs(UnmanagedType.BStr)] get; [param: MarshalAs(UnmanagedType.BStr)] set; }
        [DispId(32)]
        string zi_FileName { [return: MarshalAs(UnmanagedType.BStr)] get; [param: MarshalAs(UnmanagedType.BStr)] set; }
        [DispId(33)]
        ZIATTR zi_attr { get; set; }
        [DispId(34)]
        DUZACTION ActionDZ { get; set; }
        [DispId(35)]
        bool RenameCallbackFlag { get; set; }
        [DispId(36)]
        short zi_cOption { get; set; }
        [DispId(37)]
        string ExtProgTitle { [return: MarshalAs(UnmanagedType.BStr)] get; [param: MarshalAs(UnmanagedType.BStr)] set; }
        [DispId(38)]
        int MemoryBlockSize { get; set; }
        [DispId(39)]
        int StartingOffset { get; set; }
        [DispId(40)]
        object MemoryBlock { [return: MarshalAs(UnmanagedType.Struct)] get; [param: MarshalAs(UnmanagedType.Struct)] set; }
        [DispId(41)]
        string UnZIPString { [return: MarshalAs(UnmanagedType.BStr)] get; [param: MarshalAs(UnmanagedType.BStr)] set; }
        [DispId(42)]
        int UnZIPStringOffset { get; set; }
        [DispId(43)]
        int UnZIPStringSize { get; set; }
        [DispId(44)]
        int WaitSeconds { get; set; }
        [DispId(45)]
        bool AllQuiet { get; set; }
        [DispId(46)]
        bool UseEncodedBinary { get; set; }
        [DispId(47)]
        bool UseMemToMemByteArray { get; set; }
        [DispId(48)]
        int zi_oSizeHighPart { get; set; }
        [DispId(49)]
        int zi_cSizeHighPart { get; set; }
        [DispId(50)]
        string zi_DateTimeEx { [return: MarshalAs(UnmanagedType.BStr)] get; [param: MarshalAs(UnmanagedType.BStr)] set; }
        [DispId(51)]
        int zi_ExtVersion { get; set; }
        [DispId(52)]
        UNZIPSUBOPTION2 UnZipSubOptions2 { get; set; }
        [DispId(53)]
        int MemoryBlockSizeH { get; set; }
        [DispId(54)]
        int StartingOffsetH { get; set; }
        [DispId(55)]
        int UnZIPStringOffsetH { get; set; }
        [DispId(56)]
        int UnZIPStringSizeH { get; set; }
        [DispId(57)]
        ZIENCINFO zi_EncryptInfo { get; set; }
        [DispId(-500)]
        bool AutoSize { get; set; }
        [DispId(-514)]
        bool Enabled { get; set; }
        [DispId(-515)]
        [ComAliasName("System.Int32")]
        int Window { get; }
        [DispId(-524)]
        bool Valid { get; set; }
        [DispId(-552)]
        void About();
    }

    /// <summary>
    /// Outgoing interface of the control; UnZipControl names it only to find the connection point.
    /// </summary>
    [ComImport()]
    [Guid("8c839a6d-b4a6-4a45-9b25-214760703b98")]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface _duzactxEvents
    {
    }

    /// <summary>
    /// These enums have no members, so a value of these types can only come from a cast or from
    /// default, which is 0. The enums in the real type library name their constants.
    /// </summary>
    public enum DUZACTION
    {
    }

    public enum UNZIPRESPONSE
    {
    }

    public enum UNZIPSUBOPTION
    {
    }

    public enum UNZIPSUBOPTION2
    {
    }

    public enum ZIENCINFO
    {
    }

    public enum ZIATTR
    {
    }
}
