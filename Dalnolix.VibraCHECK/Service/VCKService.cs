/*
 * Exposes a device service as static members: cached collections, connection and transfer
 * notifications raised as static events, and calls that start background work by setting shared
 * fields on Module and signalling a Win32 event. Connect, DLInit and ULInit each check an "end"
 * event without waiting and refuse to start unless it is signalled. Cancel methods only set flags,
 * and results and counters are read back from Module fields afterwards. The static constructor
 * runs Init once, before any static member of the class is used.
 */
using System;
using System.Runtime.InteropServices;
using Dalnolix.VibraCHECK.Entity;

namespace Dalnolix.VibraCHECK.Service
{
	public partial class VCKService
	{
		#region Private Variables
		/// <summary>
		/// These fields start as null and the matching properties return them unchanged, so callers
		/// can receive null until they are assigned.
		/// </summary>
		internal static VckIdent m_Ident = null;

		internal static VckRutaColeccion m_Rutas = null;
		internal static VckMaquinaColeccion m_Maquinas = null;
		internal static VckPuntoColeccion m_Puntos = null;
		internal static VckAnalisisColeccion m_Analisis = null;
		#endregion

		#region Enums
		/// <summary>
		/// Aliases share values: Error_GeneralError equals Error (2) and Error_InvalidFile equals
		/// FileError (3), so both names compare equal after DLResultado casts the stored integer.
		/// </summary>
		public enum DLResult
		{
			OK,
			Cancel,
			Error,
			FileError,
			Error_GeneralError = Error,
			Error_InvalidFile = FileError
		}

		/// <summary>
		/// Aliases map onto the first five values, for example SinError is 0 and ErrorIdentificador
		/// is DataBaseError (4), so code can test either name.
		/// </summary>
		public enum ULResult
		{
			OK,
			Cancel,
			Error,
			FileError,
			FileType,
			DataBaseError,
			SinError = OK,
			ErrorInetrno = Error,
			ErrorAlLeerArchivo = FileError,
			ErrorArchivoInvalido = FileType,
			ErrorIdentificador = DataBaseError
		}
		#endregion

		#region Constructors
		static VCKService()
		{
			Init();
		}
		#endregion

		#region Events 
		public delegate void __Delegate_OnULProgress(Int32 Value);
		public static event __Delegate_OnULProgress OnULProgress;
		/// <summary>
		/// Synchronized on a static method locks the Type, so every raise_ helper here holds the
		/// same lock and handlers run on the raising thread inside it.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		protected internal static void raise_OnULProgress(Int32 Value) {
			if (OnULProgress != null) {
				OnULProgress(Value);
			}
		}
		public delegate void __Delegate_OnDLFinish();
		public static event __Delegate_OnDLFinish OnDLFinish;
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		protected internal static void raise_OnDLFinish() {
			if (OnDLFinish != null) {
				OnDLFinish();
			}
		}
		public delegate void __Delegate_OnDLProgress(Int32 Value);
		public static event __Delegate_OnDLProgress OnDLProgress;
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		protected internal static void raise_OnDLProgress(Int32 Value) {
			if (OnDLProgress != null) {
				OnDLProgress(Value);
			}
		}
		public delegate void __Delegate_OnDisconnected();
		public static event __Delegate_OnDisconnected OnDisconnected;
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		protected internal static void raise_OnDisconnected() {
			if (OnDisconnected != null) {
				OnDisconnected();
			}
		}
		public delegate void __Delegate_OnConnected();
		public static event __Delegate_OnConnected OnConnected;
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		protected internal static void raise_OnConnected() {
			if (OnConnected != null) {
				OnConnected();
			}
		}
		public delegate void __Delegate_OnULFinish();
		public static event __Delegate_OnULFinish OnULFinish;
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		protected internal static void raise_OnULFinish() {
			if (OnULFinish != null) {
				OnULFinish();
			}
		}
		public delegate void __Delegate_OnULAnalisisInit(Int32 AnlIdx);
		public static event __Delegate_OnULAnalisisInit OnULAnalisisInit;
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		protected internal static void raise_OnULAnalisisInit(Int32 AnlIdx) {
			if (OnULAnalisisInit != null) {
				OnULAnalisisInit(AnlIdx);
			}
		}
		/// <summary>
		/// The Valores array reference is passed to handlers as received.
		/// </summary>
		public delegate void __Delegate_OnULAnalisisFinish(Int32 AnlIdx, Single[] Valores);
		public static event __Delegate_OnULAnalisisFinish OnULAnalisisFinish;
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		protected internal static void raise_OnULAnalisisFinish(Int32 AnlIdx, Single[] Valores) {
			if (OnULAnalisisFinish != null) {
				OnULAnalisisFinish(AnlIdx, Valores);
			}
		}
		public delegate void __Delegate_OnULValoresFinish();
		public static event __Delegate_OnULValoresFinish OnULValoresFinish;
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		protected internal static void raise_OnULValoresFinish() {
			if (OnULValoresFinish != null) {
				OnULValoresFinish();
			}
		}
		/// <summary>
		/// Handlers may clear UpLoad through the ref argument to veto uploading this analysis.
		/// </summary>
		public delegate void __Delegate_OnULAnalisisEval(Int32 AnlIdx, Boolean Error, ref Boolean UpLoad);
		/// <summary>
		/// Handlers receive Error and can set UpLoad through the ref argument.
		/// </summary>
		public static event __Delegate_OnULAnalisisEval OnULAnalisisEval;
		/// <summary>
		/// The ref argument lets a handler change UpLoad after a date and time error.
		/// </summary>
		public delegate void __Delegate_OnULFechayHoraError(ref Boolean UpLoad);
		public static event __Delegate_OnULFechayHoraError OnULFechayHoraError;
		#endregion

		#region Shared Properties
		/// <summary>
		/// Reads Module.m_VckConectado directly on every call, with no caching.
		/// </summary>
		public static Boolean Conectado
		{
			get { return Module.m_VckConectado; }
		}

		public static VckIdent Ident
		{
			get { return m_Ident; }
		}

		public static VckRutaColeccion Rutas
		{
			get { return m_Rutas; }
		}

		public static VckMaquinaColeccion Maquinas
		{
			get { return m_Maquinas; }
		}

		public static VckPuntoColeccion Puntos
		{
			get { return m_Puntos; }
		}

		public static VckAnalisisColeccion Analisis
		{
			get { return m_Analisis; }
		}
		#endregion

		#region Shared Functions
		[return: MarshalAs(UnmanagedType.U1)]
		public unsafe static Boolean Connect()
		{
			// A zero timeout makes this a poll, and WaitForSingleObject returns 0 only when the
			// event is signalled. Any other result, such as a timeout or a failure, returns false
			// without touching any state.
			if (Module.WaitForSingleObject(Module.m_VckMtrEndEvent, 0) != 0)
				return false;

			// The flag is set before SetEvent so the woken side already sees m_DoMotor as true.
			Module.m_DoMotor = true;
			Module.SetEvent(Module.m_VckMtrStrEvent);

			return true;
		}

		/// <summary>
		/// Only clears the flag; it neither signals nor waits for the work to stop.
		/// </summary>
		public static void DisConnect()
		{
			Module.m_DoMotor = false;
		}

		[return: MarshalAs(UnmanagedType.U1)]
		public unsafe static Boolean DLInit()
		{
			if (Module.WaitForSingleObject(Module.m_VckSrvEndEvent, 0) != 0)
				return false;

			// Function code 1 selects download and code 2 selects upload. The cancel flag is reset
			// before signalling so that an earlier cancel cannot stop the new run.
			Module.m_VckSrvFunction = 1;
			Module.m_VckDLCancel = false;
			Module.SetEvent(Module.m_VckSrvStrEvent);

			return true;
		}

		public static void DLCancel()
		{
			Module.m_VckDLCancel = true;
		}

		/// <summary>
		/// The cast does no range check, so a stored value above 3 comes back as an unnamed
		/// DLResult.
		/// </summary>
		public static DLResult DLResultado()
		{
			return (DLResult)Module.m_VckDLResultado;
		}


		[return: MarshalAs(UnmanagedType.U1)]
		public unsafe static Boolean ULInit(Int32 db)
		{
			if (Module.WaitForSingleObject(Module.m_VckSrvEndEvent, 0) != 0)
				return false;

			Module.m_VckSrvFunction = 2;
			Module.m_VckULCancel = false;
			// db is stored before the start event is signalled so it is in place when the work
			// begins.
			Module.m_MTQdb = db;
			Module.SetEvent(Module.m_VckSrvStrEvent);

			return true;
		}

		public static void ULCancel()
		{
			Module.m_VckULCancel = true;
		}

		/// <summary>
		/// Returns the stored counter as is, so it only holds the upload's outcome after the work
		/// has set it.
		/// </summary>
		public static Int32 ULEspNoMedidos()
		{
			return Module.m_ULEspNoMedidos;
		}

		public static Int32 ULFdoNoMedidas()
		{
			return Module.m_ULFdoNoMedidas;
		}

		public static Int32 ULPntNoMedidos()
		{
			return Module.m_ULPntNoMedidos;
		}

		/// <summary>
		/// The cast is unchecked, so values outside 0 to 4 come back as unnamed ULResult values.
		/// </summary>
		public static ULResult ULResultado()
		{
			return (ULResult)Module.m_VckULResultado;
		}
		#endregion
	}
}
