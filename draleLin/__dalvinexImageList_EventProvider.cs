/*
 * Wraps an object that must be a COM connection point container. The constructor only casts and
 * stores it; Init later looks up the event connection point by a fixed IID and starts an empty
 * sink-helper list. Dispose runs Cleanup, then suppresses finalization.
 */
using System;
using System.Runtime.InteropServices;
using System.Collections;

namespace draleLin
{
    internal sealed partial class __dalvinexImageList_EventProvider : __dalvinexImageList_Event, IDisposable
    {
        private UCOMIConnectionPointContainer m_ConnectionPointContainer;
        private ArrayList m_aEventSinkHelpers;
        private UCOMIConnectionPoint m_ConnectionPoint;

        private void Init()
        {
            UCOMIConnectionPoint RetVal;
            Guid _CtlIID = new Guid("{396f7ace-a0dd-11d3-93ec-00c0dfe7442a}");

            this.m_ConnectionPointContainer.FindConnectionPoint(ref _CtlIID, out RetVal);
            this.m_ConnectionPoint = RetVal;
            m_aEventSinkHelpers = new ArrayList();
        }

        public __dalvinexImageList_EventProvider(object inst)
        {
            // The cast throws InvalidCastException when inst is not a connection point container.
            // The connection point and helper list stay null until Init runs.
            this.m_ConnectionPointContainer = (UCOMIConnectionPointContainer)inst;
        }

        public void Dispose()
        {
            this.Cleanup();
            GC.SuppressFinalize(this);
        }
    }
}
