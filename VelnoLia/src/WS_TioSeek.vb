Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


<System.ComponentModel.ToolboxItem(False),  _
 System.Web.Services.WebServiceBinding(ConformsTo:=System.Web.Services.WsiProfiles.BasicProfile1_1),  _
 System.Web.Services.WebService(Namespace:="http://tempuri.org/")>  _
Partial Public Class WS_TioSeek
    Inherits System.Web.Services.WebService
    
    ''' <summary>
    ''' Instance fields of an ASMX service start at their defaults on every request, because
    ''' ASP.NET creates a new service object for each call; reference fields such as this Cfps
    ''' one begin as Nothing, and nothing stored here carries over to the next request.
    ''' </summary>
    Private astf As Cfps
    
    ''' <summary>
    ''' Like every Boolean field in this class, this one starts False, so a flag read before
    ''' anything sets it behaves as off.
    ''' </summary>
    Private astg As Boolean
    
    ''' <summary>
    ''' String fields start as Nothing, not as an empty string; VB's = operator treats Nothing
    ''' as equal to "", but calling a member such as Length or Trim on it throws
    ''' NullReferenceException.
    ''' </summary>
    Private asth As String
    
    ''' <summary>
    ''' Integer fields start at 0; with VB's default overflow checking, arithmetic that goes
    ''' past the Int32 range throws OverflowException instead of wrapping around.
    ''' </summary>
    Private asti As Integer
    
    Private astj As String
    
    Private astk As String
    
    Private astl As Boolean
    
    Private astm As Boolean
    
    Private astn As Boolean
    
    Private asto As Boolean
    
    Private astp As Boolean
    
    Private astq As Boolean
    
    Private astr As Boolean
    
    Private asts As Boolean
    
    Private astt As Boolean
    
    Private astu As Boolean
    
    Private astv As String
    
    Private astw As String
    
    Private astx As String
    
    Private asty As String
    
    ''' <summary>
    ''' Decimal holds exact base-10 values, so 0.1 + 0.2 gives exactly 0.3 here, unlike the
    ''' Single fields.
    ''' </summary>
    Private astz As Decimal
    
    Private asua As Decimal
    
    Private asub As String
    
    Private asuc As Integer
    
    ''' <summary>
    ''' Font, and the Brush and Pen below, wrap GDI+ handles and implement IDisposable;
    ''' replacing one without calling Dispose on the old object leaves its handle held until
    ''' finalization.
    ''' </summary>
    Private asud As System.Drawing.Font
    
    Private asue As System.Drawing.Font
    
    Private asuf As System.Drawing.Font
    
    Private asug As System.Drawing.Font
    
    ''' <summary>
    ''' Single gives about seven significant digits and is the type that GDI+ drawing calls take
    ''' for coordinates; adding 0.1 ten times gives about 1.0000001 rather than 1.
    ''' </summary>
    Private asuh As Single
    
    Private asui As System.Drawing.Brush
    
    Private asuj As System.Drawing.Pen
    
    ''' <summary>
    ''' A DataRow belongs to the table that created it; adding it to another table's Rows throws
    ''' ArgumentException, so rows are copied across with ImportRow.
    ''' </summary>
    Private asuk As System.Data.DataRow
    
    Private asul As Single
    
    ''' <summary>
    ''' The VB Collection is 1-based: the first item is at index 1, and Item(0) throws.
    ''' </summary>
    Private asum As Collection
    
    Private asun As Single
    
    Private asuo As Single
    
    Private asup As Single
    
    Private asuq As Single
    
    Private asur As Single
    
    Private asus As Integer
    
    Private asut As Integer
    
    ''' <summary>
    ''' A StreamReader keeps its underlying stream open until Close or Dispose is called.
    ''' </summary>
    Private asuu As System.IO.StreamReader
    
    Private asuv As Single
    
    Private asuw As Single
    
    Private asux As Single
    
    Private asuy As Single
    
    Private asuz As Single
    
    Private asva As Single
    
    Private asvb As Decimal
    
    Private asvc As Decimal
    
    Private asvd As Decimal
    
    ''' <summary>
    ''' DataTable fields start as Nothing, so one must be created before its Rows or Columns are
    ''' used.
    ''' </summary>
    Private asve As System.Data.DataTable
    
    Private asvf As Boolean
    
    Private asvg As Boolean
    
    Private asvh As Boolean
    
    Private asvi As String
    
    Private asvj As String
    
    Private asvk As Integer
    
    Private asvl As Integer
    
    Private asvm As String
    
    Private asvn As Integer
    
    Private asvo As Integer
    
    Private asvp As Integer
    
    Private asvq As String
    
    Private asvr As String
    
    Private asvs As String
    
    Private asvt As String
    
    Private asvu As String
    
    Private asvv As String
    
    Private asvw As String
    
    Private asvx As String
    
    Private asvy As String
    
    Private asvz As String
    
    Private aswa As String
    
    Private aswb As String
    
    Private aswc As String
    
    Private aswd As String
    
    Private aswe As String
    
    Private aswf As String
    
    Private aswg As String
    
    Private aswh As Decimal
    
    Private aswi As Decimal
    
    Private aswj As Decimal
    
    Private aswk As Boolean
    
    ''' <summary>
    ''' In this two-dimensional Object array, ReDim Preserve can resize only the last dimension;
    ''' for example, it can go from (2, 3) to (2, 5) but not to (4, 3).
    ''' </summary>
    Private aswl As Object(,)
    
    Private aswm As Object(,)
    
    Private aswn As String
    
    ''' <summary>
    ''' ArrayList stores items as Object, so Integers and Booleans put into it are boxed and
    ''' must be cast back when read.
    ''' </summary>
    Private aswo As System.Collections.ArrayList
    
    Private aswp As Boolean
    
    Private aswq As String
    
    Private aswr As Cfps
    
    Private asws As String
    
    Private aswt As Integer
    
    Private aswu As Integer
    
    Private aswv As Integer
    
    Private asww As Integer
    
    Private aswx As Integer
    
    Private aswy As Integer
    
    Private aswz As Integer
    
    Private asxa As Integer
    
    Private asxb As Integer
    
    Private asxc As Integer
    
    Private asxd As Integer
    
    Private asxe As String
    
    Private asxf As Integer
    
    Private asxg As Boolean
    
    Private asxh As Boolean
    
    Private asxi As Boolean
    
    Private asxj As Boolean
    
    Private asxk As Boolean
    
    Private asxl As Boolean
    
    Private asxm As Boolean
    
    Private asxn As Boolean
    
    Private asxo As Boolean
    
    Private asxp As Boolean
    
    Private asxq As Boolean
    
    Private asxr As Boolean
    
    Private asxs As Boolean
    
    Private asxt As Boolean
    
    Private asxu As Boolean
    
    Private asxv As Boolean
    
    Private asxw As Boolean
    
    Private asxx As Boolean
    
    Private asxy As Boolean
    
    Private asxz As Boolean
    
    Private asya As Boolean
    
    Private asyb As Boolean
    
    Private asyc As Boolean
    
    Private asyd As Boolean
    
    Private asye As Boolean
    
    Private asyf As Boolean
    
    Private asyg As Boolean
    
    Private asyh As Boolean
    
    Private asyi As Boolean
    
    Private asyj As Boolean
    
    Private asyk As Boolean
    
    Private asyl As Boolean
    
    Private asym As Boolean
    
    Private asyn As Boolean
    
    Private asyo As Boolean
    
    Private asyp As Boolean
    
    Private asyq As Boolean
    
    Private asyr As Boolean
    
    Private drSS As System.Data.DataTable
    
    ''' <summary>
    ''' A DataColumn can sit in only one table's Columns at a time; adding it to a second table
    ''' throws ArgumentException.
    ''' </summary>
    Private drColumn As System.Data.DataColumn
    
    Private drSSRow As System.Data.DataRow
    
    Private asyv As System.Data.DataTable
    
    Private asyw As System.Data.DataTable
    
    Private asyx As System.Data.DataTable
    
    Private asyy As System.Data.DataTable
    
    ''' <summary>
    ''' Windows Forms controls may be read or changed only on the thread that created their
    ''' handle, and web method calls run on worker threads, so access from a request needs
    ''' Control.Invoke.
    ''' </summary>
    Private chk지점고정 As System.Windows.Forms.CheckBox
    
    Private chk지점허용 As System.Windows.Forms.CheckBox
    
    Private aszb As String
    
    Private aszc As String
    
    Private aszd As Boolean
    
    Private asze As Integer
    
    ''' <summary>
    ''' These TextBox fields follow the same thread rule, and their Text property returns an
    ''' empty string rather than Nothing.
    ''' </summary>
    Private aszf As System.Windows.Forms.TextBox
    
    Private aszg As System.Windows.Forms.TextBox
    
    Private aszh As System.Windows.Forms.TextBox
    
    Private aszi As String
    
    Private aszj As String
    
    Private aszk As System.Windows.Forms.TextBox
    
    Private aszl As System.Windows.Forms.TextBox
    
    Private aszm As System.Windows.Forms.TextBox
    
    Private aszn As Integer
    
    Private aszo As Cfps
    
    Private aszp As Cfps
    
    Private aszq As Dr_Web
    
    Private aszr As Boolean
    
    Private aszs As String
    
    Private aszt As String
    
    Private aszu As String
    
    Private aszv As System.Data.DataTable
    
    <System.Web.Services.WebMethod()>  _
    Public Function HelloWorld() As String
        ' The returned text is not written here; it comes from the called method for this
        ' constant argument, so changing the reply means changing what that method returns for
        ' this number.
        Return ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3690066)
    End Function
End Class
