/*
 * Punto is the abstract, serializable base of the point types. It holds ids, a Numero and an Eje,
 * and Rodamiento, Lubricacion, Ubicacion and Apoyo details. It also holds Estado, a Ruta id and
 * Secuencia, a PointF Coordenada, a name and a date. Tipo and Sensor are read-only from outside
 * and change only through the protected fields; Sensor is virtual. PuntoLiviano is a separate,
 * non-abstract row with a subset of these values plus Direccion and TieneHijos, and its Tipo is
 * writable.
 */
namespace Dalnolix.MainTraq.Entity
{
    using System;
    using System.Drawing;
    using Dalnolix.MainTraq;

    [Serializable()]
    public abstract class Punto : ICloneable
    {
        #region private
        PointF _Coordenada;
        int _Punto;
        int _Maquina;
        int _Numero;
        int _Eje;

        string _Rodamiento;
        Enu.Lubricacion _Lubricacion;
        Enu.Ubicacion _Ubicacion;
        Enu.Apoyo _Apoyo;
        /// <summary>
        /// Protected so each subclass constructor can fix the point type; with no assignment it
        /// would read Vibracion, the zero value.
        /// </summary>
        protected Enu.TipoDePunto _Tipo;
        Enu.Estado _Estado;
        /// <summary>
        /// Also protected; a subclass that never assigns it leaves Sensor at Aceleracion, the
        /// enum's zero value.
        /// </summary>
        protected Enu.Sensor _Sensor;

        int _Ruta;
        int _Secuencia;

        string _Nombre;
        DateTime _Fecha;
        #endregion
        #region Property
        public int IdPunto { get { return _Punto; } set { _Punto = value; } }
        public int Maquina { get { return _Maquina; } set { _Maquina = value; } }
        public int Numero { get { return _Numero; } set { _Numero = value; } }
        public Enu.TipoDePunto Tipo { get { return _Tipo; } }
        public virtual Enu.Sensor Sensor { get { return _Sensor; } }
        public int Eje { get { return _Eje; } set { _Eje = value; } }
        public Enu.Apoyo Apoyo { get { return _Apoyo; } set { _Apoyo = value; } }
        public string Rodamiento { get { return _Rodamiento; } set { _Rodamiento = value; } }
        public Enu.Lubricacion Lubricacion { get { return _Lubricacion; } set { _Lubricacion = value; } }
        public Enu.Ubicacion Ubicacion { get { return _Ubicacion; } set { _Ubicacion = value; } }
        public Enu.Estado Estado { get { return _Estado; } set { _Estado = value; } }
        public int Ruta { get { return _Ruta; } set { _Ruta = value; } }
        public int Secuencia { get { return _Secuencia; } set { _Secuencia = value; } }

        public PointF Coordenada { get { return _Coordenada; } set { _Coordenada = value; } }
        public string Nombre { get { return _Nombre; } set { _Nombre = value; } }
        public DateTime Fecha { get { return _Fecha; } set { _Fecha = value; } }
        #endregion
        /// <summary>
        /// Shallow MemberwiseClone: PointF is a struct and is copied, and strings are shared but
        /// immutable. The clone keeps the subclass's runtime type and all of its fields.
        /// </summary>
        public object Clone() { return this.MemberwiseClone(); }
    }

    /// <summary>
    /// Has no link to Punto and no Clone; the id is exposed as Punto rather than IdPunto.
    /// </summary>
    public class PuntoLiviano
    {
        #region private
        PointF _Coordenada;
        int _Punto;
        int _Maquina;
        int _Numero;
        protected Enu.TipoDePunto _Tipo;
        Enu.Estado _Estado;
        string _Nombre;
        Enu.Direccion _Direccion;
        bool _TieneHijos;
        #endregion

        #region propertys

        public int Punto { get { return _Punto; } set { _Punto = value; } }
        public int Maquina { get { return _Maquina; } set { _Maquina = value; } }
        public int Numero { get { return _Numero; } set { _Numero = value; } }
        public new Enu.TipoDePunto Tipo { get { return _Tipo; } set { _Tipo = value; } }
        public string Nombre { get { return _Nombre; } set { _Nombre = value; } }
        public Enu.Estado Estado { get { return _Estado; } set { _Estado = value; } }
        public Enu.Direccion Direccion { get { return _Direccion; } set { _Direccion = value; } }
        public PointF Coordenada { get { return _Coordenada; } set { _Coordenada = value; } } 
        public bool TieneHijos { get { return _TieneHijos; } set { _TieneHijos = value; } } 
        #endregion


    }
}
