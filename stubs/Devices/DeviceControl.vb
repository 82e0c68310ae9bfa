' Stand-in for the ActiveX host part of the device controls (AxHost): a plain WinForms control that form designers can place, with no device behind it.
Imports System.ComponentModel
Imports System.Windows.Forms

Namespace OutsideDevices

    Public MustInherit Class DeviceControl
        Inherits Control
        Implements ISupportInitialize

        ''' <summary>The saved ActiveX state the designer hands over; kept, not read.</summary>
        Public Property OcxState As AxHost.State

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

    End Class

End Namespace
