/*
 * Exposes a COM disc-burning control to .NET by declaring its interfaces, its coclass and its
 * event delegates. The interfaces and the coclass are bound to the registered component by the
 * GUIDs in their attributes. A caller creates cBurnerClass and calls its extern methods, such as
 * Init, the FileSystemAdd methods and BurnDisc or BurnImage, and the runtime forwards each call to
 * the COM object. Results flow back the other way: the control calls the methods of the __cBurner
 * source interface, and each call surfaces as one of the class's events, invoking handlers of the
 * matching delegate type. No member here has a managed body, so behavior, argument checks and
 * return values all come from the COM component.
 */
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace Burner_ActiveX;


/// <summary>
/// Source interface the control calls back through. It is IDispatch-only, so calls arrive by DispId
/// (1 to 14 here), and each DispId must stay paired with its method or the callback lands on the
/// wrong member. PreserveSig keeps the runtime from translating HRESULTs on these callbacks into
/// exceptions.
/// </summary>
[ComImport]
[TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
[InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
[Guid("A7CB2C2D-8D3F-4273-95AB-598B4D4A905F")]
public interface __cBurner
{
	/// <summary>
	/// lErrReturn arrives as a BSTR string despite its prefix. sErrDescription is marshaled both in
	/// and out, so a handler can replace the description and the new string goes back to the
	/// control when the call returns.
	/// </summary>
	[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
	[DispId(1)]
	void BurnerError([In][MarshalAs(UnmanagedType.BStr)] string lErrReturn, [Out][In][MarshalAs(UnmanagedType.BStr)] ref string sErrDescription);

	[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
	[DispId(2)]
	void BurnerDoneBurn();

	[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
	[DispId(3)]
	void BurnerCanceled();

	[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
	[DispId(4)]
	void BurnerEnd();

	[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
	[DispId(5)]
	void BurnerChecking();

	/// <summary>
	/// The progress value is a plain int; the name suggests a percentage, but nothing on this side
	/// clamps or checks its range.
	/// </summary>
	[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
	[DispId(6)]
	void BurnerWriting([In] int lPercent);

	[DispId(7)]
	[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
	void BurnerFinalization();

	[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
	[DispId(8)]
	void BurnerInitializing();

	[DispId(9)]
	[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
	void BurnerCompleted();

	[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
	[DispId(10)]
	void BurnerStartBurning();

	/// <summary>
	/// Carries two counts in one call, files first and directories second. Dispatch passes
	/// arguments by position, so swapping the parameters would swap the values handlers see.
	/// </summary>
	[DispId(11)]
	[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
	void FileSystemInfo([In] int lFilesToBurn, [In] int lDirsToBurn);

	[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
	[DispId(12)]
	void FileSystemAddTree([In][MarshalAs(UnmanagedType.BStr)] string sTree);

	[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
	[DispId(13)]
	void FileSystemAddFile([In][MarshalAs(UnmanagedType.BStr)] string sFile);

	[DispId(14)]
	[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
	void FileSystemAddImage([In][MarshalAs(UnmanagedType.BStr)] string sImage);
}
/// <summary>
/// Main incoming interface of the control. With no InterfaceType attribute it is treated as dual,
/// so early-bound calls go through the vtable. The declaration order of its methods must therefore
/// match the component's slot order, and inserting, removing or reordering a method would call the
/// wrong native function.
/// </summary>
[ComImport]
[TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
[Guid("DBB6A183-7E6C-4E4E-AB14-0F7FF6818A89")]
public interface _cBurner
{
	/// <summary>
	/// These DispIds match those used for the same members on cBurnerClass and cBurner___v0, so
	/// late-bound callers reach the same method whichever interface they go through.
	/// </summary>
	[DispId(1610809351)]
	[MethodImpl(MethodImplOptions.InternalCall)]
	[return: MarshalAs(UnmanagedType.BStr)]
	string DriveName([In] int lDriveIndex);

	[DispId(1610809352)]
	[MethodImpl(MethodImplOptions.InternalCall)]
	[return: MarshalAs(UnmanagedType.BStr)]
	string DriveLetter([In] int lDriveIndex);

	/// <summary>
	/// Unlike the callbacks, these methods are not PreserveSig. A failing HRESULT is raised as a
	/// COMException, and the returned int is the method's separate retval, not the HRESULT.
	/// </summary>
	[DispId(1610809353)]
	[MethodImpl(MethodImplOptions.InternalCall)]
	int DriveOpen([In] int lDriveIndex);

	[DispId(1610809354)]
	[MethodImpl(MethodImplOptions.InternalCall)]
	int DriveClose([In] int lDriveIndex);

	[DispId(1610809355)]
	[MethodImpl(MethodImplOptions.InternalCall)]
	void FileSystemAddFile([In][MarshalAs(UnmanagedType.BStr)] string sFile);

	[DispId(1610809356)]
	[MethodImpl(MethodImplOptions.InternalCall)]
	void FileSystemAddTree([In][MarshalAs(UnmanagedType.BStr)] string sDir);

	[MethodImpl(MethodImplOptions.InternalCall)]
	[DispId(1610809357)]
	int myHwnd();

	[DispId(1610809359)]
	[MethodImpl(MethodImplOptions.InternalCall)]
	void FileSystemClear();

	[DispId(1610809360)]
	[MethodImpl(MethodImplOptions.InternalCall)]
	int CancelBurn();

	[MethodImpl(MethodImplOptions.InternalCall)]
	[DispId(1610809362)]
	int BurnImage([In][MarshalAs(UnmanagedType.BStr)] string sImagePath, [In] int lDriveIndex);

	[MethodImpl(MethodImplOptions.InternalCall)]
	[DispId(1610809363)]
	int BurnDisc([In] int lDriveIndex);

	/// <summary>
	/// The Optional attribute lets a managed caller omit sKey; what the component does without a
	/// key is decided on the COM side.
	/// </summary>
	[DispId(1610809367)]
	[MethodImpl(MethodImplOptions.InternalCall)]
	int Init([Optional][MarshalAs(UnmanagedType.BStr)][In] string sKey);

	[DispId(1610809368)]
	[MethodImpl(MethodImplOptions.InternalCall)]
	int DeInit();

	[DispId(1610809374)]
	[MethodImpl(MethodImplOptions.InternalCall)]
	void About();
}
/// <summary>
/// Coclass that COM activation creates from the GUID on this class when it is constructed with new.
/// ClassInterfaceType.None means no class interface is generated, so callers work through the
/// implemented interfaces or this class's own members. The null-separated string in
/// ComSourceInterfaces names __cBurner as the single source interface, ended by the double null.
/// </summary>
[ComImport]
[TypeLibType(TypeLibTypeFlags.FControl)]
[Guid("473CE426-3DC5-4024-9ED1-8E2800B2E922")]
[ClassInterface(ClassInterfaceType.None)]
[ComSourceInterfaces("Burner_ActiveX.__cBurner\0\0")]
public class cBurnerClass : _cBurner, cBurner, __cBurner_Event
{
	/// <summary>
	/// Each of these is extern with InternalCall and no body; the runtime supplies the
	/// implementation and routes the call to the COM object's member with the same DispId.
	/// </summary>
	[MethodImpl(MethodImplOptions.InternalCall)]
	[return: MarshalAs(UnmanagedType.BStr)]
	[DispId(1610809351)]
	public virtual extern string DriveName([In] int lDriveIndex);

	[DispId(1610809352)]
	[MethodImpl(MethodImplOptions.InternalCall)]
	[return: MarshalAs(UnmanagedType.BStr)]
	public virtual extern string DriveLetter([In] int lDriveIndex);

	[MethodImpl(MethodImplOptions.InternalCall)]
	[DispId(1610809353)]
	public virtual extern int DriveOpen([In] int lDriveIndex);

	[DispId(1610809354)]
	[MethodImpl(MethodImplOptions.InternalCall)]
	public virtual extern int DriveClose([In] int lDriveIndex);

	[MethodImpl(MethodImplOptions.InternalCall)]
	[DispId(1610809355)]
	public virtual extern void FileSystemAddFile([In][MarshalAs(UnmanagedType.BStr)] string sFile);

	[MethodImpl(MethodImplOptions.InternalCall)]
	[DispId(1610809356)]
	public virtual extern void FileSystemAddTree([In][MarshalAs(UnmanagedType.BStr)] string sDir);

	[DispId(1610809357)]
	[MethodImpl(MethodImplOptions.InternalCall)]
	public virtual extern int myHwnd();

	[MethodImpl(MethodImplOptions.InternalCall)]
	[DispId(1610809359)]
	public virtual extern void FileSystemClear();

	[MethodImpl(MethodImplOptions.InternalCall)]
	[DispId(1610809360)]
	public virtual extern int CancelBurn();

	[DispId(1610809362)]
	[MethodImpl(MethodImplOptions.InternalCall)]
	public virtual extern int BurnImage([In][MarshalAs(UnmanagedType.BStr)] string sImagePath, [In] int lDriveIndex);

	[DispId(1610809363)]
	[MethodImpl(MethodImplOptions.InternalCall)]
	public virtual extern int BurnDisc([In] int lDriveIndex);

	[DispId(1610809367)]
	[MethodImpl(MethodImplOptions.InternalCall)]
	public virtual extern int Init([Optional][MarshalAs(UnmanagedType.BStr)][In] string sKey);

	[DispId(1610809368)]
	[MethodImpl(MethodImplOptions.InternalCall)]
	public virtual extern int DeInit();

	[MethodImpl(MethodImplOptions.InternalCall)]
	[DispId(1610809374)]
	public virtual extern void About();

	/// <summary>
	/// Adding a handler to one of these events makes the runtime attach a sink to the control's
	/// __cBurner connection point. The event then fires whenever the control calls the matching
	/// source method.
	/// </summary>
	public virtual extern event __cBurner_BurnerErrorEventHandler BurnerError;
	public virtual extern event __cBurner_BurnerDoneBurnEventHandler BurnerDoneBurn;
	public virtual extern event __cBurner_BurnerCanceledEventHandler BurnerCanceled;
	public virtual extern event __cBurner_BurnerEndEventHandler BurnerEnd;
	public virtual extern event __cBurner_BurnerCheckingEventHandler BurnerChecking;
	public virtual extern event __cBurner_BurnerWritingEventHandler BurnerWriting;
	public virtual extern event __cBurner_BurnerFinalizationEventHandler BurnerFinalization;
	public virtual extern event __cBurner_BurnerInitializingEventHandler BurnerInitializing;
	public virtual extern event __cBurner_BurnerCompletedEventHandler BurnerCompleted;
	public virtual extern event __cBurner_BurnerStartBurningEventHandler BurnerStartBurning;
	public virtual extern event __cBurner_FileSystemInfoEventHandler FileSystemInfo;
	/// <summary>
	/// These two events carry an Event suffix because the class already has methods named
	/// FileSystemAddTree and FileSystemAddFile, and C# does not allow an event and a method with
	/// the same name in one class. Their delegate types still correspond to the FileSystemAddTree
	/// and FileSystemAddFile callbacks of __cBurner.
	/// </summary>
	public virtual extern event __cBurner_FileSystemAddTreeEventHandler FileSystemAddTreeEvent;
	public virtual extern event __cBurner_FileSystemAddFileEventHandler FileSystemAddFileEvent;
	public virtual extern event __cBurner_FileSystemAddImageEventHandler FileSystemAddImage;
}
/// <summary>
/// Alternative incoming interface that adds properties to the method set of _cBurner. It is also
/// dual by default, so member order fixes its vtable layout, and each property accessor takes its
/// own slot in declared order.
/// </summary>
[ComImport]
[TypeLibType(TypeLibTypeFlags.FHidden)]
[Guid("0E902B07-FAEC-45C1-8876-6CFCBAFF3792")]
public interface cBurner___v0
{
	[DispId(1610809351)]
	[MethodImpl(MethodImplOptions.InternalCall)]
	[return: MarshalAs(UnmanagedType.BStr)]
	string DriveName([In] int lDriveIndex);

	[DispId(1610809352)]
	[return: MarshalAs(UnmanagedType.BStr)]
	[MethodImpl(MethodImplOptions.InternalCall)]
	string DriveLetter([In] int lDriveIndex);

	[DispId(1610809353)]
	[MethodImpl(MethodImplOptions.InternalCall)]
	int DriveOpen([In] int lDriveIndex);

	[DispId(1610809354)]
	[MethodImpl(MethodImplOptions.InternalCall)]
	int DriveClose([In] int lDriveIndex);

	/// <summary>
	/// Read-only: only a getter is declared, so assigning this property from managed code does not
	/// compile.
	/// </summary>
	[DispId(1745027078)]
	bool IsBurning
	{
		[DispId(1745027078)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		get;
	}

	/// <summary>
	/// The getter and setter share one DispId, as COM property accessors do. BSTR marshaling on
	/// each side converts between a managed string and the native wide-character string.
	/// </summary>
	[DispId(1745027077)]
	string BurnerAppName
	{
		[DispId(1745027077)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.BStr)]
		get;
		[DispId(1745027077)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[param: In]
		[param: MarshalAs(UnmanagedType.BStr)]
		set;
	}

	[DispId(1745027076)]
	string FileSystemVolumeName
	{
		[DispId(1745027076)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.BStr)]
		get;
		[DispId(1745027076)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[param: In]
		[param: MarshalAs(UnmanagedType.BStr)]
		set;
	}

	/// <summary>
	/// A bool in a COM interface signature is marshaled as VARIANT_BOOL by default, so the value
	/// crosses as the COM boolean type, not as a one-byte C# bool.
	/// </summary>
	[DispId(1745027075)]
	bool FileSystemTypeISO
	{
		[DispId(1745027075)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		get;
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1745027075)]
		[param: In]
		set;
	}

	[DispId(1745027074)]
	bool FileSystemTypeJOLIET
	{
		[DispId(1745027074)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		get;
		[param: In]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1745027074)]
		set;
	}

	[DispId(1745027073)]
	bool FileSystemTypeUDF
	{
		[DispId(1745027073)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		get;
		[param: In]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1745027073)]
		set;
	}

	/// <summary>
	/// Typed as object and marshaled as a VARIANT (UnmanagedType.Struct), so the managed value's
	/// runtime type depends on what the component returns, and a caller has to check it before
	/// casting.
	/// </summary>
	[DispId(1745027072)]
	object DriveCounter
	{
		[DispId(1745027072)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Struct)]
		get;
	}

	[DispId(1610809355)]
	[MethodImpl(MethodImplOptions.InternalCall)]
	void FileSystemAddFile([In][MarshalAs(UnmanagedType.BStr)] string sFile);

	[DispId(1610809356)]
	[MethodImpl(MethodImplOptions.InternalCall)]
	void FileSystemAddTree([In][MarshalAs(UnmanagedType.BStr)] string sDir);

	[DispId(1610809357)]
	[MethodImpl(MethodImplOptions.InternalCall)]
	int myHwnd();

	[MethodImpl(MethodImplOptions.InternalCall)]
	[DispId(1610809359)]
	void FileSystemClear();

	[DispId(1610809360)]
	[MethodImpl(MethodImplOptions.InternalCall)]
	int CancelBurn();

	[MethodImpl(MethodImplOptions.InternalCall)]
	[DispId(1610809362)]
	int BurnImage([In][MarshalAs(UnmanagedType.BStr)] string sImagePath, [In] int lDriveIndex);

	[DispId(1610809363)]
	[MethodImpl(MethodImplOptions.InternalCall)]
	int BurnDisc([In] int lDriveIndex);

	/// <summary>
	/// Same optional key parameter as Init on _cBurner; the different order of its attributes has
	/// no effect on marshaling.
	/// </summary>
	[DispId(1610809367)]
	[MethodImpl(MethodImplOptions.InternalCall)]
	int Init([MarshalAs(UnmanagedType.BStr)][Optional][In] string sKey);

	[DispId(1610809368)]
	[MethodImpl(MethodImplOptions.InternalCall)]
	int DeInit();

	[DispId(1610809374)]
	[MethodImpl(MethodImplOptions.InternalCall)]
	void About();
}
/// <summary>
/// Delegate types for the events of cBurnerClass, one per __cBurner callback with the same
/// parameter list. ComVisible(false) keeps them out of what this assembly exposes to COM.
/// </summary>
[ComVisible(false)]
public delegate void __cBurner_BurnerCanceledEventHandler();

[ComVisible(false)]
public delegate void __cBurner_BurnerCheckingEventHandler();

[ComVisible(false)]
public delegate void __cBurner_BurnerCompletedEventHandler();

[ComVisible(false)]
public delegate void __cBurner_BurnerDoneBurnEventHandler();

[ComVisible(false)]
public delegate void __cBurner_BurnerEndEventHandler();

/// <summary>
/// The ref parameter preserves the two-way marshaling of the BurnerError callback, so a handler's
/// assignment to sErrDescription reaches the control.
/// </summary>
[ComVisible(false)]
public delegate void __cBurner_BurnerErrorEventHandler([In][MarshalAs(UnmanagedType.BStr)] string lErrReturn, [Out][In][MarshalAs(UnmanagedType.BStr)] ref string sErrDescription);

[ComVisible(false)]
public delegate void __cBurner_BurnerFinalizationEventHandler();

[ComVisible(false)]
public delegate void __cBurner_BurnerInitializingEventHandler();

[ComVisible(false)]
public delegate void __cBurner_BurnerStartBurningEventHandler();

/// <summary>
/// The int is passed through unchanged from the BurnerWriting callback.
/// </summary>
[ComVisible(false)]
public delegate void __cBurner_BurnerWritingEventHandler([In] int lPercent);

[ComVisible(false)]
public delegate void __cBurner_FileSystemAddFileEventHandler([In][MarshalAs(UnmanagedType.BStr)] string sFile);

[ComVisible(false)]
public delegate void __cBurner_FileSystemAddImageEventHandler([In][MarshalAs(UnmanagedType.BStr)] string sImage);

[ComVisible(false)]
public delegate void __cBurner_FileSystemAddTreeEventHandler([In][MarshalAs(UnmanagedType.BStr)] string sTree);

/// <summary>
/// Parameter order matches FileSystemInfo in __cBurner, files first and directories second;
/// reversing it here would swap the counts handlers receive.
/// </summary>
[ComVisible(false)]
public delegate void __cBurner_FileSystemInfoEventHandler([In] int lFilesToBurn, [In] int lDirsToBurn);
