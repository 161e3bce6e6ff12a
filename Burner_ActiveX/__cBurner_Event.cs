using System.Runtime.InteropServices;

namespace Burner_ActiveX;


/// <summary>
/// .NET view of the outgoing interface __cBurner: one event for each of its methods. The
/// ComEventInterface attribute names __cBurner_EventProvider as the class that implements it over
/// the control's connection point. The two events that share a name with a method of _cBurner
/// carry the suffix Event, as on the form's control, since a class cannot hold a method and an
/// event of one name.
/// </summary>
[ComVisible(false)]
[TypeLibType(TypeLibTypeFlags.FHidden)]
[ComEventInterface(typeof(__cBurner), typeof(__cBurner_EventProvider))]
public interface __cBurner_Event
{
	event __cBurner_BurnerErrorEventHandler BurnerError;
	event __cBurner_BurnerDoneBurnEventHandler BurnerDoneBurn;
	event __cBurner_BurnerCanceledEventHandler BurnerCanceled;
	event __cBurner_BurnerEndEventHandler BurnerEnd;
	event __cBurner_BurnerCheckingEventHandler BurnerChecking;
	event __cBurner_BurnerWritingEventHandler BurnerWriting;
	event __cBurner_BurnerFinalizationEventHandler BurnerFinalization;
	event __cBurner_BurnerInitializingEventHandler BurnerInitializing;
	event __cBurner_BurnerCompletedEventHandler BurnerCompleted;
	event __cBurner_BurnerStartBurningEventHandler BurnerStartBurning;
	event __cBurner_FileSystemInfoEventHandler FileSystemInfo;
	event __cBurner_FileSystemAddTreeEventHandler FileSystemAddTreeEvent;
	event __cBurner_FileSystemAddFileEventHandler FileSystemAddFileEvent;
	event __cBurner_FileSystemAddImageEventHandler FileSystemAddImage;
}
/// <summary>
/// Coclass interface: the default interface _cBurner together with the events, created as
/// cBurnerClass. It shares the default interface's Guid.
/// </summary>
[ComImport]
[Guid("DBB6A183-7E6C-4E4E-AB14-0F7FF6818A89")]
[CoClass(typeof(cBurnerClass))]
public interface cBurner : _cBurner, __cBurner_Event
{
}
