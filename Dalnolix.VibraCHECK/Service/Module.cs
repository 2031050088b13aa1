/*
 * Native interop and worker-thread plumbing for a device reached through the FTDI D2XX USB driver.
 * The extern declarations bind the D2XX calls, kernel32 synchronization and the MSVCR71 C runtime.
 * The managed helpers convert device bytes, copy strings into fixed native buffers and check
 * analysis records. The Mtr and Srv worker loops each pair an end event with a start event: a loop
 * signals its end event, blocks until its start event is set, runs work and repeats. The Init
 * methods create those events, and the Srv work dispatches on m_VckSrvFunction, storing a result
 * before raising a VCKService finish event.
 */
using System;
using System.Runtime.InteropServices;
using System.Security;
using System.Threading;
using Dalnolix.VibraCHECK.Entity;
namespace Dalnolix.VibraCHECK.Service
{
    partial class Module
    {
        /// <summary>
        /// SuppressUnmanagedCodeSecurity skips the runtime's stack walk for the unmanaged-code
        /// permission on each call.
        /// </summary>
        [SuppressUnmanagedCodeSecurity]
        [DllImport("MSVCR71.dll", CallingConvention = CallingConvention.Cdecl)]
        public static extern unsafe Module.tm* _localtime64([In] long* p0);
        [SuppressUnmanagedCodeSecurity]
        [DllImport("MSVCR71.dll", CallingConvention = CallingConvention.Cdecl)]
        public static extern unsafe sbyte* strncpy([In, Out] sbyte* p0, [In] sbyte* p1, [In] uint p2);
        /// <summary>
        /// The D2XX functions return an FT_STATUS code, where 0 means success.
        /// </summary>
        [SuppressUnmanagedCodeSecurity]
        [DllImport("FTD2XX.dll", CallingConvention = CallingConvention.StdCall)]
        public static extern unsafe uint FT_Read([In] void* p0, [In, Out] void* p1, [In] uint p2, [In, Out] uint* p3);
        [SuppressUnmanagedCodeSecurity]
        [DllImport("FTD2XX.dll", CallingConvention = CallingConvention.StdCall)]
        public static extern unsafe uint FT_Write([In] void* p0, [In, Out] void* p1, [In] uint p2, [In, Out] uint* p3);
        [SuppressUnmanagedCodeSecurity]
        [DllImport("FTD2XX.dll", CallingConvention = CallingConvention.StdCall)]
        public static extern unsafe uint FT_SetTimeouts([In] void* p0, [In] uint p1, [In] uint p2);
        [SuppressUnmanagedCodeSecurity]
        [DllImport("kernel32.dll", CallingConvention = CallingConvention.StdCall)]
        public static extern unsafe void LeaveCriticalSection([In] Module._RTL_CRITICAL_SECTION* p0);
        [SuppressUnmanagedCodeSecurity]
        [DllImport("kernel32.dll", CallingConvention = CallingConvention.StdCall)]
        public static extern unsafe void EnterCriticalSection([In] Module._RTL_CRITICAL_SECTION* p0);
        [SuppressUnmanagedCodeSecurity]
        [DllImport("FTD2XX.dll", CallingConvention = CallingConvention.StdCall)]
        public static extern unsafe uint FT_Open([In] int p0, [In, Out] void** p1);
        [SuppressUnmanagedCodeSecurity]
        [DllImport("FTD2XX.dll", CallingConvention = CallingConvention.StdCall)]
        public static extern unsafe uint FT_Close([In] void* p0);
        [SuppressUnmanagedCodeSecurity]
        [DllImport("kernel32.dll", CallingConvention = CallingConvention.StdCall)]
        public static extern void Sleep([In] uint p0);
        [SuppressUnmanagedCodeSecurity]
        [DllImport("MSVCR71.dll", CallingConvention = CallingConvention.Cdecl)]
        public static extern unsafe int strcmp([In] sbyte* p0, [In] sbyte* p1);
        [SuppressUnmanagedCodeSecurity]
        [DllImport("FTD2XX.dll", CallingConvention = CallingConvention.StdCall)]
        public static extern unsafe uint FT_SetUSBParameters([In] void* p0, [In] uint p1, [In] uint p2);
        [SuppressUnmanagedCodeSecurity]
        [DllImport("FTD2XX.dll", CallingConvention = CallingConvention.StdCall)]
        public static extern unsafe uint FT_SetLatencyTimer([In] void* p0, [In] byte p1);
        [SuppressUnmanagedCodeSecurity]
        [DllImport("FTD2XX.dll", CallingConvention = CallingConvention.StdCall)]
        public static extern unsafe uint FT_SetDataCharacteristics([In] void* p0, [In] byte p1, [In] byte p2, [In] byte p3);
        [SuppressUnmanagedCodeSecurity]
        [DllImport("FTD2XX.dll", CallingConvention = CallingConvention.StdCall)]
        public static extern unsafe uint FT_SetBaudRate([In] void* p0, [In] uint p1);
        [SuppressUnmanagedCodeSecurity]
        [DllImport("MSVCR71.dll", CallingConvention = CallingConvention.Cdecl)]
        public static extern int _finite([In] double p0);
        [SuppressUnmanagedCodeSecurity]
        [DllImport("kernel32.dll", CallingConvention = CallingConvention.StdCall)]
        public static extern unsafe int SetEvent([In] void* p0);
        [SuppressUnmanagedCodeSecurity]
        [DllImport("kernel32.dll", CallingConvention = CallingConvention.StdCall)]
        public static extern unsafe uint WaitForSingleObject([In] void* p0, [In] uint p1);
        [SuppressUnmanagedCodeSecurity]
        [DllImport("kernel32.dll", CallingConvention = CallingConvention.StdCall)]
        public static extern unsafe int TryEnterCriticalSection([In] Module._RTL_CRITICAL_SECTION* p0);
        /// <summary>
        /// Signals the first object and waits on the second in one step. The threads pass
        /// uint.MaxValue, which is INFINITE, and a return of 0 is WAIT_OBJECT_0.
        /// </summary>
        [SuppressUnmanagedCodeSecurity]
        [DllImport("kernel32.dll", CallingConvention = CallingConvention.StdCall)]
        public static extern unsafe uint SignalObjectAndWait([In] void* p0, [In] void* p1, [In] uint p2, [In] int p3);
        /// <summary>
        /// The mangled entry points are the C++ global operator delete and operator new of that
        /// runtime.
        /// </summary>
        [SuppressUnmanagedCodeSecurity]
        [DllImport("MSVCR71.dll", CallingConvention = CallingConvention.Cdecl, EntryPoint = "??3@YAXPAX@Z")]
        public static extern unsafe void delete([In] void* p0);
        [SuppressUnmanagedCodeSecurity]
        [DllImport("MSVCR71.dll", CallingConvention = CallingConvention.Cdecl, EntryPoint = "??2@YAPAXI@Z")]
        public static extern unsafe void* @new([In] uint p0);
        [SuppressUnmanagedCodeSecurity]
        [DllImport("MSVCR71.dll", CallingConvention = CallingConvention.Cdecl)]
        public static extern unsafe long _time64([In, Out] long* p0);
        [SuppressUnmanagedCodeSecurity]
        [DllImport("MSVCR71.dll", CallingConvention = CallingConvention.Cdecl)]
        public static extern unsafe int @remove([In] sbyte* p0);
        [SuppressUnmanagedCodeSecurity]
        [DllImport("MSVCR71.dll", CallingConvention = CallingConvention.Cdecl)]
        public static extern unsafe int fclose([In, Out] Module._iobuf* p0);
        [SuppressUnmanagedCodeSecurity]
        [DllImport("MSVCR71.dll", CallingConvention = CallingConvention.Cdecl)]
        public static extern unsafe uint fwrite([In] void* p0, [In] uint p1, [In] uint p2, [In, Out] Module._iobuf* p3);
        [SuppressUnmanagedCodeSecurity]
        [DllImport("MSVCR71.dll", CallingConvention = CallingConvention.Cdecl)]
        public static extern unsafe Module._iobuf* fopen([In] sbyte* p0, [In] sbyte* p1);
        [SuppressUnmanagedCodeSecurity]
        [DllImport("MSVCR71.dll", CallingConvention = CallingConvention.Cdecl)]
        public static extern unsafe int fseek([In, Out] Module._iobuf* p0, [In] int p1, [In] int p2);
        [SuppressUnmanagedCodeSecurity]
        [DllImport("MSVCR71.dll", CallingConvention = CallingConvention.Cdecl)]
        public static extern unsafe int strncmp([In] sbyte* p0, [In] sbyte* p1, [In] uint p2);
        [SuppressUnmanagedCodeSecurity]
        [DllImport("MSVCR71.dll", CallingConvention = CallingConvention.Cdecl)]
        public static extern unsafe uint fread([In, Out] void* p0, [In] uint p1, [In] uint p2, [In, Out] Module._iobuf* p3);
        [SuppressUnmanagedCodeSecurity]
        [DllImport("kernel32.dll", CallingConvention = CallingConvention.StdCall)]
        public static extern unsafe void InitializeCriticalSection([In, Out] Module._RTL_CRITICAL_SECTION* p0);
        [SuppressUnmanagedCodeSecurity]
        [DllImport("kernel32.dll", CallingConvention = CallingConvention.StdCall)]
        public static extern unsafe void* CreateEventA([In] Module._SECURITY_ATTRIBUTES* p0, [In] int p1, [In] int p2, [In] sbyte* p3);
        /// <summary>
        /// _beginthread runs p0 on a new thread with stack size p1 and argument p2. VCKMtrThread
        /// and VCKSrvThread take the single void* argument that form passes.
        /// </summary>
        [SuppressUnmanagedCodeSecurity]
        [DllImport("MSVCR71.dll", CallingConvention = CallingConvention.Cdecl, EntryPoint = "_beginthread")]
        public static extern unsafe int BeginThread([In] void* p0, [In] uint p1, [In] void* p2);
        
		/// <summary>
		/// Reads three bytes, most significant first, as a signed 24-bit value. Bytes 00 01 00 give
		/// 256. Bytes FF FF FE give 16777214, and because the first byte is negative as an sbyte,
		/// the top eight bits are set, giving -2.
		/// </summary>
		public static unsafe int word2long(Module.strU24* Src)
		{
			int num;
			byte b = *(byte*)Src;
			num = ((int)b * 256 + (int)(*(byte*)((IntPtr)Src + 1))) * 256 + (int)(*(byte*)((IntPtr)Src + 2));
			if ((sbyte)b < 0)
			{
				num |= -16777216;
			}
			return num;
		}
		/// <summary>
		/// Start events begin unsignaled, so a worker blocks until work is posted.
		/// </summary>
		public static unsafe void InitMtrStrEvent()
		{
			Module.m_VckMtrStrEvent = new AutoResetEvent(false);
		}
		/// <summary>
		/// End events begin signaled, so they read as idle before the worker first signals them.
		/// </summary>
		public static unsafe void InitMtrEndEvent()
		{
			Module.m_VckMtrEndEvent = new AutoResetEvent(true);
		}
		public static unsafe void InitSrvStrEvent()
		{
			Module.m_VckSrvStrEvent = new AutoResetEvent(false);
		}
		public static unsafe void InitSrvEndEvent()
		{
			Module.m_VckSrvEndEvent = new AutoResetEvent(true);
		}
		/// <summary>
		/// Copies at most Len - 1 ANSI characters and always writes a terminator at Dest[Len - 1],
		/// so Dest must hold Len bytes and Len must be at least 1. With Len 8 and "ABCDEFGHIJ",
		/// Dest ends as "ABCDEFG" and a zero. The temporary ANSI copy is freed before returning.
		/// </summary>
		public static unsafe void Strncpy([Out] sbyte* Dest, string Scr, int Len)
		{
			IntPtr intPtr = Marshal.StringToHGlobalAnsi(Scr);
            IntPtr intPtr2 = intPtr;
            // strncpy pads with zeros when the source is shorter and writes no terminator when it
            // is longer; the next line supplies that terminator.
            Module.strncpy(Dest, (sbyte*)((void*)intPtr2), (uint)(Len - 1));
            *(sbyte*)((long)(IntPtr)Dest + (long)(Len - 1)) = 0;
			Marshal.FreeHGlobal(intPtr2);
		}
		public static unsafe void VCKClose()
		{
			Module.FT_Close(Module.m_VckHandle);
		}
        /// <summary>
        /// Runs on its own thread. While the wait succeeds, it calls VCKMtr repeatedly as long as
        /// m_DoMotor stays set, then calls VCKMtrFin and waits for the next start.
        /// </summary>
        public static unsafe void VCKMtrThread(void* __unnamed000)
		{
			if (Module.SignalObjectAndWait(Module.m_VckMtrEndEvent, Module.m_VckMtrStrEvent, uint.MaxValue, 0) == 0u)
			{
				do
				{
					while (Module.m_DoMotor)
					{
						Module.VCKMtr();
						// Waits up to 25 × 10 ms = 250 ms between VCKMtr calls but checks
						// m_DoMotor every 10 ms, so clearing the flag ends the pause within about
						// one tick.
						int num = 0;
						while (Module.m_DoMotor && num < 25)
						{
							Thread.Sleep(10);
							num++;
						}
					}
					// The run is over: the collector is closed and OnDisconnected raised.
					Module.VCKMtrFin();
				}
				while (Module.SignalObjectAndWait(Module.m_VckMtrEndEvent, Module.m_VckMtrStrEvent, uint.MaxValue, 0) == 0u);
			}
		}
		
		/// <summary>
		/// A record counts as an error unless four checks pass: the short at offset 2 is 0 or 1,
		/// the ushort count at offset 4 is nonzero, the low 24 bits of the int at offset 22 plus
		/// three bytes per item fit in MaxSize, and, when the int at offset 12 is positive, the
		/// float at offset 18 is finite.
		/// </summary>
		public static unsafe bool VCKSrvAnlError(Module.strRegistroAnalisis* ra, uint MaxSize)
		{
			short num = *(short*)((IntPtr)ra + 2);
			short num2 = num;
			bool result;
			switch (num2)
			{
			case 0:
			case 1:
			{
				ushort num3 = *(ushort*)((IntPtr)ra + 4);
				if (num3 == 0)
				{
					result = true;
					return result;
				}
				// The mask keeps the low 24 bits. A value of 100 with a count of 50 gives 100 +
				// 150 = 250, which is an error when MaxSize is 240. The three bytes per item match
				// VckAnalisis.AnlSize.
				if ((uint)((*(int*)((IntPtr)ra + 22) & 16777215) + (int)num3 * 3) > MaxSize)
				{
					result = true;
					return result;
				}
				// _finite returns 0 for infinity and NaN, so such a float marks the record as an
				// error.
				if (*(int*)((IntPtr)ra + 12) > 0 && Module._finite((double)(*(float*)((IntPtr)ra + 18))) == 0)
				{
					result = true;
					return result;
				}
				result = false;
				return result;
			}
			}
			result = true;
			return result;
		}
		/// <summary>
		/// Runs the same checks as the overload above, except for the bound against a buffer size.
		/// </summary>
		public static unsafe bool VCKSrvAnlError(Module.strRegistroAnalisis* ra)
		{
			short num = *(short*)((IntPtr)ra + 2);
			short num2 = num;
			bool result;
			switch (num2)
			{
			case 0:
			case 1:
				if (*(ushort*)((IntPtr)ra + 4) == 0)
				{
					result = true;
					return result;
				}
				if (*(int*)((IntPtr)ra + 12) > 0 && Module._finite((double)(*(float*)((IntPtr)ra + 18))) == 0)
				{
					result = true;
					return result;
				}
				result = false;
				return result;
			}
			result = true;
			return result;
		}
		/// <summary>
		/// Runs one job synchronously on the caller's thread. Codes 1 and 3 download and raise
		/// OnDLFinish, codes 2 and 4 upload and raise OnULFinish, and any other value does nothing
		/// and raises no event.
		/// </summary>
		public static void VCKSrv()
		{
			if (Module.m_VckSrvFunction == 1)
			{
				// The result is stored before the event is raised, so handlers can read it.
				Module.m_VckDLResultado = Module.VCKSrvDownLoad();
				VCKService.raise_OnDLFinish();
				return;
			}
			if (Module.m_VckSrvFunction == 3)
			{
				Module.m_VckDLResultado = Module.VCKSrvDownLoadToFile();
				VCKService.raise_OnDLFinish();
				return;
			}
			if (Module.m_VckSrvFunction == 2)
			{
				Module.m_VckULResultado = Module.VCKSrvUpLoad();
				VCKService.raise_OnULFinish();
				return;
			}
			if (Module.m_VckSrvFunction == 4)
			{
                Module.m_VckULResultado = Module.VCKSrvUpLoadFromFile();
                VCKService.raise_OnULFinish();
                return;
			}
		}
		/// <summary>
		/// Uses the same dispatch as VCKSrv, but on the worker thread, once per start signal.
		/// Signaling the end event before each wait marks the previous job as done.
		/// </summary>
		public static unsafe void VCKSrvThread(void* __unnamed000)
		{
			if (Module.SignalObjectAndWait(Module.m_VckSrvEndEvent, Module.m_VckSrvStrEvent, uint.MaxValue, 0) == 0u)
			{
				do
				{
					if (Module.m_VckSrvFunction == 1)
					{
						Module.m_VckDLResultado = Module.VCKSrvDownLoad();
						VCKService.raise_OnDLFinish();
					}
					else if (Module.m_VckSrvFunction == 3)
					{
						Module.m_VckDLResultado = Module.VCKSrvDownLoadToFile();
						VCKService.raise_OnDLFinish();
					}
					else if (Module.m_VckSrvFunction == 2)
					{
						Module.m_VckULResultado = Module.VCKSrvUpLoad();
						VCKService.raise_OnULFinish();
					}
					else if (Module.m_VckSrvFunction == 4)
					{
						Module.m_VckULResultado = Module.VCKSrvUpLoadFromFile();
						VCKService.raise_OnULFinish();
					}
				}
				while (Module.SignalObjectAndWait(Module.m_VckSrvEndEvent, Module.m_VckSrvStrEvent, uint.MaxValue, 0) == 0u);
			}
        }
    }
}
