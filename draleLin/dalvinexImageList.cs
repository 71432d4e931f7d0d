using System;
using System.Runtime.InteropServices;

namespace draleLin
{
    /// <summary>
    /// The coclass interface of the image list: its default interface and its (empty) events.
    /// </summary>
    [ComImport]
    [Guid("396F7AC8-A0DD-11D3-93EC-00C0DFE7442A")]
    [CoClass(typeof(dalvinexImageListClass))]
    public interface dalvinexImageList : _dalvinexImageList, __dalvinexImageList_Event
    {
    }

    /// <summary>
    /// The component's outgoing interface; it declares no events.
    /// </summary>
    [ComImport]
    [Guid("396F7ACE-A0DD-11D3-93EC-00C0DFE7442A")]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [TypeLibType((short) 0x1090)]
    public interface __dalvinexImageList
    {
    }

    [ComEventInterface(typeof(__dalvinexImageList), typeof(__dalvinexImageList_EventProvider))]
    [TypeLibType((short) 0x10)]
    [ComVisible(false)]
    public interface __dalvinexImageList_Event
    {
    }

    internal sealed partial class __dalvinexImageList_EventProvider
    {
        /// <summary>
        /// The finalizer runs the cleanup for a provider that was never disposed.
        /// </summary>
        ~__dalvinexImageList_EventProvider()
        {
            this.Cleanup();
        }

        /// <summary>
        /// Dispose's and the finalizer's cleanup: unadvises every sink helper still listed and
        /// releases the connection point.
        /// </summary>
        private void Cleanup()
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    return;
                }
                foreach (__dalvinexImageList_SinkHelper eventSinkHelper in this.m_aEventSinkHelpers)
                {
                    this.m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
                }
                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                this.m_ConnectionPoint = null;
                this.m_aEventSinkHelpers = null;
            }
        }
    }
}
