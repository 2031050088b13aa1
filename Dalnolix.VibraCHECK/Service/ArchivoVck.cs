using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Text;
using Dalnolix.VibraCHECK.Entity;

namespace Dalnolix.VibraCHECK.Service
{
    /// <summary>
    /// The route file (.VCR) and the data file (.VCD): the four Vck lists in plain text. The first
    /// line names the kind of file; then one record a line, its fields separated by tabs, numbers
    /// in invariant form, indexes into the lists as the lists hold them, dates as
    /// yyyy-MM-dd HH:mm:ss (local time) or "-" when not measured:
    ///   R  DataBase Clave Maquina Nombre
    ///   M  Ruta Clave Punto Observacion Nombre
    ///   P  Maquina Numero Direccion Sensor Fmin Fmax TAmort TObs Clave Analisis Nombre
    ///      Fecha Aceleracion Velocidad Desplazamiento Envolvente (and the four previous values)
    ///   A  Punto Tipo Cantidad Frecuencia Promedios Variable Rpm Fecha Valores (space-separated)
    /// </summary>
    internal class ArchivoVck
    {
        internal const string CabeceraRutas = "VCKRUTAS 1";
        internal const string CabeceraDatos = "VCKDATOS 1";
        const string SinFecha = "-";
        const string FormatoFecha = "yyyy-MM-dd HH:mm:ss";
        static readonly CultureInfo Ic = CultureInfo.InvariantCulture;

        internal readonly VckRutaColeccion Rutas = new VckRutaColeccion();
        internal readonly VckMaquinaColeccion Maquinas = new VckMaquinaColeccion();
        internal readonly VckPuntoColeccion Puntos = new VckPuntoColeccion();
        internal readonly VckAnalisisColeccion Analisis = new VckAnalisisColeccion();
        /// <summary>
        /// The values of each analysis, by its index (empty when none).
        /// </summary>
        internal readonly List<float[]> Valores = new List<float[]>();

        /// <summary>
        /// The text of the lists. Avance is called with each new percentage written and stops the
        /// writing (Nothing returned) when it returns false.
        /// </summary>
        internal static string Texto(string Cabecera, VckRutaColeccion R, VckMaquinaColeccion M, VckPuntoColeccion P,
            VckAnalisisColeccion A, IList<float[]> Valores, Func<int, bool> Avance)
        {
            StringBuilder sb = new StringBuilder(Cabecera).AppendLine();
            int total = R.Count + M.Count + P.Count + A.Count, hechos = 0, porcentaje = -1;
            Func<bool> siguiente = delegate
            {
                hechos++;
                int nuevo = 100 * hechos / total;
                if (nuevo == porcentaje)
                    return true;
                porcentaje = nuevo;
                return Avance(nuevo);
            };
            foreach (VckRuta r in R)
            {
                Linea(sb, "R", r.m_db, r.m_clave, r.m_maquina, Nombre(r.m_nombre));
                if (!siguiente()) return null;
            }
            foreach (VckMaquina m in M)
            {
                Linea(sb, "M", m.m_ruta, m.m_clave, m.m_punto, m.m_observacion, Nombre(m.m_nombre));
                if (!siguiente()) return null;
            }
            foreach (VckPunto p in P)
            {
                Linea(sb, "P", p.m_maquina, p.m_punto, p.m_direccion, p.m_sensor, p.m_fmin, p.m_fmax, p.m_tamort, p.m_tobs,
                    p.m_clave, p.m_analisis, Nombre(p.m_nombre), Fecha(p.m_tiempo), p.m_Acl, p.m_Vel, p.m_Des, p.m_Env,
                    p.m_AclAnt, p.m_VelAnt, p.m_DesAnt, p.m_EnvAnt);
                if (!siguiente()) return null;
            }
            for (int i = 0; i < A.Count; i++)
            {
                VckAnalisis a = A[i];
                float[] v = Valores == null ? null : Valores[i];
                Linea(sb, "A", a.m_punto, a.m_tipo, a.m_cantidad, a.m_frecuencia, a.m_promedios, a.m_variable, a.m_rpm,
                    Fecha(a.m_tiempo), v == null ? "" : string.Join(" ", Array.ConvertAll(v, x => x.ToString("R", Ic))));
                if (!siguiente()) return null;
            }
            if (total == 0 && !Avance(100))
                return null;
            return sb.ToString();
        }

        /// <summary>
        /// Reads a file of the given kind. A file of another kind, or a line that is not a record
        /// of this format, throws InvalidDataException; a file that cannot be read, IOException.
        /// </summary>
        internal static ArchivoVck Leer(string Archivo, string Cabecera)
        {
            string[] lineas = File.ReadAllLines(Archivo);
            if (lineas.Length == 0 || lineas[0].Trim() != Cabecera)
                throw new InvalidDataException(Archivo);
            ArchivoVck a = new ArchivoVck();
            try
            {
                for (int i = 1; i < lineas.Length; i++)
                {
                    if (lineas[i].Trim().Length == 0)
                        continue;
                    string[] c = lineas[i].Split('\t');
                    switch (c[0])
                    {
                        case "R":
                            a.Rutas.Add(new VckRuta { m_db = int.Parse(c[1], Ic), m_clave = int.Parse(c[2], Ic), m_maquina = short.Parse(c[3], Ic), m_nombre = c[4] });
                            break;
                        case "M":
                            a.Maquinas.Add(new VckMaquina { m_ruta = short.Parse(c[1], Ic), m_clave = int.Parse(c[2], Ic), m_punto = short.Parse(c[3], Ic), m_observacion = short.Parse(c[4], Ic), m_nombre = c[5] });
                            break;
                        case "P":
                            a.Puntos.Add(new VckPunto
                            {
                                m_maquina = short.Parse(c[1], Ic), m_punto = short.Parse(c[2], Ic), m_direccion = short.Parse(c[3], Ic),
                                m_sensor = short.Parse(c[4], Ic), m_fmin = short.Parse(c[5], Ic), m_fmax = short.Parse(c[6], Ic),
                                m_tamort = short.Parse(c[7], Ic), m_tobs = short.Parse(c[8], Ic), m_clave = int.Parse(c[9], Ic),
                                m_analisis = short.Parse(c[10], Ic), m_nombre = c[11], m_tiempo = Tiempo(c[12]),
                                m_Acl = float.Parse(c[13], Ic), m_Vel = float.Parse(c[14], Ic), m_Des = float.Parse(c[15], Ic), m_Env = float.Parse(c[16], Ic),
                                m_AclAnt = float.Parse(c[17], Ic), m_VelAnt = float.Parse(c[18], Ic), m_DesAnt = float.Parse(c[19], Ic), m_EnvAnt = float.Parse(c[20], Ic)
                            });
                            break;
                        case "A":
                            a.Analisis.Add(new VckAnalisis
                            {
                                m_punto = short.Parse(c[1], Ic), m_tipo = short.Parse(c[2], Ic), m_cantidad = ushort.Parse(c[3], Ic),
                                m_frecuencia = ushort.Parse(c[4], Ic), m_promedios = ushort.Parse(c[5], Ic), m_variable = short.Parse(c[6], Ic),
                                m_rpm = short.Parse(c[7], Ic), m_tiempo = Tiempo(c[8])
                            });
                            a.Valores.Add(Array.ConvertAll(c[9].Split(new[] { ' ' }, StringSplitOptions.RemoveEmptyEntries), x => float.Parse(x, Ic)));
                            break;
                        default:
                            throw new InvalidDataException(Archivo);
                    }
                }
            }
            catch (Exception e) when (e is FormatException || e is OverflowException || e is IndexOutOfRangeException)
            {
                throw new InvalidDataException(Archivo, e);
            }
            return a;
        }

        static void Linea(StringBuilder sb, params object[] Campos)
        {
            for (int i = 0; i < Campos.Length; i++)
            {
                if (i > 0) sb.Append('\t');
                sb.Append(Campos[i] is float ? ((float)Campos[i]).ToString("R", Ic) : Convert.ToString(Campos[i], Ic));
            }
            sb.AppendLine();
        }
        static string Nombre(string s)
        {
            return (s ?? "").Replace('\t', ' ').Replace('\r', ' ').Replace('\n', ' ');
        }
        static string Fecha(int Tiempo)
        {
            return Tiempo == 0 ? SinFecha : VckAnalisis.Epoca.AddSeconds(Tiempo).ToLocalTime().ToString(FormatoFecha, Ic);
        }
        static int Tiempo(string Fecha)
        {
            if (Fecha == SinFecha)
                return 0;
            DateTime f = DateTime.ParseExact(Fecha, FormatoFecha, Ic, DateTimeStyles.AssumeLocal);
            return (int)(f.ToUniversalTime() - VckAnalisis.Epoca).TotalSeconds;
        }
    }
}
