Option Explicit On

Imports System.Threading
Imports dzControl
Imports dzData
Imports dzRpt
Imports dzWeb
Imports dzFile

Imports Microsoft.Win32
Imports System.Windows.Forms

Imports VelnoLia.My.Resources

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Imports System.Drawing.Drawing2D ' 스무딩 
Imports FarPoint.Win
Imports System.Net.Json

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class fmDalteVelMain
    Inherits VelnoLia.ucMain
#Region " Windows Form Designer generated code "


    Friend WithEvents lb지점명 As System.Windows.Forms.Label
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' DebuggerNonUserCode makes the debugger step over this method when Just My Code is
    ''' enabled, so breakpoints set elsewhere are not interrupted by disposal.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only when Dispose is called explicitly, for example when the form
        ' is closed. It is False when called from a finalizer. Managed components are disposed
        ' only on the explicit path, because during finalization they may already have been
        ' finalized.
        If disposing Then
            ' The Nothing check covers the case where the component container was never
            ' created, so disposing an uninitialised form does not throw.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call sits outside the If block, so base-class cleanup runs on both the
        ' explicit and the finalizer path, after this form's components have been released.
        MyBase.Dispose(disposing)
    End Sub

#End Region

    Private mPanme As clsPanme
    ''' <summary>
    ''' Boolean fields start as False and Integer fields start as 0 until they are assigned, so
    ''' code that reads them before the first assignment sees those defaults.
    ''' </summary>
    Private mFlag1 As Boolean
    Private mValue1 As Integer
    Private mFlag2 As Boolean
    Private mValue2 As Integer
    ''' <summary>
    ''' SerialPort implements IDisposable, and an open Windows COM port is held exclusively.
    ''' While one of these ports is open, another process or a second instance of this form
    ''' cannot open the same port until it is closed.
    ''' </summary>
    Private mSerialPort1 As System.IO.Ports.SerialPort
    Private mSerialPort2 As System.IO.Ports.SerialPort
    ''' <summary>
    ''' DataTable supports concurrent reads, but writes must be synchronized. If these tables
    ''' are filled or changed from a thread other than the UI thread, access to them has to be
    ''' serialized. Any grid bound to them must also be updated on the UI thread.
    ''' </summary>
    Private mTable1 As System.Data.DataTable
    Private mTable2 As System.Data.DataTable
    Private mItemButton As clsItemButton
    ''' <summary>
    ''' These are 32-bit signed integers. Under Visual Basic's default checked arithmetic, a
    ''' result beyond the range throws OverflowException instead of wrapping: for example,
    ''' 2147483647 + 1 throws. Widening to Long is needed if a counter or amount held here can
    ''' grow past that.
    ''' </summary>
    Private mValue3 As Integer
    Private mValue4 As Integer
    Private mValue5 As Integer
    Private mValue6 As Integer
    Private mValue7 As Integer
    Private mValue8 As Integer
    Private mValue9 As Integer
    Private mValue10 As Integer
    Private mValue11 As Integer
    ''' <summary>
    ''' Like the other Boolean flags, mFlag3 reads False until it is set. Any check on it before
    ''' the first assignment takes the False branch.
    ''' </summary>
    Private mFlag3 As Boolean
    ''' <summary>
    ''' mValue12 follows the same Integer rules as the fields above: it starts at 0, and its
    ''' arithmetic is overflow-checked.
    ''' </summary>
    Private mValue12 As Integer

End Class
