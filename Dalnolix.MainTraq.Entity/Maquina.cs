/*
 * Maquina is the serializable, cloneable record of one machine. It holds its id, an int Carpeta, a
 * name and description, a free Datos string, speed settings and Potencia. It also holds enum
 * values for Fundacion, Criticidad, Estado, GrupoIso and Diagnostico. The nested InfoParaConsulta
 * is a smaller flat row with both ids, Nombre, Estado, a Fecha, a Path and the diagnostic value. A
 * new Maquina starts as SinDiagnosticar, a value that Diagnostico.Tipo can never hold.
 */
namespace Dalnolix.MainTraq.Entity
{
    using System;
    using System.Data.Linq;
    using Dalnolix.MainTraq;


    [Serializable()]
    public class Maquina : ICloneable
    {
        #region Private Fields (15)
        int _Carpeta;
        int _Maquina;
        string _Nombre;
        string _Descripcion;
        string _Datos;
        bool _RpmVariable;
        float _Rpm;
        Int16 _RpmMinima;
        Int16 _RpmMaxima;
        float _Potencia;
        Enu.Fundacion _Fundacion;
        Enu.Criticidad _Criticidad;
        Enu.Estado _Estado;
        Enu.GrupoIso _GrupoIso;
        Enu.DiagnosticoDeMaquina _Diagnostico;
        #endregion

        #region Constructors (1)
        /// <summary>
        /// SinDiagnosticar is already the enum's zero value, so this matches the default and only
        /// states the starting diagnostic explicitly.
        /// </summary>
        public Maquina()
        {
            _Diagnostico = Enu.DiagnosticoDeMaquina.SinDiagnosticar;
        }
        #endregion

        #region Properties (15)
        public int Carpeta { get { return _Carpeta; } set { _Carpeta = value; } }
        public int IdMaquina { get { return _Maquina; } set { _Maquina = value; } }
        public string Nombre { get { return _Nombre; } set { _Nombre = value; } }
        public string Descripcion { get { return _Descripcion; } set { _Descripcion = value; } }
        /// <summary>
        /// RpmVariable, Rpm, RpmMinima and RpmMaxima are independent. Nothing requires RpmMinima
        /// &lt;= Rpm &lt;= RpmMaxima, and the bounds are not cleared when RpmVariable is false.
        /// Both bounds are Int16, so each is at most 32767.
        /// </summary>
        public bool RpmVariable { get { return _RpmVariable; } set { _RpmVariable = value; } }
        public float Rpm { get { return _Rpm; } set { _Rpm = value; } }
        public Int16 RpmMinima { get { return _RpmMinima; } set { _RpmMinima = value; } }
        public Int16 RpmMaxima { get { return _RpmMaxima; } set { _RpmMaxima = value; } }
        public float Potencia { get { return _Potencia; } set { _Potencia = value; } }
        public Enu.Fundacion Fundacion { get { return _Fundacion; } set { _Fundacion = value; } }
        public Enu.Criticidad Criticidad { get { return _Criticidad; } set { _Criticidad = value; } }
        public Enu.Estado Estado { get { return _Estado; } set { _Estado = value; } }
        public Enu.GrupoIso GrupoIso { get { return _GrupoIso; } set { _GrupoIso = value; } }
        public string Datos { get { return _Datos; } set { _Datos = value; } }
        /// <summary>
        /// Unlike Diagnostico.Tipo, this setter has no guard, so SinDiagnosticar can be written
        /// back at any time.
        /// </summary>
        public Enu.DiagnosticoDeMaquina Diagnostico { get { return _Diagnostico; } set { _Diagnostico = value; } }
        #endregion
        /// <summary>
        /// MemberwiseClone copies every field; the strings are shared but immutable, so the copy is
        /// independent.
        /// </summary>
        public object Clone() { return this.MemberwiseClone(); }
        public class InfoParaConsulta
        {
            #region Private Fields (7)
    private int _Maquina;
    private int _Carpeta;
    private string _Nombre;
    private Enu.Estado _Estado;
    private DateTime _Fecha;
    private string _Path;
    private Enu.DiagnosticoDeMaquina _Diagnostico;
    #endregion

    #region Constructors (1)
    public InfoParaConsulta()
    {
        
    }
    #endregion

    #region Properties (7)
    public int Carpeta { get { return _Carpeta; } set { _Carpeta = value; } }
    public int Maquina { get { return _Maquina; } set { _Maquina = value; } }
    public string Nombre { get { return _Nombre; } set { _Nombre = value; } }
    public Enu.Estado Estado { get { return _Estado; } set { _Estado = value; } }
    public DateTime Fecha { get { return _Fecha; } set { _Fecha = value; } }
    public string Path { get { return _Path; } set { _Path = value; } }
    public Enu.DiagnosticoDeMaquina Diagnostico { get { return _Diagnostico; } set { _Diagnostico = value; } }

    #endregion
        }
    }
}
