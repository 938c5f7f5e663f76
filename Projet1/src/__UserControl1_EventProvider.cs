/*
 * Lets managed code attach handlers to the MouseIn and PictureClick events of a COM object through
 * its connection point. The constructor keeps the object as a connection point container. The
 * first add looks up the connection point, and every add registers a new sink helper with Advise
 * and stores it with its cookie. A remove finds the helper holding an equal delegate, unadvises
 * it, and drops the connection point once the last helper goes. All shared state changes under a
 * lock on the instance, and Dispose unadvises whatever is left.
 */
namespace Projet1
{
    using System;
    using System.Collections;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;

    internal sealed partial class __UserControl1_EventProvider : __UserControl1_Event, IDisposable
    {
        private IConnectionPointContainer m_ConnectionPointContainer;
        private IConnectionPoint m_ConnectionPoint;
        /// <summary>
        /// Holds one sink helper per added handler, in the order added; null before the first add
        /// and again after the last remove or Dispose.
        /// </summary>
        private ArrayList m_aEventSinkHelpers;

        /// <summary>
        /// Looks up the connection point by the GUID of the __UserControl1 type and starts an empty
        /// helper list; callers run it only while no connection point is held.
        /// </summary>
        private void Init()
        {
            Guid riid = typeof(__UserControl1).GUID;
            this.m_ConnectionPointContainer.FindConnectionPoint(ref riid, out this.m_ConnectionPoint);
            this.m_aEventSinkHelpers = new ArrayList();
        }

        public void add_MouseIn(__UserControl1_MouseInEventHandler eventHandler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    // A null connection point means nothing was added yet or the last handler was
                    // removed, so the lookup runs again here.
                    this.Init();
                }
                __UserControl1_SinkHelper helper = new __UserControl1_SinkHelper();
                // Unadvise needs the cookie that Advise returns to detach this exact sink, so the
                // cookie is kept on the helper.
                this.m_ConnectionPoint.Advise(helper, out helper.m_dwCookie);
                helper.m_MouseInDelegate = eventHandler;
                this.m_aEventSinkHelpers.Add(helper);
            }
        }

        public void add_PictureClick(__UserControl1_PictureClickEventHandler eventHandler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                __UserControl1_SinkHelper helper = new __UserControl1_SinkHelper();
                this.m_ConnectionPoint.Advise(helper, out helper.m_dwCookie);
                helper.m_PictureClickDelegate = eventHandler;
                this.m_aEventSinkHelpers.Add(helper);
            }
        }

        public void Dispose()
        {
            // The private Finalize does the teardown and swallows any exception from it, so
            // Dispose itself does not throw from there.
            this.Finalize();
            GC.SuppressFinalize(this);
        }

        public void remove_MouseIn(__UserControl1_MouseInEventHandler eventHandler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    // Count is read before removal, so a count of 1 means the removed helper was
                    // the only one: the connection point is released, the list is nulled, and the
                    // next add calls Init again.
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        __UserControl1_SinkHelper helper = (__UserControl1_SinkHelper) this.m_aEventSinkHelpers[i];
                        // Only the first helper with an equal delegate is removed, so a handler
                        // added twice needs two removes; returning right after RemoveAt means the
                        // shifted indices are never read.
                        if ((helper.m_MouseInDelegate != null) && helper.m_MouseInDelegate.Equals(eventHandler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            return;
                        }
                    }
                    return;
                }
            }
        }

        public void remove_PictureClick(__UserControl1_PictureClickEventHandler eventHandler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        __UserControl1_SinkHelper helper = (__UserControl1_SinkHelper) this.m_aEventSinkHelpers[i];
                        // Same matching as remove_MouseIn; a helper whose PictureClick delegate is
                        // null is passed over.
                        if ((helper.m_PictureClickDelegate != null) && helper.m_PictureClickDelegate.Equals(eventHandler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            return;
                        }
                    }
                    return;
                }
            }
        }

        public __UserControl1_EventProvider(object RCWObject)
        {
            // For a COM object the cast queries for IConnectionPointContainer and throws
            // InvalidCastException if the object lacks it.
            this.m_ConnectionPointContainer = (IConnectionPointContainer) RCWObject;
        }
    }
}
namespace Projet1
{
    using System;
    using System.Runtime.InteropServices;

    internal sealed partial class __UserControl1_EventProvider
    {
        /// <summary>
        /// Called by Dispose: unadvises every sink still attached and releases the connection
        /// point. It does not override Object.Finalize, so the collector never runs it.
        /// </summary>
        private void Finalize()
        {
            lock (this)
            {
                try
                {
                    if (this.m_ConnectionPoint != null)
                    {
                        // Every remaining cookie is unadvised before the connection point itself
                        // is released.
                        foreach (__UserControl1_SinkHelper helper in this.m_aEventSinkHelpers)
                        {
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                        }
                        Marshal.ReleaseComObject(this.m_ConnectionPoint);
                        this.m_ConnectionPoint = null;
                        this.m_aEventSinkHelpers = null;
                    }
                }
                catch (Exception)
                {
                }
            }
        }
    }
}
