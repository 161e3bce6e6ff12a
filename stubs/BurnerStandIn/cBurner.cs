// Stand-in for the burner ActiveX control, which writes discs through the system's recorder API
// and cannot be had here. It carries the control's ProgId, so CreateObject("Burner_ActiveX.cBurner")
// finds it beside the program. Its recorders are the folders named in the setting BURNER_DRIVES
// (folders separated by ';'); a disc burned in a recorder is the file disc.iso in its folder, an
// ISO 9660 image built with DiscUtils. No licence can be checked here: it always runs in trial mode.
using System;
using System.Collections.Generic;
using System.IO;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.ComTypes;
using System.Threading;
using System.Threading.Tasks;
using Burner_ActiveX;
using DiscUtils.Iso9660;

namespace BurnerStandIn
{
    /// <summary>
    /// The control and its one connection point, for __cBurner. Each stage of a burn is a step
    /// posted to the calling thread's SynchronizationContext, so its events reach that thread. The
    /// next step is posted after a short wait, so that thread's queue runs empty between two steps
    /// and a click (a cancel) or a paint is handled there.
    /// </summary>
    [ProgId("Burner_ActiveX.cBurner")]
    public class cBurner : cBurner___v0, IConnectionPointContainer, IConnectionPoint
    {
        private readonly string[] drives = (Environment.GetEnvironmentVariable("BURNER_DRIVES") ?? "")
            .Split(new[] { ';' }, StringSplitOptions.RemoveEmptyEntries);
        private readonly HashSet<int> openTrays = new HashSet<int>();
        private readonly List<string> files = new List<string>();
        private readonly List<string> trees = new List<string>();
        private readonly Dictionary<int, __cBurner> sinks = new Dictionary<int, __cBurner>();
        private int lastCookie;
        private bool burning;
        private bool canceled;

        public string FileSystemVolumeName { get; set; }
        public bool FileSystemTypeISO { get; set; }
        public bool FileSystemTypeJOLIET { get; set; }
        /// <summary>Kept, but never written: DiscUtils writes no UDF.</summary>
        public bool FileSystemTypeUDF { get; set; }
        public bool IsBurning => burning;
        public object DriveCounter => drives.Length;

        /// <summary>No key unlocks anything here: the control runs in trial mode whatever it is given.</summary>
        public int Init(string sKey) => 0;

        public string DriveLetter(int lDriveIndex) => Path.GetFileName(drives[lDriveIndex].TrimEnd('/', '\\'));
        public string DriveName(int lDriveIndex) => Path.GetFullPath(drives[lDriveIndex]);

        /// <summary>Opens the recorder's tray; non-zero when there is no recorder at that index.</summary>
        public int DriveOpen(int lDriveIndex)
        {
            if (!HasDrive(lDriveIndex)) return 1;
            openTrays.Add(lDriveIndex);
            return 0;
        }

        public int DriveClose(int lDriveIndex)
        {
            if (!HasDrive(lDriveIndex)) return 1;
            openTrays.Remove(lDriveIndex);
            return 0;
        }

        public void FileSystemAddFile(string sFile)
        {
            files.Add(sFile);
            Raise(s => s.FileSystemAddFile(sFile));
        }

        public void FileSystemAddTree(string sDir)
        {
            trees.Add(sDir);
            Raise(s => s.FileSystemAddTree(sDir));
        }

        public void FileSystemClear()
        {
            files.Clear();
            trees.Clear();
        }

        public int BurnDisc(int lDriveIndex)
        {
            return Refused(lDriveIndex)
                ?? (files.Count + trees.Count == 0 ? Fail(4, "Nothing to burn: the file system is empty.")
                : !FileSystemTypeISO && !FileSystemTypeJOLIET ? Fail(5, "Choose ISO or JOLIET: UDF cannot be written.")
                : Start(DiscStages(files.ToArray(), trees.ToArray(), Disc(lDriveIndex))));
        }

        public int BurnImage(string sImagePath, int lDriveIndex)
        {
            Raise(s => s.FileSystemAddImage(sImagePath));
            return Refused(lDriveIndex)
                ?? (!File.Exists(sImagePath) ? Fail(6, "Image not found: " + sImagePath)
                : Start(Write(() => File.OpenRead(sImagePath), Disc(lDriveIndex))));
        }

        /// <summary>Stops a running burn before its disc is written; non-zero when none runs.</summary>
        public int CancelBurn()
        {
            if (!burning) return 1;
            canceled = true;
            return 0;
        }

        private bool HasDrive(int lDriveIndex) => lDriveIndex >= 0 && lDriveIndex < drives.Length;

        private string Disc(int lDriveIndex) => Path.Combine(drives[lDriveIndex], "disc.iso");

        private static string Folder(string tree) => tree.TrimEnd('\\', '/');

        private int? Refused(int lDriveIndex)
        {
            return burning ? Fail(1, "A burn is already running.")
                : !HasDrive(lDriveIndex) ? Fail(2, "No recorder at index " + lDriveIndex + ".")
                : openTrays.Contains(lDriveIndex) ? Fail(3, "The tray of " + DriveLetter(lDriveIndex) + " is open.")
                : (int?)null;
        }

        private int Fail(int code, string description)
        {
            Raise(s => s.BurnerError(code.ToString(), ref description));
            return code;
        }

        private void Raise(Action<__cBurner> call)
        {
            foreach (__cBurner sink in new List<__cBurner>(sinks.Values))
            {
                call(sink);
            }
        }

        /// <summary>
        /// Runs the stages one posted step at a time. A cancel ends them before the next step, an
        /// exception ends them in BurnerError; disposing the stages drops a disc half written.
        /// </summary>
        private int Start(IEnumerable<object> stages)
        {
            burning = true;
            canceled = false;
            IEnumerator<object> steps = stages.GetEnumerator();
            SynchronizationContext context = SynchronizationContext.Current ?? new SynchronizationContext();
            SendOrPostCallback next = null;
            next = _ =>
            {
                try
                {
                    if (canceled)
                    {
                        steps.Dispose();
                        burning = false;
                        Raise(s => s.BurnerCanceled());
                        Raise(s => s.BurnerEnd());
                    }
                    else if (steps.MoveNext())
                    {
                        Task.Delay(1).ContinueWith(__ => context.Post(next, null));
                    }
                }
                catch (Exception ex)
                {
                    steps.Dispose();
                    burning = false;
                    Fail(ex.HResult, ex.Message);
                }
            };
            context.Post(next, null);
            return 0;
        }

        private IEnumerable<object> DiscStages(string[] files, string[] trees, string disc)
        {
            // Each entry is a path in the image and its file on disk, or null for a folder.
            List<KeyValuePair<string, string>> entries = new List<KeyValuePair<string, string>>();
            foreach (string file in files)
            {
                entries.Add(new KeyValuePair<string, string>(Path.GetFileName(file), file));
            }
            foreach (string tree in trees)
            {
                string folder = Folder(tree);
                string name = Path.GetFileName(folder);
                entries.Add(new KeyValuePair<string, string>(name, null));
                foreach (string dir in Directory.GetDirectories(folder, "*", SearchOption.AllDirectories))
                {
                    entries.Add(new KeyValuePair<string, string>(name + dir.Substring(folder.Length).Replace('/', '\\'), null));
                }
                foreach (string file in Directory.GetFiles(folder, "*", SearchOption.AllDirectories))
                {
                    entries.Add(new KeyValuePair<string, string>(name + file.Substring(folder.Length).Replace('/', '\\'), file));
                }
            }
            int fileCount = entries.FindAll(entry => entry.Value != null).Count;
            Raise(s => s.FileSystemInfo(fileCount, entries.Count - fileCount));
            yield return null;

            Raise(s => s.BurnerInitializing());
            CDBuilder builder = new CDBuilder { VolumeIdentifier = FileSystemVolumeName, UseJoliet = FileSystemTypeJOLIET };
            foreach (KeyValuePair<string, string> entry in entries)
            {
                if (entry.Value == null) builder.AddDirectory(entry.Key);
                else builder.AddFile(entry.Key, entry.Value);
            }
            yield return null;

            foreach (object step in Write(builder.Build, disc))
            {
                yield return step;
            }
        }

        /// <summary>
        /// Writes the image into the recorder's disc.iso, from BurnerStartBurning to BurnerEnd. It
        /// goes to disc.iso.part first, so a burn that stops half way leaves no disc.
        /// </summary>
        private IEnumerable<object> Write(Func<Stream> openImage, string disc)
        {
            string part = disc + ".part";
            try
            {
                using (Stream image = openImage())
                using (FileStream output = File.Create(part))
                {
                    Raise(s => s.BurnerStartBurning());
                    yield return null;
                    byte[] buffer = new byte[65536];
                    for (int read; (read = image.Read(buffer, 0, buffer.Length)) > 0;)
                    {
                        output.Write(buffer, 0, read);
                        int percent = (int)(output.Length * 100 / image.Length);
                        Raise(s => s.BurnerWriting(percent));
                        yield return null;
                    }
                }
                Raise(s => s.BurnerFinalization());
                yield return null;
                File.Copy(part, disc, true);
            }
            finally
            {
                File.Delete(part);
            }
            Raise(s => s.BurnerDoneBurn());
            yield return null;
            Raise(s => s.BurnerCompleted());
            yield return null;
            burning = false;
            Raise(s => s.BurnerEnd());
        }

        public void FindConnectionPoint(ref Guid riid, out IConnectionPoint ppCP)
        {
            if (riid != typeof(__cBurner).GUID) throw new ArgumentException("No connection point for " + riid + ".");
            ppCP = this;
        }

        public void Advise(object pUnkSink, out int pdwCookie)
        {
            pdwCookie = ++lastCookie;
            sinks.Add(pdwCookie, (__cBurner)pUnkSink);
        }

        public void Unadvise(int dwCookie) => sinks.Remove(dwCookie);

        public string BurnerAppName { get => throw new NotImplementedException(); set => throw new NotImplementedException(); }
        public int myHwnd() => throw new NotImplementedException();
        public int DeInit() => throw new NotImplementedException();
        public void About() => throw new NotImplementedException();
        public void EnumConnectionPoints(out IEnumConnectionPoints ppEnum) => throw new NotImplementedException();
        public void GetConnectionInterface(out Guid pIID) => throw new NotImplementedException();
        public void GetConnectionPointContainer(out IConnectionPointContainer ppCPC) => throw new NotImplementedException();
        public void EnumConnections(out IEnumConnections ppEnum) => throw new NotImplementedException();
    }
}
