/*
 * Bridges a COM object's connection-point events to .NET delegates, one event pair per member of
 * the _DJpgViewEvents_Event interface. Each add method lazily finds the connection point through
 * the container given to the constructor. It then creates a new _DJpgViewEvents_SinkHelper,
 * advises it as a sink and records it with its cookie and the one delegate it carries. Each remove
 * method finds the first helper whose delegate for that event equals the given one, unadvises it,
 * and drops the connection point once the last helper goes. The shared helper list and connection
 * point are touched only under a lock on this instance.
 */
namespace JPGVIEWLib {
    using System.Runtime.InteropServices;
    using System;
    using System.Collections;
    using System.Reflection;
    
    
    internal sealed partial class _DJpgViewEvents_EventProvider : _DJpgViewEvents_Event, System.IDisposable {
        
        /// <summary>
        /// Set once by the constructor and never cleared; Init queries it each time the connection
        /// point has to be looked up again.
        /// </summary>
        private System.Runtime.InteropServices.UCOMIConnectionPointContainer m_ConnectionPointContainer;
        
        /// <summary>
        /// Holds one sink helper per successful add call, across all events. It is null before the
        /// first add and again after the last helper is removed; each remove method returns early
        /// while it is null.
        /// </summary>
        private System.Collections.ArrayList m_aEventSinkHelpers;
        
        /// <summary>
        /// A null value means no connection is held; every add method checks it to decide whether
        /// Init must run first.
        /// </summary>
        private System.Runtime.InteropServices.UCOMIConnectionPoint m_ConnectionPoint;
        
        /// <summary>
        /// Looks up the connection point for the events interface and starts an empty helper list.
        /// The add methods call it under the lock, whenever m_ConnectionPoint is null.
        /// </summary>
        private void Init() {
            System.Runtime.InteropServices.UCOMIConnectionPoint connectionPoint = null;
            // The interface id is built from a fixed 16-byte array in System.Guid's byte-array
            // layout and is passed by reference to the lookup below.
            System.Guid eventsInterfaceId = new System.Guid(new byte[] {
                        68,
                        149,
                        112,
                        59,
                        246,
                        7,
                        106,
                        70,
                        186,
                        132,
                        12,
                        89,
                        183,
                        9,
                        235,
                        245});
            // The connection point is returned through an out parameter into a local, and only
            // then stored in the field.
            m_ConnectionPointContainer.FindConnectionPoint(ref eventsInterfaceId, out connectionPoint);
            m_ConnectionPoint = connectionPoint;
            // A new list is created on every Init. An add after the final remove therefore starts
            // from an empty list, matching the freshly looked-up connection point.
            m_aEventSinkHelpers = new System.Collections.ArrayList();
        }
        
        /// <summary>
        /// Subscribes a handler for AddDurationOK. Every call opens its own COM connection, so
        /// adding the same delegate twice yields two helpers, two cookies and two callbacks per
        /// event, and needs two removes to undo.
        /// </summary>
        public void add_AddDurationOK(_DJpgViewEvents_AddDurationOKEventHandler value) {
            // The lock keeps the null check, Init, Advise and list update together, so concurrent
            // add and remove calls cannot see a half-built connection or list.
            lock (this) {
                // Lazy setup: the connection point is looked up only when a handler is first
                // added, or again after the last one was removed.
                if ((m_ConnectionPoint == null)) {
                    this.Init();
                }
                // Each helper carries exactly one delegate, so one helper stands for one
                // subscription to one event.
                JPGVIEWLib._DJpgViewEvents_SinkHelper sinkHelper = new _DJpgViewEvents_SinkHelper();
                int cookie = 0;
                // Registers the helper as an event sink on the connection point; the returned
                // cookie identifies this particular connection.
                m_ConnectionPoint.Advise(sinkHelper, out cookie);
                // The cookie is stored on the helper because Unadvise in the remove method needs
                // it to end exactly this connection.
                sinkHelper.m_dwCookie = cookie;
                // Only this event's delegate field is set. The remove methods for other events
                // test their own field for null, so they never match this helper.
                sinkHelper.m_AddDurationOKDelegate = value;
                // The helper is added only after Advise has returned, so the list holds only
                // advised helpers.
                m_aEventSinkHelpers.Add(sinkHelper);
            }
        }
        
        /// <summary>
        /// Unsubscribes one AddDurationOK handler. The search is linear over all helpers, and it
        /// stops at the first match.
        /// </summary>
        public void remove_AddDurationOK(_DJpgViewEvents_AddDurationOKEventHandler value) {
            lock (this) {
                // Covers removal before any add, and removal after the connection was already torn
                // down; both do nothing.
                if ((m_aEventSinkHelpers == null)) { return; }
                // The count is taken before any removal; further down it tells whether the removed
                // helper was the last one in the list.
                int len = m_aEventSinkHelpers.Count;
                int index = 0;
                // The guard is needed because a do-while body always runs at least once, and an
                // empty list must not be indexed.
                if ((index < len)) {
                    do {
                        JPGVIEWLib._DJpgViewEvents_SinkHelper sinkHelper = ((JPGVIEWLib._DJpgViewEvents_SinkHelper)(m_aEventSinkHelpers[index]));
                        // Delegate.Equals matches on the same target and method, so an equivalent
                        // but separately built delegate still matches. Helpers for other events
                        // have a null field here and are skipped.
                        if (((sinkHelper.m_AddDurationOKDelegate != null) 
                                    && (sinkHelper.m_AddDurationOKDelegate.Equals(value) != false))) {
                            // The helper leaves the list before Unadvise, and the loop ends right
                            // after the match, so the shifted indices are never used.
                            m_aEventSinkHelpers.RemoveAt(index);
                                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                            // Example: with three helpers, len is 3, the match is
                                            // removed and the loop exits with two helpers and the
                                            // connection still held. With one helper, len is 1 and
                                            // the teardown below runs.
                                            if ((len > 1)) {
                                                break;
                                            }
                                            // Once no helper remains, the COM connection point
                                            // reference is released, so the object is no longer
                                            // held from this side.
                                            System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                            m_ConnectionPoint = null;
                                            // Both fields are nulled together, so the next add
                                            // runs Init again and the next remove returns early.
                                            m_aEventSinkHelpers = null;
                                            break;
                        }
                        // Reached only when the current helper does not match; if no helper
                        // matches, the loop ends and nothing changes.
                        index = (index + 1);
                    }
                    while ((index < len));
                }
            }
        }
        
        /// <summary>
        /// Subscribes a CreateAVIFileStatus handler with its own sink helper and cookie, through
        /// the same lazy-init and Advise steps as add_AddDurationOK.
        /// </summary>
        public void add_CreateAVIFileStatus(_DJpgViewEvents_CreateAVIFileStatusEventHandler value) {
            lock (this) {
                if ((m_ConnectionPoint == null)) {
                    this.Init();
                }
                JPGVIEWLib._DJpgViewEvents_SinkHelper sinkHelper = new _DJpgViewEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                // Only the CreateAVIFileStatus field is filled, so the matching remove method is
                // the only one that can find this helper.
                sinkHelper.m_CreateAVIFileStatusDelegate = value;
                m_aEventSinkHelpers.Add(sinkHelper);
            }
        }
        
        /// <summary>
        /// Removes the first helper whose CreateAVIFileStatus delegate equals the given one;
        /// removing the last helper of any event releases the shared connection point.
        /// </summary>
        public void remove_CreateAVIFileStatus(_DJpgViewEvents_CreateAVIFileStatusEventHandler value) {
            lock (this) {
                if ((m_aEventSinkHelpers == null)) { return; }
                int len = m_aEventSinkHelpers.Count;
                int index = 0;
                if ((index < len)) {
                    do {
                        JPGVIEWLib._DJpgViewEvents_SinkHelper sinkHelper = ((JPGVIEWLib._DJpgViewEvents_SinkHelper)(m_aEventSinkHelpers[index]));
                        if (((sinkHelper.m_CreateAVIFileStatusDelegate != null) 
                                    && (sinkHelper.m_CreateAVIFileStatusDelegate.Equals(value) != false))) {
                            m_aEventSinkHelpers.RemoveAt(index);
                                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                            // The count before removal decides this: more than one
                                            // helper means others still need the connection.
                                            if ((len > 1)) {
                                                break;
                                            }
                                            System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                            m_ConnectionPoint = null;
                                            m_aEventSinkHelpers = null;
                                            break;
                        }
                        index = (index + 1);
                    }
                    while ((index < len));
                }
            }
        }
        
        /// <summary>
        /// Subscribes a CreateAVIStatus handler; each call advises a fresh helper, even for a
        /// delegate that is already subscribed.
        /// </summary>
        public void add_CreateAVIStatus(_DJpgViewEvents_CreateAVIStatusEventHandler value) {
            lock (this) {
                if ((m_ConnectionPoint == null)) {
                    this.Init();
                }
                JPGVIEWLib._DJpgViewEvents_SinkHelper sinkHelper = new _DJpgViewEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                // The cookie is already stored when the delegate is attached, and the helper goes
                // into the shared list right after.
                sinkHelper.m_CreateAVIStatusDelegate = value;
                m_aEventSinkHelpers.Add(sinkHelper);
            }
        }
        
        /// <summary>
        /// Removes one CreateAVIStatus subscription, found by delegate equality.
        /// </summary>
        public void remove_CreateAVIStatus(_DJpgViewEvents_CreateAVIStatusEventHandler value) {
            lock (this) {
                if ((m_aEventSinkHelpers == null)) { return; }
                int len = m_aEventSinkHelpers.Count;
                int index = 0;
                if ((index < len)) {
                    do {
                        JPGVIEWLib._DJpgViewEvents_SinkHelper sinkHelper = ((JPGVIEWLib._DJpgViewEvents_SinkHelper)(m_aEventSinkHelpers[index]));
                        if (((sinkHelper.m_CreateAVIStatusDelegate != null) 
                                    && (sinkHelper.m_CreateAVIStatusDelegate.Equals(value) != false))) {
                            m_aEventSinkHelpers.RemoveAt(index);
                                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                            // The teardown below is shared across all events:
                                            // removing this last helper also ends the connection
                                            // used by any event added later.
                                            if ((len > 1)) {
                                                break;
                                            }
                                            System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                            m_ConnectionPoint = null;
                                            m_aEventSinkHelpers = null;
                                            break;
                        }
                        index = (index + 1);
                    }
                    while ((index < len));
                }
            }
        }
        
        /// <summary>
        /// Subscribes a SomeParamterChange handler; the lookup runs first if no connection point is
        /// held.
        /// </summary>
        public void add_SomeParamterChange(_DJpgViewEvents_SomeParamterChangeEventHandler value) {
            lock (this) {
                if ((m_ConnectionPoint == null)) {
                    this.Init();
                }
                JPGVIEWLib._DJpgViewEvents_SinkHelper sinkHelper = new _DJpgViewEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                // Only this event's field is set, which keeps removals for other events from
                // matching the helper.
                sinkHelper.m_SomeParamterChangeDelegate = value;
                m_aEventSinkHelpers.Add(sinkHelper);
            }
        }
        
        /// <summary>
        /// Removes the first SomeParamterChange subscription whose delegate equals the given one; a
        /// second equal subscription stays until another remove call.
        /// </summary>
        public void remove_SomeParamterChange(_DJpgViewEvents_SomeParamterChangeEventHandler value) {
            lock (this) {
                if ((m_aEventSinkHelpers == null)) { return; }
                int len = m_aEventSinkHelpers.Count;
                int index = 0;
                if ((index < len)) {
                    do {
                        JPGVIEWLib._DJpgViewEvents_SinkHelper sinkHelper = ((JPGVIEWLib._DJpgViewEvents_SinkHelper)(m_aEventSinkHelpers[index]));
                        if (((sinkHelper.m_SomeParamterChangeDelegate != null) 
                                    && (sinkHelper.m_SomeParamterChangeDelegate.Equals(value) != false))) {
                            m_aEventSinkHelpers.RemoveAt(index);
                                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                            // When other helpers remain, only this connection is
                                            // unadvised and the connection point stays held.
                                            if ((len > 1)) {
                                                break;
                                            }
                                            System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                            m_ConnectionPoint = null;
                                            m_aEventSinkHelpers = null;
                                            break;
                        }
                        index = (index + 1);
                    }
                    while ((index < len));
                }
            }
        }
        
        /// <summary>
        /// Subscribes an ImageComming handler with a new sink helper and its own cookie.
        /// </summary>
        public void add_ImageComming(_DJpgViewEvents_ImageCommingEventHandler value) {
            lock (this) {
                if ((m_ConnectionPoint == null)) {
                    this.Init();
                }
                JPGVIEWLib._DJpgViewEvents_SinkHelper sinkHelper = new _DJpgViewEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                // The helper holds only the ImageComming delegate, leaving all other event fields
                // unset.
                sinkHelper.m_ImageCommingDelegate = value;
                m_aEventSinkHelpers.Add(sinkHelper);
            }
        }
        
        /// <summary>
        /// Removes one ImageComming subscription; it does nothing if no helper list exists or no
        /// delegate matches.
        /// </summary>
        public void remove_ImageComming(_DJpgViewEvents_ImageCommingEventHandler value) {
            lock (this) {
                if ((m_aEventSinkHelpers == null)) { return; }
                int len = m_aEventSinkHelpers.Count;
                int index = 0;
                if ((index < len)) {
                    do {
                        JPGVIEWLib._DJpgViewEvents_SinkHelper sinkHelper = ((JPGVIEWLib._DJpgViewEvents_SinkHelper)(m_aEventSinkHelpers[index]));
                        if (((sinkHelper.m_ImageCommingDelegate != null) 
                                    && (sinkHelper.m_ImageCommingDelegate.Equals(value) != false))) {
                            m_aEventSinkHelpers.RemoveAt(index);
                                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                            // Example: if this event's helper is the only one
                                            // left, len is 1, so the connection point is released
                                            // and both fields become null.
                                            if ((len > 1)) {
                                                break;
                                            }
                                            System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                            m_ConnectionPoint = null;
                                            m_aEventSinkHelpers = null;
                                            break;
                        }
                        index = (index + 1);
                    }
                    while ((index < len));
                }
            }
        }
        
        /// <summary>
        /// Subscribes an ImageFactorChange handler using the same advise-then-record sequence.
        /// </summary>
        public void add_ImageFactorChange(_DJpgViewEvents_ImageFactorChangeEventHandler value) {
            lock (this) {
                if ((m_ConnectionPoint == null)) {
                    this.Init();
                }
                JPGVIEWLib._DJpgViewEvents_SinkHelper sinkHelper = new _DJpgViewEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                // The delegate is attached after Advise has produced the cookie.
                sinkHelper.m_ImageFactorChangeDelegate = value;
                m_aEventSinkHelpers.Add(sinkHelper);
            }
        }
        
        /// <summary>
        /// Removes the first matching ImageFactorChange subscription and its COM connection.
        /// </summary>
        public void remove_ImageFactorChange(_DJpgViewEvents_ImageFactorChangeEventHandler value) {
            lock (this) {
                if ((m_aEventSinkHelpers == null)) { return; }
                int len = m_aEventSinkHelpers.Count;
                int index = 0;
                if ((index < len)) {
                    do {
                        JPGVIEWLib._DJpgViewEvents_SinkHelper sinkHelper = ((JPGVIEWLib._DJpgViewEvents_SinkHelper)(m_aEventSinkHelpers[index]));
                        if (((sinkHelper.m_ImageFactorChangeDelegate != null) 
                                    && (sinkHelper.m_ImageFactorChangeDelegate.Equals(value) != false))) {
                            m_aEventSinkHelpers.RemoveAt(index);
                                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                            // Other helpers, for this or any other event, keep the
                                            // connection point alive.
                                            if ((len > 1)) {
                                                break;
                                            }
                                            System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                            m_ConnectionPoint = null;
                                            m_aEventSinkHelpers = null;
                                            break;
                        }
                        index = (index + 1);
                    }
                    while ((index < len));
                }
            }
        }
        
        /// <summary>
        /// Subscribes a MouseUp handler; each call adds one more helper to the shared list.
        /// </summary>
        public void add_MouseUp(_DJpgViewEvents_MouseUpEventHandler value) {
            lock (this) {
                if ((m_ConnectionPoint == null)) {
                    this.Init();
                }
                JPGVIEWLib._DJpgViewEvents_SinkHelper sinkHelper = new _DJpgViewEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                // Only the MouseUp field is set on this helper.
                sinkHelper.m_MouseUpDelegate = value;
                m_aEventSinkHelpers.Add(sinkHelper);
            }
        }
        
        /// <summary>
        /// Removes one MouseUp subscription found by delegate equality.
        /// </summary>
        public void remove_MouseUp(_DJpgViewEvents_MouseUpEventHandler value) {
            lock (this) {
                if ((m_aEventSinkHelpers == null)) { return; }
                int len = m_aEventSinkHelpers.Count;
                int index = 0;
                if ((index < len)) {
                    do {
                        JPGVIEWLib._DJpgViewEvents_SinkHelper sinkHelper = ((JPGVIEWLib._DJpgViewEvents_SinkHelper)(m_aEventSinkHelpers[index]));
                        if (((sinkHelper.m_MouseUpDelegate != null) 
                                    && (sinkHelper.m_MouseUpDelegate.Equals(value) != false))) {
                            m_aEventSinkHelpers.RemoveAt(index);
                                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                            // A count before removal of more than one means at
                                            // least one helper stays, so the loop ends without
                                            // releasing anything.
                                            if ((len > 1)) {
                                                break;
                                            }
                                            System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                            m_ConnectionPoint = null;
                                            m_aEventSinkHelpers = null;
                                            break;
                        }
                        index = (index + 1);
                    }
                    while ((index < len));
                }
            }
        }
        
        /// <summary>
        /// Subscribes a MouseDown handler and opens a separate COM connection for it.
        /// </summary>
        public void add_MouseDown(_DJpgViewEvents_MouseDownEventHandler value) {
            lock (this) {
                if ((m_ConnectionPoint == null)) {
                    this.Init();
                }
                JPGVIEWLib._DJpgViewEvents_SinkHelper sinkHelper = new _DJpgViewEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                // Only the MouseDown field is set, which keeps this helper distinct from the
                // others.
                sinkHelper.m_MouseDownDelegate = value;
                m_aEventSinkHelpers.Add(sinkHelper);
            }
        }
        
        /// <summary>
        /// Removes the first MouseDown subscription that matches the given delegate.
        /// </summary>
        public void remove_MouseDown(_DJpgViewEvents_MouseDownEventHandler value) {
            lock (this) {
                if ((m_aEventSinkHelpers == null)) { return; }
                int len = m_aEventSinkHelpers.Count;
                int index = 0;
                if ((index < len)) {
                    do {
                        JPGVIEWLib._DJpgViewEvents_SinkHelper sinkHelper = ((JPGVIEWLib._DJpgViewEvents_SinkHelper)(m_aEventSinkHelpers[index]));
                        if (((sinkHelper.m_MouseDownDelegate != null) 
                                    && (sinkHelper.m_MouseDownDelegate.Equals(value) != false))) {
                            m_aEventSinkHelpers.RemoveAt(index);
                                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                            if ((len > 1)) {
                                                break;
                                            }
                                            // Reached only when the removed helper was the last
                                            // one, so no other subscription still depends on the
                                            // connection point.
                                            System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                            m_ConnectionPoint = null;
                                            m_aEventSinkHelpers = null;
                                            break;
                        }
                        index = (index + 1);
                    }
                    while ((index < len));
                }
            }
        }
        
        /// <summary>
        /// Subscribes a MouseMove handler; its helper lives in the same list as every other event's
        /// helpers.
        /// </summary>
        public void add_MouseMove(_DJpgViewEvents_MouseMoveEventHandler value) {
            lock (this) {
                if ((m_ConnectionPoint == null)) {
                    this.Init();
                }
                JPGVIEWLib._DJpgViewEvents_SinkHelper sinkHelper = new _DJpgViewEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                // Only the MouseMove field is set on this helper.
                sinkHelper.m_MouseMoveDelegate = value;
                m_aEventSinkHelpers.Add(sinkHelper);
            }
        }
        
        /// <summary>
        /// Removes the first MouseMove subscription whose delegate matches.
        /// </summary>
        public void remove_MouseMove(_DJpgViewEvents_MouseMoveEventHandler value) {
            lock (this) {
                if ((m_aEventSinkHelpers == null)) { return; }
                int len = m_aEventSinkHelpers.Count;
                int index = 0;
                if ((index < len)) {
                    do {
                        JPGVIEWLib._DJpgViewEvents_SinkHelper sinkHelper = ((JPGVIEWLib._DJpgViewEvents_SinkHelper)(m_aEventSinkHelpers[index]));
                        if (((sinkHelper.m_MouseMoveDelegate != null) 
                                    && (sinkHelper.m_MouseMoveDelegate.Equals(value) != false))) {
                            m_aEventSinkHelpers.RemoveAt(index);
                                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                            if ((len > 1)) {
                                                break;
                                            }
                                            System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                            // After this, the next add for any event looks the
                                            // connection point up again through the container.
                                            m_ConnectionPoint = null;
                                            m_aEventSinkHelpers = null;
                                            break;
                        }
                        index = (index + 1);
                    }
                    while ((index < len));
                }
            }
        }
        
        /// <summary>
        /// Subscribes a DblClick handler with a new helper and cookie.
        /// </summary>
        public void add_DblClick(_DJpgViewEvents_DblClickEventHandler value) {
            lock (this) {
                if ((m_ConnectionPoint == null)) {
                    this.Init();
                }
                JPGVIEWLib._DJpgViewEvents_SinkHelper sinkHelper = new _DJpgViewEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                // Only the DblClick field is set on this helper.
                sinkHelper.m_DblClickDelegate = value;
                m_aEventSinkHelpers.Add(sinkHelper);
            }
        }
        
        /// <summary>
        /// Removes one DblClick subscription; an unmatched delegate leaves both the list and the
        /// connection unchanged.
        /// </summary>
        public void remove_DblClick(_DJpgViewEvents_DblClickEventHandler value) {
            lock (this) {
                if ((m_aEventSinkHelpers == null)) { return; }
                int len = m_aEventSinkHelpers.Count;
                int index = 0;
                if ((index < len)) {
                    do {
                        JPGVIEWLib._DJpgViewEvents_SinkHelper sinkHelper = ((JPGVIEWLib._DJpgViewEvents_SinkHelper)(m_aEventSinkHelpers[index]));
                        if (((sinkHelper.m_DblClickDelegate != null) 
                                    && (sinkHelper.m_DblClickDelegate.Equals(value) != false))) {
                            m_aEventSinkHelpers.RemoveAt(index);
                                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                            // Other remaining helpers keep the shared connection
                                            // point in place.
                                            if ((len > 1)) {
                                                break;
                                            }
                                            System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                            m_ConnectionPoint = null;
                                            m_aEventSinkHelpers = null;
                                            break;
                        }
                        index = (index + 1);
                    }
                    while ((index < len));
                }
            }
        }
        
        /// <summary>
        /// Subscribes a Click handler, looking up the connection point first if none is held.
        /// </summary>
        public void add_Click(_DJpgViewEvents_ClickEventHandler value) {
            lock (this) {
                if ((m_ConnectionPoint == null)) {
                    this.Init();
                }
                JPGVIEWLib._DJpgViewEvents_SinkHelper sinkHelper = new _DJpgViewEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                // Only the Click field is set on this helper.
                sinkHelper.m_ClickDelegate = value;
                m_aEventSinkHelpers.Add(sinkHelper);
            }
        }
        
        /// <summary>
        /// Removes the first Click subscription whose delegate equals the given one.
        /// </summary>
        public void remove_Click(_DJpgViewEvents_ClickEventHandler value) {
            lock (this) {
                if ((m_aEventSinkHelpers == null)) { return; }
                int len = m_aEventSinkHelpers.Count;
                int index = 0;
                if ((index < len)) {
                    do {
                        JPGVIEWLib._DJpgViewEvents_SinkHelper sinkHelper = ((JPGVIEWLib._DJpgViewEvents_SinkHelper)(m_aEventSinkHelpers[index]));
                        if (((sinkHelper.m_ClickDelegate != null) 
                                    && (sinkHelper.m_ClickDelegate.Equals(value) != false))) {
                            m_aEventSinkHelpers.RemoveAt(index);
                                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                            // Only the removal of the final helper leads to the
                                            // release and reset below.
                                            if ((len > 1)) {
                                                break;
                                            }
                                            System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                            m_ConnectionPoint = null;
                                            m_aEventSinkHelpers = null;
                                            break;
                        }
                        index = (index + 1);
                    }
                    while ((index < len));
                }
            }
        }
        
        /// <summary>
        /// Stores the event source for later lookup. No connection is made here; that waits for the
        /// first add call.
        /// </summary>
        public _DJpgViewEvents_EventProvider(object container) {
            // The cast needs the passed object to support the connection-point container
            // interface; any other object fails here, at construction, with an
            // InvalidCastException.
            m_ConnectionPointContainer = ((System.Runtime.InteropServices.UCOMIConnectionPointContainer)(container));
        }
        
        public void Dispose() {
            // Finds the type's non-public instance Finalize method by reflection and invokes it,
            // so the finalization logic runs now rather than when the collector gets to it.
            typeof(_DJpgViewEvents_EventProvider).GetMethod("Finalize", BindingFlags.Instance | BindingFlags.NonPublic).Invoke(this, null);
            // Finalization is then suppressed, so the collector does not run the same logic again
            // for this instance.
            System.GC.SuppressFinalize(this);
        }
    }
}
