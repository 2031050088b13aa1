using System;
using System.IO;
using System.Runtime.InteropServices;
using System.Threading;
using Dalnolix.VibraCHECK.Entity;

namespace Dalnolix.VibraCHECK.Service
{
    /// <summary>
    /// The rest of Module: its state, the structures its native declarations name, and the worker
    /// jobs, in managed code. The framework's threads and wait handles stand in for kernel32 and
    /// MSVCR71, and the collector is reached through Colector (stubs/VibraCHECK).
    /// </summary>
    partial class Module
    {
        #region Structures named by the native declarations
        [StructLayout(LayoutKind.Sequential)]
        public struct tm
        {
            public int tm_sec, tm_min, tm_hour, tm_mday, tm_mon, tm_year, tm_wday, tm_yday, tm_isdst;
        }
        [StructLayout(LayoutKind.Sequential)]
        public struct _RTL_CRITICAL_SECTION
        {
            public IntPtr DebugInfo;
            public int LockCount, RecursionCount;
            public IntPtr OwningThread, LockSemaphore, SpinCount;
        }
        [StructLayout(LayoutKind.Sequential)]
        public struct _SECURITY_ATTRIBUTES
        {
            public int nLength;
            public IntPtr lpSecurityDescriptor;
            public int bInheritHandle;
        }
        [StructLayout(LayoutKind.Sequential)]
        public struct _iobuf
        {
            public IntPtr _ptr;
            public int _cnt;
            public IntPtr _base;
            public int _flag, _file, _charbuf, _bufsiz;
            public IntPtr _tmpfname;
        }
        /// <summary>
        /// One 24-bit big-endian sample, read by word2long.
        /// </summary>
        [StructLayout(LayoutKind.Sequential, Size = 3)]
        public struct strU24
        {
        }
        /// <summary>
        /// Header of an analysis record as VCKSrvAnlError reads it by offset.
        /// </summary>
        [StructLayout(LayoutKind.Explicit, Size = 26)]
        public struct strRegistroAnalisis
        {
            [FieldOffset(2)] public short Tipo;
            [FieldOffset(4)] public ushort Cantidad;
            [FieldOffset(12)] public int Tiempo;
            [FieldOffset(18)] public float Valor;
            [FieldOffset(22)] public int Datos;
        }
        #endregion

        #region State
        internal static volatile bool m_DoMotor;
        internal static volatile bool m_VckConectado;
        internal static volatile bool m_VckDLCancel;
        internal static volatile bool m_VckULCancel;
        internal static int m_VckDLResultado;
        internal static int m_VckULResultado;
        /// <summary>
        /// The service job: 1 download, 2 upload, 3 download to file, 4 upload from file.
        /// </summary>
        internal static int m_VckSrvFunction;
        internal static string m_VckArchivo;
        internal static int m_MTQdb;
        internal static int m_ULPntNoMedidos;
        internal static int m_ULEspNoMedidos;
        internal static int m_ULFdoNoMedidas;
        internal static unsafe void* m_VckHandle;
        internal static EventWaitHandle m_VckMtrStrEvent;
        internal static EventWaitHandle m_VckMtrEndEvent;
        internal static EventWaitHandle m_VckSrvStrEvent;
        internal static EventWaitHandle m_VckSrvEndEvent;
        #endregion

        #region kernel32 event calls on the framework's wait handles
        const uint WAIT_TIMEOUT = 258;

        static int Milisegundos(uint p)
        {
            return p == uint.MaxValue ? Timeout.Infinite : (int)p;
        }
        public static uint WaitForSingleObject(WaitHandle p0, uint p1)
        {
            return p0.WaitOne(Milisegundos(p1), false) ? 0u : WAIT_TIMEOUT;
        }
        public static int SetEvent(EventWaitHandle p0)
        {
            return p0.Set() ? 1 : 0;
        }
        public static uint SignalObjectAndWait(WaitHandle p0, WaitHandle p1, uint p2, int p3)
        {
            return WaitHandle.SignalAndWait(p0, p1, Milisegundos(p2), false) ? 0u : WAIT_TIMEOUT;
        }
        #endregion

        #region Motor
        /// <summary>
        /// One motor step: while no collector is connected it tries to open one; once open, its
        /// identity is read and OnConnected raised.
        /// </summary>
        public static void VCKMtr()
        {
            if (m_VckConectado || !Colector.Abrir(VCKService.m_Ident))
                return;
            m_VckConectado = true;
            VCKService.raise_OnConnected();
        }
        /// <summary>
        /// End of a motor run (DisConnect): the collector is closed and OnDisconnected raised.
        /// </summary>
        public static void VCKMtrFin()
        {
            if (!m_VckConectado)
                return;
            Colector.Cerrar();
            m_VckConectado = false;
            VCKService.raise_OnDisconnected();
        }
        #endregion

        #region Download
        /// <summary>
        /// Sends the four lists to the collector. The collector's capacities are checked first, and
        /// a refused or cancelled transfer leaves what the collector held unchanged.
        /// </summary>
        public static int VCKSrvDownLoad()
        {
            if (!m_VckConectado)
                return (int)VCKService.DLResult.Error;
            int datos = 0;
            foreach (VckAnalisis a in VCKService.Analisis)
                datos += a.Cantidad;
            if (VCKService.Rutas.Count > VCKService.RutasMaxCant || VCKService.Maquinas.Count > VCKService.MaquinasMaxCant ||
                VCKService.Puntos.Count > VCKService.PuntosMaxCant || VCKService.Analisis.Count > VCKService.AnalisisMaxCant ||
                datos > VCKService.DatosMaxCant)
                return (int)VCKService.DLResult.Error;
            string texto = ArchivoVck.Texto(ArchivoVck.CabeceraRutas, VCKService.Rutas, VCKService.Maquinas, VCKService.Puntos, VCKService.Analisis, null, DLAvance);
            if (texto == null)
                return (int)VCKService.DLResult.Cancel;
            try
            {
                Colector.Cargar(texto);
            }
            catch (Exception)
            {
                return (int)VCKService.DLResult.Error;
            }
            return (int)VCKService.DLResult.OK;
        }
        /// <summary>
        /// Writes the four lists to the route file (.VCR) named by DLToFileInit.
        /// </summary>
        public static int VCKSrvDownLoadToFile()
        {
            string texto = ArchivoVck.Texto(ArchivoVck.CabeceraRutas, VCKService.Rutas, VCKService.Maquinas, VCKService.Puntos, VCKService.Analisis, null, DLAvance);
            if (texto == null)
                return (int)VCKService.DLResult.Cancel;
            try
            {
                File.WriteAllText(m_VckArchivo, texto);
            }
            catch (Exception)
            {
                return (int)VCKService.DLResult.FileError;
            }
            return (int)VCKService.DLResult.OK;
        }
        static bool DLAvance(int Porcentaje)
        {
            VCKService.raise_OnDLProgress(Porcentaje);
            return !m_VckDLCancel;
        }
        #endregion

        #region Upload
        /// <summary>
        /// Reads the collector. When its clock and the PC's differ by more than five minutes,
        /// OnULFechayHoraError asks whether to go on.
        /// </summary>
        public static int VCKSrvUpLoad()
        {
            if (!m_VckConectado)
                return (int)VCKService.ULResult.Error;
            if (Math.Abs((Colector.FechaHora - DateTime.Now).TotalMinutes) > 5)
            {
                bool upLoad = true;
                VCKService.raise_OnULFechayHoraError(ref upLoad);
                if (!upLoad)
                    return (int)VCKService.ULResult.Cancel;
            }
            ArchivoVck datos;
            try
            {
                datos = Colector.Descargar();
            }
            catch (Exception)
            {
                return (int)VCKService.ULResult.Error;
            }
            return VCKSrvUpLoad(datos);
        }
        /// <summary>
        /// Reads the data file (.VCD) named by ULInitFromFile: a file that cannot be read gives
        /// FileError, one that is not a data file FileType.
        /// </summary>
        public static int VCKSrvUpLoadFromFile()
        {
            ArchivoVck datos;
            try
            {
                datos = ArchivoVck.Leer(m_VckArchivo, ArchivoVck.CabeceraDatos);
            }
            catch (InvalidDataException)
            {
                return (int)VCKService.ULResult.FileType;
            }
            catch (Exception)
            {
                return (int)VCKService.ULResult.FileError;
            }
            return VCKSrvUpLoad(datos);
        }
        /// <summary>
        /// Hands what was read to the service lists and raises the upload events: the values first
        /// (OnULProgress, OnULValoresFinish), then per analysis OnULAnalisisEval and, for those the
        /// handlers approve, OnULAnalisisInit and OnULAnalisisFinish with its values. Routes of
        /// another database than the one given to ULInit are refused as a whole.
        /// </summary>
        static int VCKSrvUpLoad(ArchivoVck Datos)
        {
            VCKService.Rutas.Clear();
            VCKService.Maquinas.Clear();
            VCKService.Puntos.Clear();
            VCKService.Analisis.Clear();
            m_ULPntNoMedidos = m_ULEspNoMedidos = m_ULFdoNoMedidas = 0;
            foreach (VckRuta r in Datos.Rutas)
                if (r.DataBase != m_MTQdb)
                    return (int)VCKService.ULResult.DataBaseError;
            foreach (VckRuta r in Datos.Rutas)
                VCKService.Rutas.Add(r);
            foreach (VckMaquina m in Datos.Maquinas)
                VCKService.Maquinas.Add(m);
            foreach (VckPunto p in Datos.Puntos)
            {
                VCKService.Puntos.Add(p);
                if (!p.MedicionRealizada)
                    m_ULPntNoMedidos++;
            }
            foreach (VckAnalisis a in Datos.Analisis)
            {
                VCKService.Analisis.Add(a);
                if (!a.MedicionRealizada)
                {
                    if (a.Tipo == VckAnalisis.ETipoDeAnalisis.Espectro)
                        m_ULEspNoMedidos++;
                    else
                        m_ULFdoNoMedidas++;
                }
            }
            int total = Datos.Puntos.Count + Datos.Analisis.Count;
            if (m_VckULCancel)
                return (int)VCKService.ULResult.Cancel;
            VCKService.raise_OnULProgress(total == 0 ? 100 : 100 * Datos.Puntos.Count / total);
            VCKService.raise_OnULValoresFinish();
            for (int i = 0; i < Datos.Analisis.Count; i++)
            {
                if (m_VckULCancel)
                    return (int)VCKService.ULResult.Cancel;
                float[] valores = Datos.Valores[i];
                bool error = VCKSrvAnlError(Datos.Analisis[i], valores);
                bool upLoad = false;
                VCKService.raise_OnULAnalisisEval(i, error, ref upLoad);
                if (upLoad)
                {
                    VCKService.raise_OnULAnalisisInit(i);
                    VCKService.raise_OnULAnalisisFinish(i, valores);
                }
                VCKService.raise_OnULProgress(100 * (Datos.Puntos.Count + i + 1) / total);
            }
            return (int)VCKService.ULResult.OK;
        }
        /// <summary>
        /// The checks of the record overloads in Module.cs, on an analysis as read: type 0 or 1 and at
        /// least one value; once measured, exactly Cantidad values, all finite.
        /// </summary>
        public static bool VCKSrvAnlError(VckAnalisis Anl, float[] Valores)
        {
            if ((Anl.m_tipo != 0 && Anl.m_tipo != 1) || Anl.m_cantidad == 0)
                return true;
            if (!Anl.MedicionRealizada)
                return false;
            if (Valores == null || Valores.Length != Anl.m_cantidad)
                return true;
            foreach (float v in Valores)
                if (float.IsNaN(v) || float.IsInfinity(v))
                    return true;
            return false;
        }
        #endregion
    }
}
