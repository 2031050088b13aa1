using System;
using System.Threading;
using Dalnolix.VibraCHECK.Entity;

namespace Dalnolix.VibraCHECK.Service
{
	/// <summary>
	/// The rest of VCKService: its start, the event lock, the collector's capacities, the file
	/// transfers and the raisers the upload needs.
	/// </summary>
	public partial class VCKService
	{
		/// <summary>
		/// Creates the lists and the workers' events, and starts the motor and service workers.
		/// </summary>
		static unsafe void Init()
		{
			m_Ident = new VckIdent();
			m_Rutas = new VckRutaColeccion();
			m_Maquinas = new VckMaquinaColeccion();
			m_Puntos = new VckPuntoColeccion();
			m_Analisis = new VckAnalisisColeccion();
			Module.InitMtrStrEvent();
			Module.InitMtrEndEvent();
			Module.InitSrvStrEvent();
			Module.InitSrvEndEvent();
			new Thread(delegate () { Module.VCKMtrThread(null); }) { IsBackground = true, Name = "VCKMtr" }.Start();
			new Thread(delegate () { Module.VCKSrvThread(null); }) { IsBackground = true, Name = "VCKSrv" }.Start();
		}

		/// <summary>
		/// Takes the lock the raisers hold (they are Synchronized on this type), so no event is
		/// raised while handlers are added or removed. EventUnlock on the same thread releases it.
		/// </summary>
		public static void EventLock()
		{
			Monitor.Enter(typeof(VCKService));
		}

		public static void EventUnlock()
		{
			Monitor.Exit(typeof(VCKService));
		}

		#region Capacidades del colector
		public static Int32 RutasMaxCant
		{
			get { return Colector.RutasMaxCant; }
		}
		public static Int32 MaquinasMaxCant
		{
			get { return Colector.MaquinasMaxCant; }
		}
		public static Int32 PuntosMaxCant
		{
			get { return Colector.PuntosMaxCant; }
		}
		public static Int32 AnalisisMaxCant
		{
			get { return Colector.AnalisisMaxCant; }
		}
		/// <summary>
		/// Values (lines or samples) over all analyses.
		/// </summary>
		public static Int32 DatosMaxCant
		{
			get { return Colector.DatosMaxCant; }
		}
		public static Boolean SensorPrxEnable
		{
			get { return Colector.SensorPrxEnable; }
		}
		public static Boolean SensorCorEnable
		{
			get { return Colector.SensorCorEnable; }
		}
		#endregion

		/// <summary>
		/// As DLInit, but the lists are written to the route file (.VCR) FileName.
		/// </summary>
		public static Boolean DLToFileInit(String FileName)
		{
			if (Module.WaitForSingleObject(Module.m_VckSrvEndEvent, 0) != 0)
				return false;

			Module.m_VckSrvFunction = 3;
			Module.m_VckArchivo = FileName;
			Module.m_VckDLCancel = false;
			Module.SetEvent(Module.m_VckSrvStrEvent);

			return true;
		}

		/// <summary>
		/// As ULInit, but the measurements are read from the data file (.VCD) FileName.
		/// </summary>
		public static Boolean ULInitFromFile(String FileName, Int32 db)
		{
			if (Module.WaitForSingleObject(Module.m_VckSrvEndEvent, 0) != 0)
				return false;

			Module.m_VckSrvFunction = 4;
			Module.m_VckArchivo = FileName;
			Module.m_VckULCancel = false;
			Module.m_MTQdb = db;
			Module.SetEvent(Module.m_VckSrvStrEvent);

			return true;
		}

		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		protected internal static void raise_OnULAnalisisEval(Int32 AnlIdx, Boolean Error, ref Boolean UpLoad) {
			if (OnULAnalisisEval != null) {
				OnULAnalisisEval(AnlIdx, Error, ref UpLoad);
			}
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		protected internal static void raise_OnULFechayHoraError(ref Boolean UpLoad) {
			if (OnULFechayHoraError != null) {
				OnULFechayHoraError(ref UpLoad);
			}
		}
	}
}
