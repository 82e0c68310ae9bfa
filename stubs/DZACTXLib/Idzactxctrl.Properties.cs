// Stand-in for the rest of the zip ActiveX control's interop types (DZACTXLib): the properties of Idzactxctrl that
// Axdzactxctrl calls, which DZACTXLib does not hold; DispIds and types as the wrapper gives them.
using System.Runtime.InteropServices;

namespace DZACTXLib
{
    public partial interface Idzactxctrl
    {
        [DispId(1)]
        string ZIPFile { [return: MarshalAs(UnmanagedType.BStr)] get; [param: MarshalAs(UnmanagedType.BStr)] set; }
        [DispId(2)]
        string ItemList { [return: MarshalAs(UnmanagedType.BStr)] get; [param: MarshalAs(UnmanagedType.BStr)] set; }
        [DispId(3)]
        bool BackgroundProcessFlag { get; set; }
        [DispId(4)]
        bool MajorStatusFlag { get; set; }
        [DispId(5)]
        bool MinorStatusFlag { get; set; }
        [DispId(6)]
        bool DosifyFlag { get; set; }
        [DispId(7)]
        bool RecurseFlag { get; set; }
        [DispId(8)]
        CompFactor CompressionFactor { get; set; }
        [DispId(9)]
        bool QuietFlag { get; set; }
        [DispId(10)]
        bool PathForTempFlag { get; set; }
        [DispId(11)]
        string TempPath { [return: MarshalAs(UnmanagedType.BStr)] get; [param: MarshalAs(UnmanagedType.BStr)] set; }
        [DispId(12)]
        bool FixFlag { get; set; }
        [DispId(13)]
        bool FixHarderFlag { get; set; }
        [DispId(14)]
        bool IncludeVolumeFlag { get; set; }
        [DispId(15)]
        bool DeleteOriginalFlag { get; set; }
        [DispId(16)]
        bool GrowExistingFlag { get; set; }
        [DispId(17)]
        bool NoDirectoryNamesFlag { get; set; }
        [DispId(18)]
        bool ConvertLFtoCRLFFlag { get; set; }
        [DispId(19)]
        bool AddCommentFlag { get; set; }
        [DispId(20)]
        string Comment { [return: MarshalAs(UnmanagedType.BStr)] get; [param: MarshalAs(UnmanagedType.BStr)] set; }
        [DispId(21)]
        bool AfterDateFlag { get; set; }
        [DispId(22)]
        string Date { [return: MarshalAs(UnmanagedType.BStr)] get; [param: MarshalAs(UnmanagedType.BStr)] set; }
        [DispId(23)]
        bool OldAsLatestFlag { get; set; }
        [DispId(24)]
        bool IncludeOnlyFollowingFlag { get; set; }
        [DispId(25)]
        string IncludeFollowing { [return: MarshalAs(UnmanagedType.BStr)] get; [param: MarshalAs(UnmanagedType.BStr)] set; }
        [DispId(26)]
        bool ExcludeFollowingFlag { get; set; }
        [DispId(27)]
        string ExcludeFollowing { [return: MarshalAs(UnmanagedType.BStr)] get; [param: MarshalAs(UnmanagedType.BStr)] set; }
        [DispId(28)]
        bool NoDirectoryEntriesFlag { get; set; }
        [DispId(29)]
        bool IncludeSysandHiddenFlag { get; set; }
        [DispId(30)]
        bool DontCompressTheseSuffixesFlag { get; set; }
        [DispId(31)]
        string StoreSuffixes { [return: MarshalAs(UnmanagedType.BStr)] get; [param: MarshalAs(UnmanagedType.BStr)] set; }
        [DispId(32)]
        bool RenameCallbackFlag { get; set; }
        [DispId(33)]
        bool DiagnosticFlag { get; set; }
        [DispId(34)]
        bool EncryptFlag { get; set; }
        [DispId(35)]
        string EncryptCode { [return: MarshalAs(UnmanagedType.BStr)] get; [param: MarshalAs(UnmanagedType.BStr)] set; }
        [DispId(36)]
        bool MessageCallbackFlag { get; set; }
        [DispId(37)]
        MULTIVOLCONTROL MultiVolumeControl { get; set; }
        [DispId(38)]
        ZIPSUBOPTION ZipSubOptions { get; set; }
        [DispId(39)]
        ZIPRESPONSE ErrorCode { get; set; }
        [DispId(40)]
        DZACTION ActionDZ { get; set; }
        [DispId(41)]
        int MemoryBlockSize { get; set; }
        [DispId(42)]
        string ExtProgTitle { [return: MarshalAs(UnmanagedType.BStr)] get; [param: MarshalAs(UnmanagedType.BStr)] set; }
        [DispId(43)]
        object MemoryBlock { [return: MarshalAs(UnmanagedType.Struct)] get; [param: MarshalAs(UnmanagedType.Struct)] set; }
        [DispId(44)]
        string ZIPString { [return: MarshalAs(UnmanagedType.BStr)] get; [param: MarshalAs(UnmanagedType.BStr)] set; }
        [DispId(45)]
        int WaitSeconds { get; set; }
        [DispId(46)]
        bool AllQuiet { get; set; }
        [DispId(47)]
        bool UseEncodedBinary { get; set; }
        [DispId(48)]
        bool UseMemToMemByteArray { get; set; }
        [DispId(49)]
        object FileSizeArray { [return: MarshalAs(UnmanagedType.Struct)] get; [param: MarshalAs(UnmanagedType.Struct)] set; }
        [DispId(50)]
        bool LargeZIPFilesFlag { get; set; }
        [DispId(51)]
        ZIPSUBOPTION2 ZipSubOptions2 { get; set; }
        [DispId(52)]
        int MemoryBlockSizeH { get; set; }
        [DispId(53)]
        ZATTR ZAConst { get; }
        [DispId(-500)]
        bool AutoSize { get; set; }
        [DispId(-514)]
        bool Enabled { get; set; }
        [DispId(-515)]
        [ComAliasName("System.Int32")]
        int Window { get; }
        [DispId(-524)]
        bool Valid { get; set; }
    }
}
