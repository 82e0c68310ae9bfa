// Stand-in for the event classes that the ActiveX import of the unzip control (DUZSACTXLib) puts beside UnZipControl;
// the control's event interface is not known here, so the argument classes carry no fields and the multicaster forwards nothing.
namespace AxDUZSACTXLib
{
    using System;

    public class AxduzsactxctrlEventMulticaster : DUZSACTXLib._duzactxEvents
    {
        private UnZipControl parent;

        public AxduzsactxctrlEventMulticaster(UnZipControl parent)
        {
            this.parent = parent;
        }
    }

    public class _duzactxEvents_UnZipRenameCallbackEXEvent
    {
    }

    public class _duzactxEvents_UnZipMemToMemCallback1Event
    {
    }

    public class _duzactxEvents_UnZipMemToMemCallbackEvent
    {
    }

    public class _duzactxEvents_UnZipRenameCallbackEvent
    {
    }

    public class _duzactxEvents_UnZipMessageCallbackEvent
    {
    }

    public class _duzactxEvents_UnZipMinorStatusEvent
    {
    }

    public class _duzactxEvents_UnZipMajorStatusEvent
    {
    }

    public delegate void _duzactxEvents_UnZipRenameCallbackEXEventHandler(object sender, _duzactxEvents_UnZipRenameCallbackEXEvent e);
    public delegate void _duzactxEvents_UnZipMemToMemCallback1EventHandler(object sender, _duzactxEvents_UnZipMemToMemCallback1Event e);
    public delegate void _duzactxEvents_UnZipMemToMemCallbackEventHandler(object sender, _duzactxEvents_UnZipMemToMemCallbackEvent e);
    public delegate void _duzactxEvents_UnZipRenameCallbackEventHandler(object sender, _duzactxEvents_UnZipRenameCallbackEvent e);
    public delegate void _duzactxEvents_UnZipMessageCallbackEventHandler(object sender, _duzactxEvents_UnZipMessageCallbackEvent e);
    public delegate void _duzactxEvents_UnZipMinorStatusEventHandler(object sender, _duzactxEvents_UnZipMinorStatusEvent e);
    public delegate void _duzactxEvents_UnZipMajorStatusEventHandler(object sender, _duzactxEvents_UnZipMajorStatusEvent e);
}
