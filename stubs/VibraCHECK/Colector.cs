// Stand-in for the VibraCHECK data collector and its FTDI USB driver (FTD2XX.dll), which cannot be
// had here. A plain collector, compiled into part 032: it reports itself connected, keeps the routes
// sent to it in VibraCHECK.VCR in the working folder (a route file, so that they outlive the program
// like the device's memory), and on upload returns them with what was measured: the values, dates
// and analysis values of VibraCHECK.VCD in the same folder, a data file in the same plain format
// (see 032 Service/ArchivoVck.cs). Points are matched by their Clave, analyses by their point's
// Clave, type and variable; what the data file lacks comes back not measured.
using System;
using System.IO;
using Dalnolix.VibraCHECK.Entity;

namespace Dalnolix.VibraCHECK.Service
{
    internal static class Colector
    {
        internal const int RutasMaxCant = 100;
        internal const int MaquinasMaxCant = 1000;
        internal const int PuntosMaxCant = 5000;
        internal const int AnalisisMaxCant = 2000;
        internal const int DatosMaxCant = 1000000;
        internal const bool SensorPrxEnable = true;
        internal const bool SensorCorEnable = true;

        static string Memoria
        {
            get { return Path.Combine(Environment.CurrentDirectory, "VibraCHECK.VCR"); }
        }
        static string Mediciones
        {
            get { return Path.Combine(Environment.CurrentDirectory, "VibraCHECK.VCD"); }
        }

        /// <summary>
        /// Opens the collector and reads its identity.
        /// </summary>
        internal static bool Abrir(VckIdent Ident)
        {
            Ident.SetHardwareName("VibraCHECK");
            Ident.SetHardwareVersion(1);
            Ident.SetFirmwareName("VibraCHECK");
            Ident.SetFirmwareVersion(1);
            Ident.SetSerialNumber(1);
            return true;
        }

        internal static void Cerrar()
        {
        }

        /// <summary>
        /// The collector's clock: the PC's own.
        /// </summary>
        internal static DateTime FechaHora
        {
            get { return DateTime.Now; }
        }

        /// <summary>
        /// Replaces what the collector holds with the routes sent (the text of a route file).
        /// </summary>
        internal static void Cargar(string Rutas)
        {
            File.WriteAllText(Memoria, Rutas);
        }

        /// <summary>
        /// The routes held, with what the data file says was measured on them.
        /// </summary>
        internal static ArchivoVck Descargar()
        {
            if (!File.Exists(Memoria))
                return new ArchivoVck();
            ArchivoVck held = ArchivoVck.Leer(Memoria, ArchivoVck.CabeceraRutas);
            if (!File.Exists(Mediciones))
                return held;
            ArchivoVck medido = ArchivoVck.Leer(Mediciones, ArchivoVck.CabeceraDatos);
            foreach (VckPunto p in held.Puntos)
            {
                foreach (VckPunto m in medido.Puntos)
                {
                    if (m.m_clave != p.m_clave)
                        continue;
                    p.m_tiempo = m.m_tiempo;
                    p.m_Acl = m.m_Acl;
                    p.m_Vel = m.m_Vel;
                    p.m_Des = m.m_Des;
                    p.m_Env = m.m_Env;
                    break;
                }
            }
            for (int i = 0; i < held.Analisis.Count; i++)
            {
                VckAnalisis a = held.Analisis[i];
                int clave = held.Puntos[a.m_punto].m_clave;
                for (int j = 0; j < medido.Analisis.Count; j++)
                {
                    VckAnalisis m = medido.Analisis[j];
                    if (medido.Puntos[m.m_punto].m_clave != clave || m.m_tipo != a.m_tipo || m.m_variable != a.m_variable)
                        continue;
                    a.m_tiempo = m.m_tiempo;
                    a.m_rpm = m.m_rpm;
                    held.Valores[i] = medido.Valores[j];
                    break;
                }
            }
            return held;
        }
    }
}
