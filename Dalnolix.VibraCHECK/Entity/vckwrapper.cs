/*
 * Plain data holders for a device's identity and its stored records: VckRuta, VckMaquina, VckPunto
 * and VckAnalisis. Fields are internal, so code in the same assembly can fill them directly, while
 * callers see properties, some of them read-only or write-only. Enums are kept as shorts and cast
 * on each get and set. Times are kept as seconds from the Unix epoch, and zero means no
 * measurement. VckPunto.Fecha reuses VckAnalisis.Epoca, so both types turn times into dates the
 * same way.
 */
using System.Timers;
namespace Dalnolix.VibraCHECK.Entity
{
    /// <summary>
    /// Identity values are read-only to callers; only code in the same assembly can change them
    /// through the internal Set methods. Until set, the names stay null and the numbers stay 0.
    /// </summary>
    public class VckIdent
    {
        private int m_maxData = 0;
        private string m_HardwareName;
        private int m_HardwareVersion = 0;
        private string m_FirmwareName;
        private int m_FirmwareVersion = 0;
        private int m_SerialNumber = 0;

        public string HardwareName
        {
            get { return m_HardwareName; }
        }
        public int HardwareVersion
        {
            get { return m_HardwareVersion; }
        }
        public string FirmwareName
        {
            get { return m_FirmwareName; }
        }
        public int FirmwareVersion
        {
            get { return m_FirmwareVersion; }
        }
        public int SerialNumber
        {
            get { return m_SerialNumber; }
        }
        internal void SetHardwareName(string value)
        {
            m_HardwareName = value;
        }
        internal void SetHardwareVersion(int value)
        {
            m_HardwareVersion = value;
        }
        internal void SetFirmwareName(string value)
        {
            m_FirmwareName = value;
        }
        internal void SetFirmwareVersion(int value)
        {
            m_FirmwareVersion = value;
        }
        internal void SetSerialNumber(int value)
        {
            m_SerialNumber = value;
        }
    }
    /// <summary>
    /// Each value can be written through the internal field or through its property, and both
    /// change the same storage.
    /// </summary>
    public class VckRuta
    {
        internal int m_db;
        internal int m_clave;
        internal string m_nombre;
        internal short m_maquina;
        public int DataBase
        {
            get { return m_db; }
            set { m_db = value; }
        }
        public int Clave
        {
            get { return m_clave; }
            set { m_clave = value; }
        }
        public string Nombre
        {
            get { return m_nombre; }
            set { m_nombre = value; }
        }
        public short Maquina
        {
            get { return m_maquina; }
            set { m_maquina = value; }
        }
    }
    /// <summary>
    /// Same pattern as VckRuta: internal fields behind plain get and set properties, with no checks
    /// on the values.
    /// </summary>
    public class VckMaquina
    {
        internal short m_ruta;
        internal string m_nombre;
        internal int m_clave;
        internal short m_punto;
        internal short m_observacion;
        public short Ruta
        {
            get { return m_ruta; }
            set { m_ruta = value; }
        }
        public string Nombre
        {
            get { return m_nombre; }
            set { m_nombre = value; }
        }
        public int Clave
        {
            get { return m_clave; }
            set { m_clave = value; }
        }
        public short Punto
        {
            get { return m_punto; }
            set { m_punto = value; }
        }
        public short Observacion
        {
            get { return m_observacion; }
            set { m_observacion = value; }
        }
    }
    public class VckPunto
    {
        /// <summary>
        /// Stored in m_direccion as a short: Vertical is 0, Horizontal 1 and Axial 2.
        /// </summary>
        public enum EDireccion : short
        {
            Vertical,
            Horizontal,
            Axial
        }
        /// <summary>
        /// Stored in m_sensor with no range check, so a short outside 0 to 4 reads back as an
        /// unnamed enum value.
        /// </summary>
        public enum ESensor : short
        {
            Aceleracion,
            Proximidad,
            Corriente,
            Temperatura,
            Velocidad
        }
        internal string m_nombre;
        internal short m_maquina;
        internal short m_punto;
        internal short m_direccion;
        internal short m_sensor;
        internal short m_fmin;
        internal short m_fmax;
        internal short m_tamort;
        internal short m_tobs;
        /// <summary>
        /// Current readings have no fields of their own: MedicionCorriente and
        /// AnteriorMedicionCorriente use m_Acl and m_AclAnt, the acceleration fields.
        /// </summary>
        internal float m_Acl;
        internal float m_AclAnt;
        internal float m_Vel;
        internal float m_VelAnt;
        internal float m_Des;
        internal float m_DesAnt;
        internal float m_Env;
        internal float m_EnvAnt;
        /// <summary>
        /// Seconds since VckAnalisis.Epoca; 0 means no measurement has been taken.
        /// </summary>
        internal int m_tiempo;
        internal int m_clave;
        internal short m_analisis;

        public string Nombre
        {
            get { return m_nombre; }
            set { m_nombre = value; }
        }
        public short Maquina
        {
            get { return m_maquina; }
            set { m_maquina = value; }
        }
        public short Numero
        {
            get { return m_punto; }
            set { m_punto = value; }
        }
        public EDireccion Direccion
        {
            get { return ((EDireccion)m_direccion); }
            set { m_direccion = (short)value; }
        }
        public ESensor Sensor
        {
            get { return ((ESensor)m_sensor); }
            set { m_sensor = (short)value; }
        }
        /// <summary>
        /// The short is widened to float on get. On set the value is truncated toward zero through
        /// int, so 2.9 stores 2. Values beyond the short range wrap in the default unchecked
        /// context, so 40000 stores -25536.
        /// </summary>
        public float TiempoObservacion
        {
            get { return (float)m_tobs; }
            set { m_tobs = (short)(int)value; }
        }
        /// <summary>
        /// Uses the same truncating float-to-short conversion as TiempoObservacion, and so do
        /// DemoduladorFmax and DemoduladorTAmort.
        /// </summary>
        public float DemoduladorFmin
        {
            get { return (float)m_fmin; }
            set { m_fmin = (short)(int)value; }
        }
        public float DemoduladorFmax
        {
            get { return (float)m_fmax; }
            set { m_fmax = (short)(int)value; }
        }
        public float DemoduladorTAmort
        {
            get { return (float)m_tamort; }
            set { m_tamort = (short)(int)value; }
        }
        /// <summary>
        /// True once m_tiempo is nonzero, whatever the reading fields hold.
        /// </summary>
        public bool MedicionRealizada
        {
            get { return ((m_tiempo == 0 ? false : true)); }
        }
        /// <summary>
        /// When the measurement was taken: m_tiempo counts seconds from 1970-01-01 UTC, given here
        /// in local time.
        /// </summary>
        public System.DateTime Fecha
        {
            get { return VckAnalisis.Epoca.AddSeconds(m_tiempo).ToLocalTime(); }
        }
        public int Clave
        {
            get { return m_clave; }
            set { m_clave = value; }
        }
        public short Analisis
        {
            get { return m_analisis; }
            set { m_analisis = value; }
        }
        /// <summary>
        /// The previous readings are write-only here; no public member of this type reads them
        /// back.
        /// </summary>
        public float AnteriorMedicionAceleracion
        {
            set { m_AclAnt = value; }
        }
        public float AnteriorMedicionVelocidad
        {
            set { m_VelAnt = value; }
        }
        public float AnteriorMedicionDesplazamiento
        {
            set { m_DesAnt = value; }
        }
        public float AnteriorMedicionEnvolvente
        {
            set { m_EnvAnt = value; }
        }
        /// <summary>
        /// Writes m_AclAnt, so it overwrites the value set by AnteriorMedicionAceleracion, and that
        /// setter overwrites this one.
        /// </summary>
        public float AnteriorMedicionCorriente
        {
            set { m_AclAnt = value; }
        }
        public float MedicionAceleracion
        {
            get { return m_Acl; }
        }
        public float MedicionVelocidad
        {
            get { return m_Vel; }
        }
        public float MedicionDesplazamiento
        {
            get { return m_Des; }
        }
        public float MedicionEnvolvente
        {
            get { return m_Env; }
        }
        /// <summary>
        /// Reads m_Acl, so it always returns the same value as MedicionAceleracion.
        /// </summary>
        public float MedicionCorriente
        {
            get { return m_Acl; }
        }
    }
    public class VckAnalisis
    {
        /// <summary>
        /// FFT and WAV are aliases equal to Espectro (0) and FormaDeOnda (1), so ToString on these
        /// values may print either name.
        /// </summary>
        public enum ETipoDeAnalisis
        {
            Espectro,
            FormaDeOnda,
            FFT = Espectro,
            WAV = FormaDeOnda
        }
        /// <summary>
        /// Stored in m_variable as a short, from Aceleracion at 0 up to Presion at 7.
        /// </summary>
        public enum EVariable
        {
            Aceleracion,
            Velocidad,
            Desplazamiento,
            Envolvente,
            Fuerza,
            Corriente,
            Tension,
            Presion,
        }
        internal short m_punto;
        internal short m_tipo;
        /// <summary>
        /// The int properties below cast to ushort on set, so 70000 stores 4464 and -1 stores
        /// 65535.
        /// </summary>
        internal ushort m_cantidad;
        internal ushort m_frecuencia;
        internal ushort m_promedios;
        internal short m_variable;
        internal int m_tiempo;
        internal short m_rpm;

        public short Punto
        {
            get { return m_punto; }
            set { m_punto = value; }
        }
        public ETipoDeAnalisis Tipo
        {
            get { return (ETipoDeAnalisis)m_tipo; }
            set { m_tipo = (short)value; }
        }
        public int Cantidad
        {
            get { return (int)m_cantidad; }
            set { m_cantidad = (ushort)value; }
        }
        public int Frecuencia
        {
            get { return (int)m_frecuencia; }
            set { m_frecuencia = (ushort)value; }
        }
        public int Promedios
        {
            get { return (int)m_promedios; }
            set { m_promedios = (ushort)value; }
        }
        public EVariable Variable
        {
            get { return ((EVariable)m_variable); }
            set { m_variable = (short)value; }
        }
        public bool MedicionRealizada
        {
            get { return ((m_tiempo == 0 ? false : true)); }
        }
        /// <summary>
        /// Read-only to callers; the value can only be filled through the internal m_rpm field.
        /// </summary>
        public short Rpm
        {
            get { return m_rpm; }
        }
        /// <summary>
        /// The Unix epoch in UTC. A zero m_tiempo maps to this instant, shown in local time.
        /// </summary>
        internal static readonly System.DateTime Epoca = new System.DateTime(1970, 1, 1, 0, 0, 0, System.DateTimeKind.Utc);
        /// <summary>
        /// When the analysis was taken, from m_tiempo as VckPunto.Fecha.
        /// </summary>
        public System.DateTime Fecha
        {
            get { return Epoca.AddSeconds(m_tiempo).ToLocalTime(); }
        }
        /// <summary>
        /// Three bytes per item, so a Cantidad of 1024 gives 3072.
        /// </summary>
        public int AnlSize
        {
            get { return m_cantidad * 3; }
        }
        /// <summary>
        /// Clearing m_tiempo makes MedicionRealizada false, so the analysis then reads as not
        /// taken.
        /// </summary>
        public void AnalisisError()
        {
            m_tiempo = 0;
        }
    }
}
