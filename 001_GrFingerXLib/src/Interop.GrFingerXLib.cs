/*
 * Bridges COM connection-point events to .NET delegates. The event provider holds the control's
 * IConnectionPointContainer, and on the first subscription Init looks up the connection point for
 * the events interface and creates the list of sinks. Every add_ method creates a new sink helper
 * carrying one delegate, advises it on the connection point and keeps its cookie. Every remove_
 * method finds the first sink whose delegate of that kind equals the handler, unadvises it by
 * cookie, and releases the connection point once the list it removed from held a single entry. All
 * add_ and remove_ calls are serialized by a lock on the provider.
 */
using System;
using System.Runtime.InteropServices;
using stdole;
namespace GrFingerXLib
{
    /// <summary>
    /// Receives calls from the COM object. Each instance carries only the one delegate its add_
    /// method set, so its other event methods find null and do nothing.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class _IGrFingerXCtrlEvents_SinkHelper : _IGrFingerXCtrlEvents
    {
        /// <summary>
        /// Cookie returned by Advise for this sink; the remove_ methods pass it to Unadvise, so it
        /// must stay exactly as assigned.
        /// </summary>
        public int m_dwCookie;
        public _IGrFingerXCtrlEvents_SensorPlugEventHandler m_SensorPlugDelegate;

        /// <summary>
        /// The null check matters because every sink is advised on the whole events interface and
        /// receives all five events, not just the one it was created for.
        /// </summary>
        public void SensorPlug(string a)
        {
            if (this.m_SensorPlugDelegate != null)
            {
                this.m_SensorPlugDelegate(a);
            }
        }

        public _IGrFingerXCtrlEvents_SensorUnplugEventHandler m_SensorUnplugDelegate;

        public void SensorUnplug(string a)
        {
            if (this.m_SensorUnplugDelegate != null)
            {
                this.m_SensorUnplugDelegate(a);
            }
        }

        public _IGrFingerXCtrlEvents_FingerUpEventHandler m_FingerUpDelegate;

        public void FingerUp(string a)
        {
            if (this.m_FingerUpDelegate != null)
            {
                this.m_FingerUpDelegate(a);
            }
        }

        public _IGrFingerXCtrlEvents_FingerDownEventHandler m_FingerDownDelegate;

        public void FingerDown(string a)
        {
            if (this.m_FingerDownDelegate != null)
            {
                this.m_FingerDownDelegate(a);
            }
        }

        public _IGrFingerXCtrlEvents_ImageAcquiredEventHandler m_ImageAcquiredDelegate;

        /// <summary>
        /// d is passed straight through by ref, so a handler's assignment to it is visible to
        /// whoever invoked ImageAcquired.
        /// </summary>
        public void ImageAcquired(string a, int b, int c, ref object d, int e)
        {
            if (this.m_ImageAcquiredDelegate != null)
            {
                this.m_ImageAcquiredDelegate(a, b, c, ref d, e);
            }
        }

        /// <summary>
        /// Internal, so only this assembly creates sinks. Cookie and delegates start empty until
        /// the provider's add_ method fills them after Advise.
        /// </summary>
        internal _IGrFingerXCtrlEvents_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_SensorPlugDelegate = null;
            this.m_SensorUnplugDelegate = null;
            this.m_FingerUpDelegate = null;
            this.m_FingerDownDelegate = null;
            this.m_ImageAcquiredDelegate = null;
            return;
        }
    }
    internal sealed partial class _IGrFingerXCtrlEvents_EventProvider : _IGrFingerXCtrlEvents_Event, IDisposable
    {
        /// <summary>
        /// Advised sinks in subscription order. It is null before the first subscription and again
        /// after the last removal, and whenever it is non-null Init has also set m_ConnectionPoint,
        /// which the remove_ methods rely on.
        /// </summary>
        private System.Collections.ArrayList m_aEventSinkHelpers;

        /// <summary>
        /// Adding the same handler twice creates two sinks and two advises, and each
        /// remove_ImageAcquired call drops only one of them.
        /// </summary>
        public void add_ImageAcquired(_IGrFingerXCtrlEvents_ImageAcquiredEventHandler handler)
        {
            // Monitor.Enter with a finally exit keeps the lock from leaking if Init or Advise
            // throws.
            System.Threading.Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                // A fresh sink per handler gives every subscription its own cookie, so one handler
                // can be unadvised without disturbing the others.
                var val = new _IGrFingerXCtrlEvents_SinkHelper();
                int cookie = 0;
                // Advise runs before the delegate is stored; an event arriving in between hits the
                // null check, and if Advise throws the sink is never added to the list.
                this.m_ConnectionPoint.Advise(val, out cookie);
                val.m_dwCookie = cookie;
                val.m_ImageAcquiredDelegate = handler;
                this.m_aEventSinkHelpers.Add(val);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removing a handler that was never added, or removing when no sink exists, leaves
        /// everything unchanged.
        /// </summary>
        public void remove_ImageAcquired(_IGrFingerXCtrlEvents_ImageAcquiredEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    // The count is taken before removal. The loop breaks right after RemoveAt, so
                    // the shifted indices are never visited with the stale bound.
                    int aEventSinkHelperCount = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < aEventSinkHelperCount; i++)
                    {
                        var helper = (_IGrFingerXCtrlEvents_SinkHelper)this.m_aEventSinkHelpers[i];
                        // Delegate.Equals compares target and method, so a separately created
                        // delegate for the same method on the same object still matches.
                        if (helper.m_ImageAcquiredDelegate != null &&
                            ((System.Delegate)helper.m_ImageAcquiredDelegate).Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            // With one sink, the count is 1, so after removing it the connection
                            // point is released and both fields are nulled, and the next add_ runs
                            // Init again. With three sinks, the count is 3 and nothing is
                            // released.
                            if (aEventSinkHelperCount <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Same flow as add_ImageAcquired, but the sink carries m_FingerDownDelegate.
        /// </summary>
        public void add_FingerDown(_IGrFingerXCtrlEvents_FingerDownEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                var val = new _IGrFingerXCtrlEvents_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(val, out cookie);
                val.m_dwCookie = cookie;
                val.m_FingerDownDelegate = handler;
                this.m_aEventSinkHelpers.Add(val);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Same search and release as remove_ImageAcquired, matching on m_FingerDownDelegate.
        /// </summary>
        public void remove_FingerDown(_IGrFingerXCtrlEvents_FingerDownEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int aEventSinkHelperCount = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < aEventSinkHelperCount; i++)
                    {
                        var helper = (_IGrFingerXCtrlEvents_SinkHelper)this.m_aEventSinkHelpers[i];
                        if (helper.m_FingerDownDelegate != null &&
                            ((System.Delegate)helper.m_FingerDownDelegate).Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (aEventSinkHelperCount <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Same flow as add_ImageAcquired, but the sink carries m_FingerUpDelegate.
        /// </summary>
        public void add_FingerUp(_IGrFingerXCtrlEvents_FingerUpEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                var val = new _IGrFingerXCtrlEvents_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(val, out cookie);
                val.m_dwCookie = cookie;
                val.m_FingerUpDelegate = handler;
                this.m_aEventSinkHelpers.Add(val);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Same search and release as remove_ImageAcquired, matching on m_FingerUpDelegate.
        /// </summary>
        public void remove_FingerUp(_IGrFingerXCtrlEvents_FingerUpEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int aEventSinkHelperCount = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < aEventSinkHelperCount; i++)
                    {
                        var helper = (_IGrFingerXCtrlEvents_SinkHelper)this.m_aEventSinkHelpers[i];
                        if (helper.m_FingerUpDelegate != null &&
                            ((System.Delegate)helper.m_FingerUpDelegate).Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (aEventSinkHelperCount <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Same flow as add_ImageAcquired, but the sink carries m_SensorUnplugDelegate.
        /// </summary>
        public void add_SensorUnplug(_IGrFingerXCtrlEvents_SensorUnplugEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                var val = new _IGrFingerXCtrlEvents_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(val, out cookie);
                val.m_dwCookie = cookie;
                val.m_SensorUnplugDelegate = handler;
                this.m_aEventSinkHelpers.Add(val);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Same search and release as remove_ImageAcquired, matching on m_SensorUnplugDelegate.
        /// </summary>
        public void remove_SensorUnplug(_IGrFingerXCtrlEvents_SensorUnplugEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int aEventSinkHelperCount = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < aEventSinkHelperCount; i++)
                    {
                        var helper = (_IGrFingerXCtrlEvents_SinkHelper)this.m_aEventSinkHelpers[i];
                        if (helper.m_SensorUnplugDelegate != null &&
                            ((System.Delegate)helper.m_SensorUnplugDelegate).Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (aEventSinkHelperCount <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Same flow as add_ImageAcquired, but the sink carries m_SensorPlugDelegate.
        /// </summary>
        public void add_SensorPlug(_IGrFingerXCtrlEvents_SensorPlugEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                var val = new _IGrFingerXCtrlEvents_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(val, out cookie);
                val.m_dwCookie = cookie;
                val.m_SensorPlugDelegate = handler;
                this.m_aEventSinkHelpers.Add(val);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Same search and release as remove_ImageAcquired, matching on m_SensorPlugDelegate.
        /// </summary>
        public void remove_SensorPlug(_IGrFingerXCtrlEvents_SensorPlugEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int aEventSinkHelperCount = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < aEventSinkHelperCount; i++)
                    {
                        var helper = (_IGrFingerXCtrlEvents_SinkHelper)this.m_aEventSinkHelpers[i];
                        if (helper.m_SensorPlugDelegate != null &&
                            ((System.Delegate)helper.m_SensorPlugDelegate).Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (aEventSinkHelperCount <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// The container is set once by the constructor and kept for every later Init. The
        /// connection point is reset to null whenever the last sink goes.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
        private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;

        /// <summary>
        /// Looks up the connection point for the interface id built from the 16-byte array and
        /// creates an empty sink list. Both fields are set together here, which is the pairing the
        /// remove_ methods depend on.
        /// </summary>
        private void Init()
        {
            System.Runtime.InteropServices.ComTypes.IConnectionPoint val = null;
            var guid = new System.Guid(new byte[16]
            {
                129,
                225,
                126,
                141,
                192,
                116,
                140,
                73,
                135,
                21,
                219,
                205,
                117,
                188,
                224,
                26
            });
            // FindConnectionPoint takes the id by ref, as the IConnectionPointContainer signature
            // requires, and returns the point through the out parameter.
            this.m_ConnectionPointContainer.FindConnectionPoint(ref guid, out val);
            this.m_ConnectionPoint = (System.Runtime.InteropServices.ComTypes.IConnectionPoint)val;
            this.m_aEventSinkHelpers = new System.Collections.ArrayList();
            return;
        }

        /// <summary>
        /// pUnkCP must implement IConnectionPointContainer, or the cast throws
        /// InvalidCastException. Nothing is connected until the first add_ call.
        /// </summary>
        public _IGrFingerXCtrlEvents_EventProvider(object pUnkCP)
        {
            this.m_ConnectionPointContainer = (System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)pUnkCP;
            return;
        }

        /// <summary>
        /// Calls Finalize, then GC.SuppressFinalize removes this object from the finalization queue
        /// so the garbage collector does not finalize it again.
        /// </summary>
        public void Dispose()
        {
            Finalize();
            System.GC.SuppressFinalize(this);
            return;
        }
    }
}
