/*
 * Connects .NET event handlers to a COM connection point on the object given to the constructor.
 * Each add_ call finds the connection point through Init when none is held, then creates a
 * __UnRar_SinkHelper, advises it and stores it with its cookie in m_aEventSinkHelpers. Each
 * remove_ call unadvises the first helper holding an equal delegate. If that helper was the last
 * one, the connection point is released and both fields go back to null, so the next add_ runs
 * Init again.
 */
namespace UnRarOCX
{
    internal sealed partial class __UnRar_EventProvider : __UnRar_Event, System.IDisposable
    {
        /// <summary>
        /// Set once by the constructor. Init queries it each time the connection point has been
        /// dropped.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// Holds one entry per advised sink. It is null before the first Init and after the last
        /// removal, and both event kinds share it.
        /// </summary>
        private System.Collections.ArrayList m_aEventSinkHelpers;
        private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;

        private void Init()
        {
            System.Runtime.InteropServices.ComTypes.IConnectionPoint pCPOut = null;
            // The interface identifier passed to FindConnectionPoint to select the event
            // interface.
            System.Guid tmp_guid = new System.Guid(new byte[] {
                    0x72,
                    0x98,
                    0x69,
                    0x70,
                    0x6A,
                    0x98,
                    0xD3,
                    0x11,
                    0xBE,
                    0xAB,
                    0x00,
                    0x80,
                    0xC8,
                    0xFB,
                    0xFF,
                    0x6B
                });
            this.m_ConnectionPointContainer.FindConnectionPoint(ref tmp_guid, out pCPOut);
            this.m_ConnectionPoint = (System.Runtime.InteropServices.ComTypes.IConnectionPoint)pCPOut;
            // Init builds a new list each time, replacing the null left by the last removal.
            this.m_aEventSinkHelpers = new System.Collections.ArrayList();
        }

        public void add_RarFileChange(__UnRar_RarFileChangeEventHandler 値)
        {
            // Locking on this instance keeps additions and removals from running at the same time.
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_ConnectionPoint) == null)
                    Init();
                // Each subscription gets its own sink and its own Advise call, so adding the same
                // handler twice yields two sinks with two cookies.
                __UnRar_SinkHelper helper = new __UnRar_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(helper, out cookie);
                // The cookie is stored so that the matching remove call can Unadvise exactly this
                // sink.
                helper.m_dwCookie = cookie;
                helper.m_RarFileChangeDelegate = 値;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        public void remove_RarFileChange(__UnRar_RarFileChangeEventHandler 値)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers) != null)
                {
                    // Count is read before removal. The loop breaks right after RemoveAt, so the
                    // outdated bound is never used.
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        __UnRar_SinkHelper helper = (__UnRar_SinkHelper)this.m_aEventSinkHelpers[i];
                        // Only the first helper whose delegate compares equal is removed, so a
                        // handler added twice needs two remove calls. A handler never added leaves
                        // everything unchanged.
                        if (((helper).m_RarFileChangeDelegate != null)
                                    && (helper.m_RarFileChangeDelegate.Equals(値) == true))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            // count is the size before removal, so count <= 1 means the list is
                            // now empty. For example, with one helper, count is 1; it is removed,
                            // and the connection point is released.
                            if (count <= 1)
                            {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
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

        public void add_Progression(__UnRar_ProgressionEventHandler 値)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_ConnectionPoint) == null)
                    Init();
                __UnRar_SinkHelper helper = new __UnRar_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                // Only the progression delegate is set on this helper, and its RarFileChange
                // delegate stays null.
                helper.m_ProgressionDelegate = 値;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        public void remove_Progression(__UnRar_ProgressionEventHandler 値)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers) != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        __UnRar_SinkHelper helper = (__UnRar_SinkHelper)this.m_aEventSinkHelpers[i];
                        // This is the same search as remove_RarFileChange but matches on
                        // m_ProgressionDelegate. Sinks created for RarFileChange are therefore
                        // skipped even though they share the list.
                        if (((helper).m_ProgressionDelegate != null)
                                    && (helper.m_ProgressionDelegate.Equals(値) == true))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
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

        public __UnRar_EventProvider(object container)
        {
            // The cast throws InvalidCastException if the container lacks
            // IConnectionPointContainer. No connection point is looked up until the first add_
            // call.
            this.m_ConnectionPointContainer = (System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)(container);
        }

        public void Dispose()
        {
            // Calls Finalize through reflection as a virtual call. SuppressFinalize then stops the
            // garbage collector from finalizing this instance again.
            typeof(object).GetMethod("Finalize", System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic).Invoke(this, null);
            System.GC.SuppressFinalize(this);
        }
    }
}
