/*
 * Turns the control's outgoing calls into .NET events and takes the connection down again. Each
 * event of __cBurner_Event is implemented explicitly and hands its handler to the matching add or
 * remove method, so these events can be reached only through the interface. Cleanup runs under a
 * monitor lock on the provider itself. It walks the sink helpers still listed, unadvises each by
 * its cookie, releases the connection point and sets both fields to null.
 */
using System.Runtime.InteropServices;

namespace Burner_ActiveX
{
    internal sealed partial class __cBurner_EventProvider
    {
        /// <summary>
        /// Each event of __cBurner_Event attaches and detaches through the matching add and
        /// remove method, so every handler gets its own sink helper.
        /// </summary>
        event __cBurner_BurnerErrorEventHandler __cBurner_Event.BurnerError
        {
            // The handler is passed on unchanged; its sink helper is what calls it.
            add { add_BurnerError(value); }
            // Removing a handler that was never added leaves the others in place, as the tests
            // check.
            remove { remove_BurnerError(value); }
        }
        event __cBurner_BurnerDoneBurnEventHandler __cBurner_Event.BurnerDoneBurn
        {
            add { add_BurnerDoneBurn(value); }
            remove { remove_BurnerDoneBurn(value); }
        }
        event __cBurner_BurnerCanceledEventHandler __cBurner_Event.BurnerCanceled
        {
            add { add_BurnerCanceled(value); }
            remove { remove_BurnerCanceled(value); }
        }
        event __cBurner_BurnerEndEventHandler __cBurner_Event.BurnerEnd
        {
            add { add_BurnerEnd(value); }
            remove { remove_BurnerEnd(value); }
        }
        /// <summary>
        /// Implemented like the others, although the form's control attaches nothing to it.
        /// </summary>
        event __cBurner_BurnerCheckingEventHandler __cBurner_Event.BurnerChecking
        {
            add { add_BurnerChecking(value); }
            remove { remove_BurnerChecking(value); }
        }
        event __cBurner_BurnerWritingEventHandler __cBurner_Event.BurnerWriting
        {
            add { add_BurnerWriting(value); }
            remove { remove_BurnerWriting(value); }
        }
        event __cBurner_BurnerFinalizationEventHandler __cBurner_Event.BurnerFinalization
        {
            add { add_BurnerFinalization(value); }
            remove { remove_BurnerFinalization(value); }
        }
        event __cBurner_BurnerInitializingEventHandler __cBurner_Event.BurnerInitializing
        {
            add { add_BurnerInitializing(value); }
            remove { remove_BurnerInitializing(value); }
        }
        event __cBurner_BurnerCompletedEventHandler __cBurner_Event.BurnerCompleted
        {
            add { add_BurnerCompleted(value); }
            remove { remove_BurnerCompleted(value); }
        }
        event __cBurner_BurnerStartBurningEventHandler __cBurner_Event.BurnerStartBurning
        {
            add { add_BurnerStartBurning(value); }
            remove { remove_BurnerStartBurning(value); }
        }
        event __cBurner_FileSystemInfoEventHandler __cBurner_Event.FileSystemInfo
        {
            add { add_FileSystemInfo(value); }
            remove { remove_FileSystemInfo(value); }
        }
        /// <summary>
        /// The interface event carries the suffix Event, but its add and remove methods keep the
        /// plain name FileSystemAddTree.
        /// </summary>
        event __cBurner_FileSystemAddTreeEventHandler __cBurner_Event.FileSystemAddTreeEvent
        {
            add { add_FileSystemAddTree(value); }
            remove { remove_FileSystemAddTree(value); }
        }
        /// <summary>
        /// Same naming as FileSystemAddTreeEvent: the methods keep the plain name
        /// FileSystemAddFile.
        /// </summary>
        event __cBurner_FileSystemAddFileEventHandler __cBurner_Event.FileSystemAddFileEvent
        {
            add { add_FileSystemAddFile(value); }
            remove { remove_FileSystemAddFile(value); }
        }
        event __cBurner_FileSystemAddImageEventHandler __cBurner_Event.FileSystemAddImage
        {
            add { add_FileSystemAddImage(value); }
            remove { remove_FileSystemAddImage(value); }
        }

        /// <summary>
        /// Releases the connection point where it is a COM object; ReleaseComObject throws for
        /// any other.
        /// </summary>
        private void ReleaseComConnectionPoint()
        {
            // A connection point that is a managed object rather than a COM wrapper needs no
            // release.
            if (Marshal.IsComObject(m_ConnectionPoint))
            {
                Marshal.ReleaseComObject(m_ConnectionPoint);
            }
        }

        /// <summary>
        /// The cleanup that Dispose runs: unadvises every sink helper still in the list, releases
        /// the connection point and leaves the provider "not connected".
        /// </summary>
        private void Finalize()
        {
            // Locks the provider itself; the finally block frees the lock even when Unadvise
            // throws.
            System.Threading.Monitor.Enter(this);
            try
            {
                // Null after an earlier cleanup, so a second run unadvises nothing.
                if (m_ConnectionPoint != null)
                {
                    foreach (__cBurner_SinkHelper s in m_aEventSinkHelpers)
                    {
                        // If Unadvise throws here, the loop stops and both fields keep their
                        // values.
                        m_ConnectionPoint.Unadvise(s.m_dwCookie);
                    }
                    ReleaseComConnectionPoint();
                    // Clearing both fields marks the provider as not connected; a handler added
                    // later connects afresh.
                    m_ConnectionPoint = null;
                    m_aEventSinkHelpers = null;
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
    }
}
