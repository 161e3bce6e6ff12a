/*
 * Lets a Windows Forms form host the burner control as an ordinary control. EndInit creates the
 * control by its ProgId, builds an event provider over it and attaches a forwarding handler to
 * each provider event it republishes, so a call from the control becomes a .NET event with this
 * control as sender. Methods and properties pass straight through to the created object, so they
 * need EndInit to have run first. The classes below carry each event's arguments, and only the
 * error description travels back to the control.
 */
using System;
using System.ComponentModel;
using System.Windows.Forms;
using Burner_ActiveX;
using Microsoft.VisualBasic;

namespace AxBurner_ActiveX
{
    /// <summary>
    /// The burner control as a form's control. AxHost cannot create its window under Mono, so
    /// this is a plain Control: EndInit creates the burner by its ProgId, and the control's calls
    /// reach the form's handlers through __cBurner_Event, implemented by the event provider.
    /// </summary>
    public class AxcBurner : Control, ISupportInitialize
    {
        /// <summary>
        /// Set only by EndInit; until then every pass-through member below throws
        /// NullReferenceException.
        /// </summary>
        private cBurner___v0 ocx;
        /// <summary>
        /// Owns the sinks that EndInit's handlers advised on the control's connection point; null
        /// until EndInit, which Dispose checks.
        /// </summary>
        private __cBurner_EventProvider eventProvider;

        public event EventHandler BurnerCanceled;
        public event EventHandler BurnerCompleted;
        public event EventHandler BurnerDoneBurn;
        public event EventHandler BurnerEnd;
        public event EventHandler BurnerFinalization;
        public event EventHandler BurnerInitializing;
        public event EventHandler BurnerStartBurning;
        public event EventHandler<__cBurner_BurnerErrorEvent> BurnerError;
        public event EventHandler<__cBurner_BurnerWritingEvent> BurnerWriting;
        public event EventHandler<__cBurner_FileSystemAddFileEvent> FileSystemAddFileEvent;
        public event EventHandler<__cBurner_FileSystemAddImageEvent> FileSystemAddImage;
        public event EventHandler<__cBurner_FileSystemAddTreeEvent> FileSystemAddTreeEvent;
        public event EventHandler<__cBurner_FileSystemInfoEvent> FileSystemInfo;

        /// <summary>
        /// The persisted state from the form's resources; Nothing where they hold none.
        /// </summary>
        public AxHost.State OcxState { get; set; }

        /// <summary>
        /// Designer code calls BeginInit before it sets properties and EndInit after; nothing is
        /// prepared here, as the burner does not exist until EndInit.
        /// </summary>
        public void BeginInit()
        {
        }

        public void EndInit()
        {
            // Interaction.CreateObject finds the class by its ProgId; the cast throws
            // InvalidCastException when the object found does not implement cBurner___v0.
            ocx = (cBurner___v0)Interaction.CreateObject("Burner_ActiveX.cBurner");
            // Each handler attached below becomes its own sink on the control's connection point
            // for __cBurner.
            eventProvider = new __cBurner_EventProvider(ocx);
            // The provider implements the events explicitly, so they can be attached only through
            // the interface.
            __cBurner_Event events = eventProvider;
            // BurnerChecking is not forwarded, because this control offers no event for it.
            events.BurnerCanceled += () => BurnerCanceled?.Invoke(this, EventArgs.Empty);
            events.BurnerCompleted += () => BurnerCompleted?.Invoke(this, EventArgs.Empty);
            events.BurnerDoneBurn += () => BurnerDoneBurn?.Invoke(this, EventArgs.Empty);
            events.BurnerEnd += () => BurnerEnd?.Invoke(this, EventArgs.Empty);
            events.BurnerFinalization += () => BurnerFinalization?.Invoke(this, EventArgs.Empty);
            events.BurnerInitializing += () => BurnerInitializing?.Invoke(this, EventArgs.Empty);
            events.BurnerStartBurning += () => BurnerStartBurning?.Invoke(this, EventArgs.Empty);
            // EventHandler<T> cannot pass a ref parameter, so both values travel in one argument
            // object that every handler shares; a change to lErrReturn is not returned to the
            // control.
            events.BurnerError += (string lErrReturn, ref string sErrDescription) =>
            {
                __cBurner_BurnerErrorEvent e = new __cBurner_BurnerErrorEvent(lErrReturn, sErrDescription);
                BurnerError?.Invoke(this, e);
                // A description that a handler replaced goes back to the control.
                sErrDescription = e.sErrDescription;
            };
            // Each call builds a new argument object, so a handler's change to its fields goes
            // nowhere.
            events.BurnerWriting += lPercent => BurnerWriting?.Invoke(this, new __cBurner_BurnerWritingEvent(lPercent));
            events.FileSystemAddFileEvent += sFile => FileSystemAddFileEvent?.Invoke(this, new __cBurner_FileSystemAddFileEvent(sFile));
            events.FileSystemAddImage += sImage => FileSystemAddImage?.Invoke(this, new __cBurner_FileSystemAddImageEvent(sImage));
            events.FileSystemAddTreeEvent += sTree => FileSystemAddTreeEvent?.Invoke(this, new __cBurner_FileSystemAddTreeEvent(sTree));
            events.FileSystemInfo += (lFilesToBurn, lDirsToBurn) => FileSystemInfo?.Invoke(this, new __cBurner_FileSystemInfoEvent(lFilesToBurn, lDirsToBurn));
        }

        /// <summary>
        /// Results and return codes are the control's own; nothing is checked or translated here.
        /// </summary>
        public int Init(string sKey) => ocx.Init(sKey);
        public object DriveCounter => ocx.DriveCounter;
        public string DriveLetter(int lDriveIndex) => ocx.DriveLetter(lDriveIndex);
        public string DriveName(int lDriveIndex) => ocx.DriveName(lDriveIndex);
        public int DriveOpen(int lDriveIndex) => ocx.DriveOpen(lDriveIndex);
        public int DriveClose(int lDriveIndex) => ocx.DriveClose(lDriveIndex);
        public void FileSystemClear() => ocx.FileSystemClear();
        public void FileSystemAddFile(string sFile) => ocx.FileSystemAddFile(sFile);
        public void FileSystemAddTree(string sDir) => ocx.FileSystemAddTree(sDir);
        public int BurnDisc(int lDriveIndex) => ocx.BurnDisc(lDriveIndex);
        public int BurnImage(string sImagePath, int lDriveIndex) => ocx.BurnImage(sImagePath, lDriveIndex);
        public int CancelBurn() => ocx.CancelBurn();
        public bool IsBurning => ocx.IsBurning;

        /// <summary>
        /// Kept only in the created object, not in this control.
        /// </summary>
        public string FileSystemVolumeName
        {
            get => ocx.FileSystemVolumeName;
            set => ocx.FileSystemVolumeName = value;
        }

        public bool FileSystemTypeISO
        {
            get => ocx.FileSystemTypeISO;
            set => ocx.FileSystemTypeISO = value;
        }

        public bool FileSystemTypeJOLIET
        {
            get => ocx.FileSystemTypeJOLIET;
            set => ocx.FileSystemTypeJOLIET = value;
        }

        public bool FileSystemTypeUDF
        {
            get => ocx.FileSystemTypeUDF;
            set => ocx.FileSystemTypeUDF = value;
        }

        /// <summary>
        /// The provider is disposed only on a disposing call after EndInit; its cleanup unadvises
        /// the sinks, so the control stops calling this control's handlers.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing && eventProvider != null)
            {
                eventProvider.Dispose();
            }
            base.Dispose(disposing);
        }
    }

    /// <summary>
    /// Arguments of BurnerError; a handler may overwrite sErrDescription to send a different text
    /// back to the control.
    /// </summary>
    public class __cBurner_BurnerErrorEvent
    {
        public string lErrReturn;
        public string sErrDescription;

        public __cBurner_BurnerErrorEvent(string lErrReturn, string sErrDescription)
        {
            this.lErrReturn = lErrReturn;
            this.sErrDescription = sErrDescription;
        }
    }

    /// <summary>
    /// Progress of a write, as the control reports it in lPercent.
    /// </summary>
    public class __cBurner_BurnerWritingEvent
    {
        public int lPercent;

        public __cBurner_BurnerWritingEvent(int lPercent)
        {
            this.lPercent = lPercent;
        }
    }

    public class __cBurner_FileSystemAddFileEvent
    {
        public string sFile;

        public __cBurner_FileSystemAddFileEvent(string sFile)
        {
            this.sFile = sFile;
        }
    }

    public class __cBurner_FileSystemAddImageEvent
    {
        public string sImage;

        public __cBurner_FileSystemAddImageEvent(string sImage)
        {
            this.sImage = sImage;
        }
    }

    public class __cBurner_FileSystemAddTreeEvent
    {
        public string sTree;

        public __cBurner_FileSystemAddTreeEvent(string sTree)
        {
            this.sTree = sTree;
        }
    }

    public class __cBurner_FileSystemInfoEvent
    {
        public int lFilesToBurn;
        public int lDirsToBurn;

        public __cBurner_FileSystemInfoEvent(int lFilesToBurn, int lDirsToBurn)
        {
            this.lFilesToBurn = lFilesToBurn;
            this.lDirsToBurn = lDirsToBurn;
        }
    }
}
