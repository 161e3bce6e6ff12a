/*
 * Connects .NET handlers to the events of a COM burner component through COM connection points.
 * __cBurner_EventProvider holds the component's IConnectionPointContainer. The first add_ call
 * looks up the connection point for the __cBurner event interface. Each add_ call then creates a
 * new __cBurner_SinkHelper, advises it on that point, stores the returned cookie in the helper and
 * keeps the helper in a list. When the component raises an event it calls the advised sinks, and
 * each helper forwards the call only if it holds a handler for that event. Every add_ and remove_
 * method locks the provider instance, and removing the last listed helper releases the connection
 * point so that a later add_ starts over.
 */
using System;
using System.Runtime.InteropServices;

namespace Burner_ActiveX
{
    /// <summary>
    /// Receives calls on the __cBurner event interface from the component. FHidden hides the class
    /// in type library listings, and ClassInterfaceType.None means COM sees only the interfaces it
    /// implements, with no generated class interface. Each add_ method of __cBurner_EventProvider
    /// sets exactly one delegate field on a fresh helper. The other fields stay null, so that
    /// helper's methods for other events return without doing anything.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class __cBurner_SinkHelper : __cBurner
    {
        /// <summary>
        /// There is one delegate field per event, and a null field means this helper ignores that
        /// event. The provider sets these fields directly after Advise and reads them in its
        /// remove_ methods to find the helper to disconnect.
        /// </summary>
        public __cBurner_BurnerErrorEventHandler
            m_BurnerErrorDelegate;
        public __cBurner_BurnerDoneBurnEventHandler
            m_BurnerDoneBurnDelegate;
        public __cBurner_BurnerCanceledEventHandler
            m_BurnerCanceledDelegate;
        public __cBurner_BurnerEndEventHandler
            m_BurnerEndDelegate;
        public __cBurner_BurnerCheckingEventHandler
            m_BurnerCheckingDelegate;
        public __cBurner_BurnerWritingEventHandler
            m_BurnerWritingDelegate;
        public __cBurner_BurnerFinalizationEventHandler
            m_BurnerFinalizationDelegate;
        public __cBurner_BurnerInitializingEventHandler
            m_BurnerInitializingDelegate;
        public __cBurner_BurnerCompletedEventHandler
            m_BurnerCompletedDelegate;
        public __cBurner_BurnerStartBurningEventHandler
            m_BurnerStartBurningDelegate;
        public __cBurner_FileSystemInfoEventHandler
            m_FileSystemInfoDelegate;
        public __cBurner_FileSystemAddTreeEventHandler
            m_FileSystemAddTreeDelegate;
        public __cBurner_FileSystemAddFileEventHandler
            m_FileSystemAddFileDelegate;
        public __cBurner_FileSystemAddImageEventHandler
            m_FileSystemAddImageDelegate;
        /// <summary>
        /// Holds the cookie that IConnectionPoint.Advise returned for this helper. Unadvise needs
        /// it to end exactly this connection. It stays 0 until the add_ method stores the value.
        /// </summary>
        public Int32
            m_dwCookie;

        
        /// <summary>
        /// sErrDescription is passed by reference, so a handler may replace the message and the new
        /// value goes back to the component. With no handler attached, the message comes back
        /// unchanged.
        /// </summary>
        public void BurnerError(System.String lErrReturn, ref System.String sErrDescription)
        {
            // The null check matters because invoking a null delegate throws
            // NullReferenceException, which COM interop would hand back to the component as a
            // failing HRESULT.
            if (this.m_BurnerErrorDelegate != null)
            {
                this.m_BurnerErrorDelegate(lErrReturn, ref sErrDescription);
            }
            else
            {
                return;
            }
        }
        /// <summary>
        /// Events without arguments all follow one shape: call the handler if this helper has one,
        /// otherwise return. An exception thrown by the handler propagates back into the
        /// component's call.
        /// </summary>
        public void BurnerDoneBurn()
        {
            if (this.m_BurnerDoneBurnDelegate != null)
            {
                this.m_BurnerDoneBurnDelegate();
            }
            else
            {
                return;
            }
        }
        /// <summary>
        /// Reached on every helper advised on the point, so in a provider with several handlers,
        /// only the helper holding m_BurnerCanceledDelegate does anything here.
        /// </summary>
        public void BurnerCanceled()
        {
            if (this.m_BurnerCanceledDelegate != null)
            {
                this.m_BurnerCanceledDelegate();
            }
            else
            {
                return;
            }
        }
        /// <summary>
        /// Same forwarding rule. The call runs on whatever thread the component uses to raise the
        /// event, since nothing here switches threads.
        /// </summary>
        public void BurnerEnd()
        {
            if (this.m_BurnerEndDelegate != null)
            {
                this.m_BurnerEndDelegate();
            }
            else
            {
                return;
            }
        }
        /// <summary>
        /// Forwards only when this helper was created by add_BurnerChecking. Helpers created for
        /// other events fall through to return.
        /// </summary>
        public void BurnerChecking()
        {
            if (this.m_BurnerCheckingDelegate != null)
            {
                this.m_BurnerCheckingDelegate();
            }
            else
            {
                return;
            }
        }
        /// <summary>
        /// lPercent is passed through unchanged; its range is set by the component.
        /// </summary>
        public void BurnerWriting(Int32 lPercent)
        {
            if (this.m_BurnerWritingDelegate != null)
            {
                this.m_BurnerWritingDelegate(lPercent);
            }
            else
            {
                return;
            }
        }
        /// <summary>
        /// Same shape as BurnerDoneBurn, for m_BurnerFinalizationDelegate.
        /// </summary>
        public void BurnerFinalization()
        {
            if (this.m_BurnerFinalizationDelegate != null)
            {
                this.m_BurnerFinalizationDelegate();
            }
            else
            {
                return;
            }
        }
        /// <summary>
        /// Same shape, for m_BurnerInitializingDelegate. Other helpers on the same point return at
        /// once.
        /// </summary>
        public void BurnerInitializing()
        {
            if (this.m_BurnerInitializingDelegate != null)
            {
                this.m_BurnerInitializingDelegate();
            }
            else
            {
                return;
            }
        }
        /// <summary>
        /// Same shape, for m_BurnerCompletedDelegate.
        /// </summary>
        public void BurnerCompleted()
        {
            if (this.m_BurnerCompletedDelegate != null)
            {
                this.m_BurnerCompletedDelegate();
            }
            else
            {
                return;
            }
        }
        /// <summary>
        /// Same shape, for m_BurnerStartBurningDelegate.
        /// </summary>
        public void BurnerStartBurning()
        {
            if (this.m_BurnerStartBurningDelegate != null)
            {
                this.m_BurnerStartBurningDelegate();
            }
            else
            {
                return;
            }
        }
        /// <summary>
        /// Both counts pass straight to the handler. Zero or negative values are not checked or
        /// adjusted here.
        /// </summary>
        public void FileSystemInfo(Int32 lFilesToBurn, Int32 lDirsToBurn)
        {
            if (this.m_FileSystemInfoDelegate != null)
            {
                this.m_FileSystemInfoDelegate(lFilesToBurn, lDirsToBurn);
            }
            else
            {
                return;
            }
        }
        /// <summary>
        /// The string is passed on unchanged, and null or empty values are not filtered.
        /// </summary>
        public void FileSystemAddTree(System.String sTree)
        {
            if (this.m_FileSystemAddTreeDelegate != null)
            {
                this.m_FileSystemAddTreeDelegate(sTree);
            }
            else
            {
                return;
            }
        }
        /// <summary>
        /// Same pass-through as FileSystemAddTree, for m_FileSystemAddFileDelegate.
        /// </summary>
        public void FileSystemAddFile(System.String sFile)
        {
            if (this.m_FileSystemAddFileDelegate != null)
            {
                this.m_FileSystemAddFileDelegate(sFile);
            }
            else
            {
                return;
            }
        }
        /// <summary>
        /// Same pass-through, for m_FileSystemAddImageDelegate. With no handler the string is
        /// simply dropped.
        /// </summary>
        public void FileSystemAddImage(System.String sImage)
        {
            if (this.m_FileSystemAddImageDelegate != null)
            {
                this.m_FileSystemAddImageDelegate(sImage);
            }
            else
            {
                return;
            }
        }
        
        /// <summary>
        /// A new helper starts with no handler and cookie 0. The add_ method stores the cookie
        /// after Advise and then sets one delegate field. The constructor is internal, so helpers
        /// are only created inside this assembly.
        /// </summary>
        internal __cBurner_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_BurnerErrorDelegate = null;
            this.m_BurnerDoneBurnDelegate = null;
            this.m_BurnerCanceledDelegate = null;
            this.m_BurnerEndDelegate = null;
            this.m_BurnerCheckingDelegate = null;
            this.m_BurnerWritingDelegate = null;
            this.m_BurnerFinalizationDelegate = null;
            this.m_BurnerInitializingDelegate = null;
            this.m_BurnerCompletedDelegate = null;
            this.m_BurnerStartBurningDelegate = null;
            this.m_FileSystemInfoDelegate = null;
            this.m_FileSystemAddTreeDelegate = null;
            this.m_FileSystemAddFileDelegate = null;
            this.m_FileSystemAddImageDelegate = null;
        }
    }
    /// <summary>
    /// The Guid attribute gives this enum a fixed identity when it is exposed to COM. Each member
    /// is numbered explicitly from 0 to 4, so the integer values stay the same if the members are
    /// reordered.
    /// </summary>
    [Guid("588B65D8-C1E8-4A86-9876-80FED2A0FAC7")]
    public enum EncodePriorities
    {
        EP_High = 0,
        EP_AboveNormal = 1,
        EP_Normal = 2,
        EP_BelowNormal = 3,
        EP_Idle = 4,
    }
    /// <summary>
    /// Also carries a fixed COM Guid. The members are explicitly 0 to 3, and those integers are
    /// what cross the COM boundary, not the names.
    /// </summary>
    [Guid("F2CC70BD-E569-4D40-A342-689CB325E22E")]
    public enum E_SendModes
    {
        SEND_NOTHING = 0,
        SEND_ENCODEVIDEO = 1,
        SEND_ENCODEAUDIO = 2,
        SEND_MULTIPLEX = 3,
    }
    internal sealed partial class __cBurner_EventProvider : __cBurner_Event, System.IDisposable
    {
        /// <summary>
        /// Set once by the constructor and kept for the provider's whole life. Init asks it for the
        /// connection point each time the previous point was released.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// Holds one entry per successful add_ call, in call order, of type __cBurner_SinkHelper.
        /// It is null before the first add_ and again after the last listed helper is removed.
        /// </summary>
        private System.Collections.ArrayList m_aEventSinkHelpers;
        /// <summary>
        /// A null value means not connected. The add_ methods use that to decide whether to call
        /// Init, and the remove_ methods set it back to null when the last listed helper goes.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;

        /// <summary>
        /// Called only from add_ methods, under the lock, when m_ConnectionPoint is null. If
        /// FindConnectionPoint throws, neither field changes and the caller's finally block still
        /// releases the lock.
        /// </summary>
        private void Init()
        {
            System.Runtime.InteropServices.ComTypes.IConnectionPoint pCPOut = null;
            // The GUID of __cBurner, the event interface the sink helpers implement. It must match
            // the component's type library, or the lookup below fails.
            System.Guid g = typeof(__cBurner).GUID;
            // FindConnectionPoint returns the point for the interface GUID in g. Because the
            // ComTypes declaration does not preserve signatures, a COM failure code arrives here
            // as an exception, not as a return value.
            m_ConnectionPointContainer.FindConnectionPoint(ref g, out pCPOut);
            m_ConnectionPoint = pCPOut;
            // Creates a fresh list each time Init runs, paired with the freshly found connection
            // point.
            m_aEventSinkHelpers = new System.Collections.ArrayList();
        }

        /// <summary>
        /// Each handler gets its own helper and its own COM connection, so adding three handlers
        /// makes three Advise calls and the component calls three sinks for each event. Adding the
        /// same handler twice creates two helpers, and each one needs its own remove_ call.
        /// </summary>
        public void add_BurnerError(__cBurner_BurnerErrorEventHandler h)
        {
            // Locks on the provider instance itself, so all add_ and remove_ methods run one at a
            // time. Monitor.Exit in finally releases the lock even when Init or Advise throws.
            System.Threading.Monitor.Enter(this);
            try
            {
                // Connection setup is lazy: the connection point is looked up on the first add_
                // call and again on the first add_ after the last listed helper was removed.
                if (m_ConnectionPoint == null) Init();
                __cBurner_SinkHelper helper = new __cBurner_SinkHelper();
                int cookie = 0;
                // Advise hands the helper to the component as a sink and returns the cookie that
                // identifies this connection.
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_BurnerErrorDelegate = h;
                // The helper is listed only after Advise succeeds, so a failed Advise leaves no
                // list entry. Example: an empty provider with one BurnerError handler added ends
                // with a one-entry list and an open connection point.
                m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        /// <summary>
        /// Matches by delegate equality, which compares the target object and method, so a new
        /// delegate for the same method on the same object removes the handler. Only the first
        /// matching helper is removed. Nothing happens when no helper matches or when h is null.
        /// </summary>
        public void remove_BurnerError(__cBurner_BurnerErrorEventHandler h)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                // The list is null when nothing was added or when everything was removed, and then
                // removal does nothing.
                if (m_aEventSinkHelpers != null)
                {
                    // count_ is read before RemoveAt shrinks the list. The loop breaks right after
                    // the removal, so the old count is never used to index the shorter list.
                    int count_ = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count_; ++i)
                    {
                        __cBurner_SinkHelper s = (__cBurner_SinkHelper)m_aEventSinkHelpers[i];
                        // Checking for null first skips helpers that serve other events, whose
                        // field for this event is null.
                        if (s.m_BurnerErrorDelegate != null && s.m_BurnerErrorDelegate.Equals(h))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            // Unadvise with the stored cookie ends only this helper's connection.
                            // Helpers for other handlers stay connected and keep receiving events.
                            m_ConnectionPoint.Unadvise(s.m_dwCookie);
                            // count_ == 1 means this helper was the only listed one, whatever
                            // event the others served. When other helpers remain, the connection
                            // point stays open.
                            if (count_ == 1)
                            {
                                // This releases the runtime callable wrapper of a COM connection
                                // point. m_ConnectionPoint must not be used afterwards, which is
                                // why it is nulled next.
                                ReleaseComConnectionPoint();
                                m_ConnectionPoint = null;
                                // Nulling the list together with the point makes the next add_
                                // call run Init again and start from a fresh list.
                                m_aEventSinkHelpers = null;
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
        /// Same steps as add_BurnerError, but h goes into m_BurnerDoneBurnDelegate, so this helper
        /// forwards only BurnerDoneBurn calls.
        /// </summary>
        public void add_BurnerDoneBurn(__cBurner_BurnerDoneBurnEventHandler h)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null) Init();
                __cBurner_SinkHelper helper = new __cBurner_SinkHelper();
                int cookie = 0;
                // The returned cookie is copied into the helper so that remove_BurnerDoneBurn can
                // later pass it to Unadvise.
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_BurnerDoneBurnDelegate = h;
                m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        /// <summary>
        /// Same search as remove_BurnerError, over m_BurnerDoneBurnDelegate. Helpers holding
        /// handlers for other events never match.
        /// </summary>
        public void remove_BurnerDoneBurn(__cBurner_BurnerDoneBurnEventHandler h)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    int count_ = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count_; ++i)
                    {
                        __cBurner_SinkHelper s = (__cBurner_SinkHelper)m_aEventSinkHelpers[i];
                        if (s.m_BurnerDoneBurnDelegate != null && s.m_BurnerDoneBurnDelegate.Equals(h))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(s.m_dwCookie);
                            if (count_ == 1)
                            {
                                // Reached only when the removed helper was the sole entry, so no
                                // other handler loses its connection.
                                ReleaseComConnectionPoint();
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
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
        /// Same steps as add_BurnerError, storing h in m_BurnerCanceledDelegate.
        /// </summary>
        public void add_BurnerCanceled(__cBurner_BurnerCanceledEventHandler h)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null) Init();
                __cBurner_SinkHelper helper = new __cBurner_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_BurnerCanceledDelegate = h;
                m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        /// <summary>
        /// Same search and release rule as remove_BurnerError, over m_BurnerCanceledDelegate.
        /// </summary>
        public void remove_BurnerCanceled(__cBurner_BurnerCanceledEventHandler h)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    int count_ = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count_; ++i)
                    {
                        __cBurner_SinkHelper s = (__cBurner_SinkHelper)m_aEventSinkHelpers[i];
                        if (s.m_BurnerCanceledDelegate != null && s.m_BurnerCanceledDelegate.Equals(h))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(s.m_dwCookie);
                            if (count_ == 1)
                            {
                                ReleaseComConnectionPoint();
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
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
        /// Same steps as add_BurnerError, storing h in m_BurnerEndDelegate.
        /// </summary>
        public void add_BurnerEnd(__cBurner_BurnerEndEventHandler h)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null) Init();
                __cBurner_SinkHelper helper = new __cBurner_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_BurnerEndDelegate = h;
                m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        /// <summary>
        /// Same search as remove_BurnerError, over m_BurnerEndDelegate. Example: with helpers [A
        /// for BurnerError, B for BurnerEnd], removing B's handler sees count_ 2, finds B at i 1,
        /// removes and unadvises it, keeps the connection point because count_ is not 1, and A
        /// keeps receiving BurnerError.
        /// </summary>
        public void remove_BurnerEnd(__cBurner_BurnerEndEventHandler h)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    int count_ = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count_; ++i)
                    {
                        __cBurner_SinkHelper s = (__cBurner_SinkHelper)m_aEventSinkHelpers[i];
                        if (s.m_BurnerEndDelegate != null && s.m_BurnerEndDelegate.Equals(h))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            // The cookie identifies this helper's connection alone. Two helpers
                            // holding equal delegates have different cookies, and only the first
                            // one found is unadvised.
                            m_ConnectionPoint.Unadvise(s.m_dwCookie);
                            if (count_ == 1)
                            {
                                ReleaseComConnectionPoint();
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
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
        /// Same steps as add_BurnerError, storing h in m_BurnerCheckingDelegate.
        /// </summary>
        public void add_BurnerChecking(__cBurner_BurnerCheckingEventHandler h)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null) Init();
                __cBurner_SinkHelper helper = new __cBurner_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_BurnerCheckingDelegate = h;
                m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        /// <summary>
        /// Same search and release rule as remove_BurnerError, over m_BurnerCheckingDelegate.
        /// </summary>
        public void remove_BurnerChecking(__cBurner_BurnerCheckingEventHandler h)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    int count_ = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count_; ++i)
                    {
                        __cBurner_SinkHelper s = (__cBurner_SinkHelper)m_aEventSinkHelpers[i];
                        if (s.m_BurnerCheckingDelegate != null && s.m_BurnerCheckingDelegate.Equals(h))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(s.m_dwCookie);
                            if (count_ == 1)
                            {
                                ReleaseComConnectionPoint();
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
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
        /// Same pattern as add_BurnerError; the handler receives the lPercent of BurnerWriting.
        /// </summary>
        public void add_BurnerWriting(__cBurner_BurnerWritingEventHandler h)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null) Init();
                __cBurner_SinkHelper helper = new __cBurner_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_BurnerWritingDelegate = h;
                m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        /// <summary>
        /// Same search as remove_BurnerError, over m_BurnerWritingDelegate. After removal this
        /// handler no longer receives progress values.
        /// </summary>
        public void remove_BurnerWriting(__cBurner_BurnerWritingEventHandler h)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    int count_ = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count_; ++i)
                    {
                        __cBurner_SinkHelper s = (__cBurner_SinkHelper)m_aEventSinkHelpers[i];
                        if (s.m_BurnerWritingDelegate != null && s.m_BurnerWritingDelegate.Equals(h))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(s.m_dwCookie);
                            if (count_ == 1)
                            {
                                ReleaseComConnectionPoint();
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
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
        /// Same steps as add_BurnerError, storing h in m_BurnerFinalizationDelegate.
        /// </summary>
        public void add_BurnerFinalization(__cBurner_BurnerFinalizationEventHandler h)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null) Init();
                __cBurner_SinkHelper helper = new __cBurner_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_BurnerFinalizationDelegate = h;
                m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        /// <summary>
        /// Same search and release rule as remove_BurnerError, over m_BurnerFinalizationDelegate.
        /// </summary>
        public void remove_BurnerFinalization(__cBurner_BurnerFinalizationEventHandler h)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    int count_ = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count_; ++i)
                    {
                        __cBurner_SinkHelper s = (__cBurner_SinkHelper)m_aEventSinkHelpers[i];
                        if (s.m_BurnerFinalizationDelegate != null && s.m_BurnerFinalizationDelegate.Equals(h))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(s.m_dwCookie);
                            if (count_ == 1)
                            {
                                ReleaseComConnectionPoint();
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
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
        /// Same steps as add_BurnerError, storing h in m_BurnerInitializingDelegate.
        /// </summary>
        public void add_BurnerInitializing(__cBurner_BurnerInitializingEventHandler h)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null) Init();
                __cBurner_SinkHelper helper = new __cBurner_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_BurnerInitializingDelegate = h;
                m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        /// <summary>
        /// Same search and release rule as remove_BurnerError, over m_BurnerInitializingDelegate.
        /// </summary>
        public void remove_BurnerInitializing(__cBurner_BurnerInitializingEventHandler h)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    int count_ = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count_; ++i)
                    {
                        __cBurner_SinkHelper s = (__cBurner_SinkHelper)m_aEventSinkHelpers[i];
                        if (s.m_BurnerInitializingDelegate != null && s.m_BurnerInitializingDelegate.Equals(h))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(s.m_dwCookie);
                            if (count_ == 1)
                            {
                                ReleaseComConnectionPoint();
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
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
        /// Same steps as add_BurnerError, storing h in m_BurnerCompletedDelegate.
        /// </summary>
        public void add_BurnerCompleted(__cBurner_BurnerCompletedEventHandler h)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null) Init();
                __cBurner_SinkHelper helper = new __cBurner_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_BurnerCompletedDelegate = h;
                m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        /// <summary>
        /// Same search and release rule as remove_BurnerError, over m_BurnerCompletedDelegate.
        /// </summary>
        public void remove_BurnerCompleted(__cBurner_BurnerCompletedEventHandler h)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    int count_ = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count_; ++i)
                    {
                        __cBurner_SinkHelper s = (__cBurner_SinkHelper)m_aEventSinkHelpers[i];
                        if (s.m_BurnerCompletedDelegate != null && s.m_BurnerCompletedDelegate.Equals(h))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(s.m_dwCookie);
                            if (count_ == 1)
                            {
                                ReleaseComConnectionPoint();
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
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
        /// Same steps as add_BurnerError, storing h in m_BurnerStartBurningDelegate.
        /// </summary>
        public void add_BurnerStartBurning(__cBurner_BurnerStartBurningEventHandler h)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null) Init();
                __cBurner_SinkHelper helper = new __cBurner_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_BurnerStartBurningDelegate = h;
                m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        /// <summary>
        /// Same search and release rule as remove_BurnerError, over m_BurnerStartBurningDelegate.
        /// </summary>
        public void remove_BurnerStartBurning(__cBurner_BurnerStartBurningEventHandler h)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    int count_ = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count_; ++i)
                    {
                        __cBurner_SinkHelper s = (__cBurner_SinkHelper)m_aEventSinkHelpers[i];
                        if (s.m_BurnerStartBurningDelegate != null && s.m_BurnerStartBurningDelegate.Equals(h))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(s.m_dwCookie);
                            if (count_ == 1)
                            {
                                ReleaseComConnectionPoint();
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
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
        /// Same pattern as add_BurnerError; the handler gets the file and folder counts
        /// unchanged.
        /// </summary>
        public void add_FileSystemInfo(__cBurner_FileSystemInfoEventHandler h)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null) Init();
                __cBurner_SinkHelper helper = new __cBurner_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_FileSystemInfoDelegate = h;
                m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        /// <summary>
        /// Same search and release rule as remove_BurnerError, over m_FileSystemInfoDelegate.
        /// </summary>
        public void remove_FileSystemInfo(__cBurner_FileSystemInfoEventHandler h)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    int count_ = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count_; ++i)
                    {
                        __cBurner_SinkHelper s = (__cBurner_SinkHelper)m_aEventSinkHelpers[i];
                        if (s.m_FileSystemInfoDelegate != null && s.m_FileSystemInfoDelegate.Equals(h))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(s.m_dwCookie);
                            if (count_ == 1)
                            {
                                ReleaseComConnectionPoint();
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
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
        /// Same steps as add_BurnerError, storing h in m_FileSystemAddTreeDelegate. The handler
        /// then receives each string from FileSystemAddTree unchanged.
        /// </summary>
        public void add_FileSystemAddTree(__cBurner_FileSystemAddTreeEventHandler h)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null) Init();
                __cBurner_SinkHelper helper = new __cBurner_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_FileSystemAddTreeDelegate = h;
                m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        /// <summary>
        /// Same search and release rule as remove_BurnerError, over m_FileSystemAddTreeDelegate.
        /// </summary>
        public void remove_FileSystemAddTree(__cBurner_FileSystemAddTreeEventHandler h)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    int count_ = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count_; ++i)
                    {
                        __cBurner_SinkHelper s = (__cBurner_SinkHelper)m_aEventSinkHelpers[i];
                        if (s.m_FileSystemAddTreeDelegate != null && s.m_FileSystemAddTreeDelegate.Equals(h))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(s.m_dwCookie);
                            if (count_ == 1)
                            {
                                ReleaseComConnectionPoint();
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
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
        /// Same steps as add_BurnerError, storing h in m_FileSystemAddFileDelegate.
        /// </summary>
        public void add_FileSystemAddFile(__cBurner_FileSystemAddFileEventHandler h)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null) Init();
                __cBurner_SinkHelper helper = new __cBurner_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_FileSystemAddFileDelegate = h;
                m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        /// <summary>
        /// Same search and release rule as remove_BurnerError, over m_FileSystemAddFileDelegate.
        /// </summary>
        public void remove_FileSystemAddFile(__cBurner_FileSystemAddFileEventHandler h)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    int count_ = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count_; ++i)
                    {
                        __cBurner_SinkHelper s = (__cBurner_SinkHelper)m_aEventSinkHelpers[i];
                        if (s.m_FileSystemAddFileDelegate != null && s.m_FileSystemAddFileDelegate.Equals(h))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(s.m_dwCookie);
                            if (count_ == 1)
                            {
                                ReleaseComConnectionPoint();
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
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
        /// Same steps as add_BurnerError, storing h in m_FileSystemAddImageDelegate.
        /// </summary>
        public void add_FileSystemAddImage(__cBurner_FileSystemAddImageEventHandler h)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null) Init();
                __cBurner_SinkHelper helper = new __cBurner_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_FileSystemAddImageDelegate = h;
                m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        /// <summary>
        /// Same search and release rule as remove_BurnerError, over m_FileSystemAddImageDelegate.
        /// </summary>
        public void remove_FileSystemAddImage(__cBurner_FileSystemAddImageEventHandler h)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    int count_ = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count_; ++i)
                    {
                        __cBurner_SinkHelper s = (__cBurner_SinkHelper)m_aEventSinkHelpers[i];
                        if (s.m_FileSystemAddImageDelegate != null && s.m_FileSystemAddImageDelegate.Equals(h))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(s.m_dwCookie);
                            if (count_ == 1)
                            {
                                // As in the other remove_ methods, this runs only when the removed
                                // helper was the last listed one, whatever event it served.
                                ReleaseComConnectionPoint();
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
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
        /// Only stores the container, and no COM lookup happens until an add_ call. The cast throws
        /// InvalidCastException if container does not implement IConnectionPointContainer.
        /// </summary>
        public __cBurner_EventProvider(object container)
        {
            m_ConnectionPointContainer = (System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)container;
        }

        /// <summary>
        /// Runs Finalize for the cleanup, then SuppressFinalize so that the garbage collector does
        /// not run the finalizer a second time for this object.
        /// </summary>
        public void Dispose() 
        {
            Finalize();
            System.GC.SuppressFinalize(this);
        }
    }
}
