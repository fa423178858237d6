/*
 * Startup and shutdown support for a mixed native and managed module. Initialize counts each load
 * and keeps a per-stage failure message in a GC handle held inside a native block. Cleanup and
 * DomainUnload undo a counted load, run exit callbacks, and call OnModuleLoadCountZero on the last
 * one. A reference-counted lock object and two exit-callback lists are set up by the _initatexit
 * methods, and lock users pair InitializeLock with ReleaseLock.
 */
using System;
using System.Diagnostics;
using System.Runtime.CompilerServices;
using System.Runtime.ConstrainedExecution;
using System.Runtime.InteropServices;
using System.Security;
using System.Threading;
using e;

internal partial class Module1
{
	/// <summary>
	/// [FixedAddressValueType] keeps each of these statics at one fixed address, so native code can
	/// hold pointers to them.
	/// </summary>
	[FixedAddressValueType]
	internal static Progress.State initializationStateOne;

	[FixedAddressValueType]
	internal static bool initializationFlag;

	[FixedAddressValueType]
	internal static Progress.State initializationStateTwo;

	[FixedAddressValueType]
	internal static Progress.State initializationStateThree;

	/// <summary>
	/// 0 or 1; DomainUnload sets it to 1 with Interlocked.Exchange, so its body runs once until
	/// ResetDomainUnloadEntered clears it.
	/// </summary>
	[FixedAddressValueType]
	internal static int domainUnloadEntered;

	[FixedAddressValueType]
	internal static int moduleInitialized;

	[FixedAddressValueType]
	internal static Progress.State initializationStateFour;

	/// <summary>
	/// Capacity of the domain exit list in entries, set to 32 by _initatexit_app_domain.
	/// </summary>
	[FixedAddressValueType]
	internal static ulong __exit_list_size_app_domain;

	/// <summary>
	/// Encoded start of the domain exit list; the end pointer starts equal to it, which marks the
	/// list as empty.
	/// </summary>
	[FixedAddressValueType]
	internal unsafe static delegate*<void>* __onexitbegin_app_domain;

	[FixedAddressValueType]
	internal unsafe static delegate*<void>* __onexitend_app_domain;

	/// <summary>
	/// Number of outstanding lock references; AddLockReference resets it to 0 when it creates the
	/// lock object.
	/// </summary>
	[FixedAddressValueType]
	internal static int lockReferenceCount;

	/// <summary>
	/// Raw GCHandle value read by GetLockHandle; SetLockHandle and AddLockReference set it to null.
	/// </summary>
	[FixedAddressValueType]
	internal unsafe static void* lockHandle;

	/// <summary>
	/// Windows pointer encoding; the exit-list pointers stored from it are encoded values, not raw
	/// addresses.
	/// </summary>
	[DllImport("KERNEL32.dll", EntryPoint = "EncodePointer")]
	[SecurityCritical]
	[ReliabilityContract(Consistency.WillNotCorruptState, Cer.Success)]
	[SuppressUnmanagedCodeSecurity]
	public unsafe static extern void* EncodePointer(void* Ptr);

	[DllImport("msvcr100.dll", EntryPoint = "_cexit", SetLastError = true, CallingConvention = CallingConvention.Cdecl)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	internal static extern void _cexit();

	/// <summary>
	/// uint.MaxValue marks that no DllMain reason is recorded; any other value counts as a reason.
	/// </summary>
	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool HasDllMainReason()
	{
		int num;
		if (!(__native_dllmain_reason == uint.MaxValue))
		{
			num = 1;
		}
		else
		{
			num = 0;
		}
		return num != 0;
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool IsProcessAttach()
	{
		return ((__native_dllmain_reason == 1) ? 1u : 0u) != 0;
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool IsProcessDetach()
	{
		return ((__native_dllmain_reason == 0) ? 1u : 0u) != 0;
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool HasVcclritReason()
	{
		int num;
		if (!(__native_vcclrit_reason == uint.MaxValue))
		{
			num = 1;
		}
		else
		{
			num = 0;
		}
		return num != 0;
	}

	/// <summary>
	/// True when no DllMain reason or a vcclrit reason is recorded; otherwise true only if the
	/// DllMain reason is neither attach (1) nor detach (0). For example, a reason of 1 gives false,
	/// and 2 gives true.
	/// </summary>
	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool IsSafeForManagedCode()
	{
		int num;
		if (!(__native_dllmain_reason == uint.MaxValue))
		{
			num = 1;
		}
		else
		{
			num = 0;
		}
		if (num == 0)
		{
			return true;
		}
		int num2;
		if (!(__native_vcclrit_reason == uint.MaxValue))
		{
			num2 = 1;
		}
		else
		{
			num2 = 0;
		}
		if (num2 != 0)
		{
			return true;
		}
		int num3;
		if (__native_dllmain_reason != 1 && __native_dllmain_reason != 0)
		{
			num3 = 1;
		}
		else
		{
			num3 = 0;
		}
		return num3 != 0;
	}

	internal static void ThrowNestedModuleLoadException(Exception innerException, Exception nestedException)
	{
		throw new ModuleLoadExceptionHandlerException("A nested exception occurred after the primary exception that caused the C++ module to fail to load.\n", innerException, nestedException);
	}

	internal static void ThrowModuleLoadException(string errorMessage)
	{
		throw new ModuleLoadException(errorMessage);
	}

	internal static void ThrowModuleLoadException(string errorMessage, Exception innerException)
	{
		throw new ModuleLoadException(errorMessage, innerException);
	}

	internal static void RegisterModuleUninitializer(EventHandler handler)
	{
		ModuleUninitializer._ModuleUninitializer.AddHandler(handler);
	}

	[SecuritySafeCritical]
	internal unsafe static int DoNothing(void* cookie)
	{
		GC.KeepAlive(int.MaxValue);
		return 0;
	}

	[SecuritySafeCritical]
	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool ShouldInitialize()
	{
		int num;
		// Initialization runs when ye() holds and firstInitializationDone is still false, or when
		// yf() holds, secondInitializationDone is false and native startup has not begun.
		if (!((ye() && !firstInitializationDone) || (yf() && !secondInitializationDone && __native_startup_state == __enative_startup_state.__uninitialized)))
		{
			num = 0;
		}
		else
		{
			num = 1;
		}
		return num != 0;
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool GetShutdownFlag()
	{
		return shutdownFlag;
	}

	/// <summary>
	/// Each Reset method returns its flag or state to the idle value: 0, false or
	/// Progress.State.INACTIVE.
	/// </summary>
	internal unsafe static void ResetModuleInitialized()
	{
		moduleInitialized = 0;
	}

	internal unsafe static void ResetDomainUnloadEntered()
	{
		domainUnloadEntered = 0;
	}

	internal unsafe static void ResetInitializationFlag()
	{
		initializationFlag = false;
	}

	internal unsafe static void ResetInitializationStateOne()
	{
		initializationStateOne = Progress.State.INACTIVE;
	}

	internal unsafe static void ResetInitializationStateThree()
	{
		initializationStateThree = Progress.State.INACTIVE;
	}

	internal unsafe static void ResetInitializationStateFour()
	{
		initializationStateFour = Progress.State.INACTIVE;
	}

	internal unsafe static void ResetInitializationStateTwo()
	{
		initializationStateTwo = Progress.State.INACTIVE;
	}

	/// <summary>
	/// Stores this stage's failure text in a's handle before the work, so a failure reported from
	/// that handle names this stage.
	/// </summary>
	[SecurityCritical]
	internal unsafe static void InitializeDefaultAppDomain(LanguageSupport* a)
	{
		SetHandleTarget((rs*)a, "The C++ module failed to load while attempting to initialize the default appdomain.\n");
		InitializeDefaultAppDomainCore();
	}

	[DebuggerStepThrough]
	[SecurityCritical]
	internal unsafe static void InitializeUninitializer(LanguageSupport* t)
	{
		SetHandleTarget((rs*)t, "The C++ module failed to load during registration for the unload events.\n");
		RegisterModuleUninitializer(new EventHandler(DomainUnload));
	}

	[SecurityCritical]
	internal unsafe static void RunAppExitCallback()
	{
		_app_exit_callback();
	}

	/// <summary>
	/// Clearing firstInitializationDone and secondInitializationDone lets ShouldInitialize return
	/// true again; the cookie is ignored and the result is always 0.
	/// </summary>
	[SecurityCritical]
	internal unsafe static int CleanUpProcess(void* cookie)
	{
		_exit_callback();
		firstInitializationDone = false;
		// _cexit runs only when cexitPending is set, and cexitPending is cleared with it, so the CRT
		// is never torn down twice through this path.
		if (cexitPending)
		{
			_cexit();
			__native_startup_state = __enative_startup_state.__uninitialized;
			cexitPending = false;
		}
		secondInitializationDone = false;
		return 0;
	}

	[PrePrepareMethod]
	[SecurityCritical]
	[ReliabilityContract(Consistency.WillNotCorruptState, Cer.Success)]
	internal unsafe static void DomainUnload(object source, EventArgs arguments)
	{
		// Interlocked.Exchange returns the previous value, so among concurrent callers only the
		// one that saw 0 enters.
		if (moduleInitialized != 0 && Interlocked.Exchange(ref domainUnloadEntered, 1) == 0)
		{
			// The decrement is captured before the callback runs, so only the caller that takes
			// moduleLoadCount to zero runs OnModuleLoadCountZero.
			bool num2 = Interlocked.Decrement(ref moduleLoadCount) == 0;
			_app_exit_callback();
			if (num2)
			{
				OnModuleLoadCountZero();
			}
		}
	}

	/// <summary>
	/// Undoes one counted load in the same order as DomainUnload. Any failure is rethrown as a
	/// nested load exception carrying innerException, and the second catch handles anything not
	/// caught as Exception.
	/// </summary>
	[ReliabilityContract(Consistency.WillNotCorruptState, Cer.Success)]
	[DebuggerStepThrough]
	[SecurityCritical]
	internal unsafe static void Cleanup(LanguageSupport* a, Exception innerException)
	{
		try
		{
			bool num = Interlocked.Decrement(ref moduleLoadCount) == 0;
			RunAppExitCallback();
			if (num)
			{
				OnModuleLoadCountZero();
			}
		}
		catch (Exception nestedException)
		{
			ThrowNestedModuleLoadException(innerException, nestedException);
		}
		catch
		{
			ThrowNestedModuleLoadException(innerException, null);
		}
	}

	/// <summary>
	/// Allocates the GC handle stored in a and returns a; it must run before SetHandleTarget or
	/// GetHandleTarget reads that slot.
	/// </summary>
	[SecurityCritical]
	internal unsafe static LanguageSupport* CreateLanguageSupport(LanguageSupport* a)
	{
		AllocateHandle((rs*)a);
		return a;
	}

	[SecurityCritical]
	internal unsafe static void DestroyLanguageSupport(LanguageSupport* a)
	{
		FreeHandle((rs*)a);
	}

	[ReliabilityContract(Consistency.WillNotCorruptState, Cer.Success)]
	[SecurityCritical]
	[DebuggerStepThrough]
	internal unsafe static void Initialize(LanguageSupport* a)
	{
		// The flag records whether moduleLoadCount was incremented, so Cleanup undoes only a load
		// that was actually counted.
		bool flag = false;
		RuntimeHelpers.PrepareConstrainedRegions();
		try
		{
			SetHandleTarget((rs*)a, "The C++ module failed to load.\n");
			// The work sits in the finally of an empty try: in a constrained region a thread abort
			// cannot cut a finally short, so the increment and setting flag happen together.
			RuntimeHelpers.PrepareConstrainedRegions();
			try
			{
			}
			finally
			{
				Interlocked.Increment(ref moduleLoadCount);
				flag = true;
			}
			InitializeCore(a);
		}
		catch (Exception innerException)
		{
			if (flag)
			{
				Cleanup(a, innerException);
			}
			// The message is the last text stored in a's handle, so it names the latest stage that
			// called SetHandleTarget.
			throw new ModuleLoadException(GetHandleTarget((rs*)a), innerException);
		}
		catch
		{
			if (flag)
			{
				Cleanup(a, null);
			}
			throw new ModuleLoadException(GetHandleTarget((rs*)a), null);
		}
	}

	/// <summary>
	/// GCHandle.Alloc(null) makes a normal handle with no target; its integer value is written to
	/// the first 8 bytes of a.
	/// </summary>
	[SecuritySafeCritical]
	[DebuggerStepThrough]
	internal unsafe static rs* AllocateHandle(rs* a)
	{
		IntPtr intPtr = (IntPtr)GCHandle.Alloc(null);
		long num = (long)intPtr.ToPointer();
		(*(long*)(a + 0L)) = num;
		return a;
	}

	/// <summary>
	/// Reads the handle from the first 8 bytes of a, frees it, then writes 0 there so a later read
	/// does not find a freed handle.
	/// </summary>
	[DebuggerStepThrough]
	[SecurityCritical]
	internal unsafe static void FreeHandle(rs* a)
	{
		IntPtr value2 = new IntPtr(*(long*)a);
		GCHandle gCHandle = (GCHandle)value2;
		gCHandle.Free();
		(*(long*)(a + 0L)) = 0L;
	}

	/// <summary>
	/// Replaces the handle's target with t and returns a; the handle must come from AllocateHandle.
	/// </summary>
	[DebuggerStepThrough]
	[SecurityCritical]
	internal unsafe static rs* SetHandleTarget(rs* a, string t)
	{
		IntPtr value = new IntPtr(*(long*)a);
		GCHandle gCHandle = (GCHandle)value;
		gCHandle.Target = t;
		return a;
	}

	[SecuritySafeCritical]
	internal unsafe static string GetHandleTarget(rs* a)
	{
		IntPtr value = new IntPtr(*(long*)a);
		GCHandle gCHandle = (GCHandle)value;
		return (string)gCHandle.Target;
	}

	[DebuggerStepThrough]
	[SecurityCritical]
	internal unsafe static ValueType GetLockHandle()
	{
		if (lockHandle != null)
		{
			IntPtr intPtr = new IntPtr(lockHandle);
			return GCHandle.FromIntPtr(intPtr);
		}
		return null;
	}

	[DebuggerStepThrough]
	[SecurityCritical]
	internal unsafe static void SetLockHandle(object value)
	{
		lockHandle = null;
		SetLockObject(value);
	}

	[DebuggerStepThrough]
	[SecuritySafeCritical]
	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool IsLockInitialized()
	{
		int num;
		if (GetLockObject() == null)
		{
			num = 0;
		}
		else
		{
			num = 1;
		}
		return num != 0;
	}

	/// <summary>
	/// The first reference creates a new lock object and resets the count, so it ends at 1; each
	/// later call adds 1.
	/// </summary>
	[DebuggerStepThrough]
	[SecurityCritical]
	internal unsafe static void AddLockReference()
	{
		if (!IsLockInitialized())
		{
			lockHandle = null;
			SetLockObject(new object());
			lockReferenceCount = 0;
		}
		lockReferenceCount++;
	}

	[DebuggerStepThrough]
	[SecurityCritical]
	internal static void ReleaseLockReference()
	{
		// FreeLockObject runs only when the count reaches exactly zero. Releasing more times than the
		// lock was added leaves the count negative.
		lockReferenceCount--;
		if (lockReferenceCount == 0)
		{
			FreeLockObject();
		}
	}

	/// <summary>
	/// Throws if the lock object was never created, since Monitor.Enter rejects null; TryEnterLock
	/// avoids that.
	/// </summary>
	[DebuggerStepThrough]
	[SecurityCritical]
	internal static void EnterLock()
	{
		Monitor.Enter(GetLockObject());
	}

	[DebuggerStepThrough]
	[SecurityCritical]
	internal static void ExitLock()
	{
		Monitor.Exit(GetLockObject());
	}

	[SecurityCritical]
	[return: MarshalAs(UnmanagedType.U1)]
	[DebuggerStepThrough]
	internal unsafe static bool TryEnterLock()
	{
		bool result = false;
		if (IsLockInitialized())
		{
			Monitor.Enter(GetLockObject());
			result = true;
		}
		return result;
	}

	[SecurityCritical]
	[DebuggerStepThrough]
	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool TryExitLock()
	{
		bool result = false;
		if (IsLockInitialized())
		{
			Monitor.Exit(GetLockObject());
			result = true;
		}
		return result;
	}

	/// <summary>
	/// Adds a reference and reports whether the lock object exists; each call needs a matching
	/// ReleaseLock.
	/// </summary>
	[SecurityCritical]
	[DebuggerStepThrough]
	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool InitializeLock()
	{
		AddLockReference();
		return IsLockInitialized();
	}

	/// <summary>
	/// Same counting as ReleaseLockReference: from 2 the count drops to 1 and the object stays;
	/// from 1 it drops to 0 and FreeLockObject runs.
	/// </summary>
	[SecurityCritical]
	[DebuggerStepThrough]
	internal unsafe static void ReleaseLock()
	{
		lockReferenceCount--;
		if (lockReferenceCount == 0)
		{
			FreeLockObject();
		}
	}

	/// <summary>
	/// Reserves 256 bytes for 32 exit entries, 8 bytes each in a 64-bit process, and stores the
	/// encoded start as both begin and end. Returns 1, or 0 when the lock cannot be set up.
	/// </summary>
	[SecurityCritical]
	[DebuggerStepThrough]
	internal unsafe static int _initatexit_m()
	{
		int result = 0;
		if (InitializeLock())
		{
			IntPtr intPtr = Marshal.AllocHGlobal(256);
			__onexitbegin_m = (delegate*<void>*)EncodePointer(intPtr.ToPointer());
			__onexitend_m = __onexitbegin_m;
			__exit_list_size_m = 32ul;
			result = 1;
		}
		return result;
	}

	/// <summary>
	/// Same setup for the domain list, but it returns 1 even when the lock cannot be set up.
	/// </summary>
	[SecurityCritical]
	[DebuggerStepThrough]
	internal unsafe static int _initatexit_app_domain()
	{
		if (InitializeLock() == true)
		{
			IntPtr intPtr = Marshal.AllocHGlobal(256);
			__onexitbegin_app_domain = (delegate*<void>*)EncodePointer(intPtr.ToPointer());
			__onexitend_app_domain = __onexitbegin_app_domain;
			__exit_list_size_app_domain = 32ul;
		}
		return 1;
	}

	[DebuggerStepThrough]
	internal static ModuleHandle GetModuleHandle()
	{
		return typeof(e.ThisModule).Module.ModuleHandle;
	}

	/// <summary>
	/// Treats the pointer's value as a metadata token, resolves it to a method in this module and
	/// returns that method's entry point.
	/// </summary>
	[DebuggerStepThrough]
	[SecurityCritical]
	internal unsafe static delegate*<void*> ResolveFunctionPointer(delegate*<void*> methodToken)
	{
		ModuleHandle moduleHandle = GetModuleHandle();
		RuntimeMethodHandle methodHandle = moduleHandle.ResolveMethodHandle((int)(nint)methodToken);
		IntPtr functionPointer = methodHandle.GetFunctionPointer();
		return (delegate*<void*>)functionPointer.ToPointer();
	}
}
