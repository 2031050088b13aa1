/*
 * PuntoDeVibracion is a Punto whose constructor fixes Tipo to Vibracion. Four flags pick which of
 * Aceleracion, Velocidad, Desplazamiento and Envolvente apply, and each of these has a High and a
 * HighHigh float limit. It also holds Direccion, Rpm with Int16 bounds, a pass band given by
 * FminPasabanda and FmaxPasabanda, and two int settings, DuracionImpacto and TiempoObservacion.
 * Unlike the other point types, its sensor is chosen after construction through SetSensor.
 */
namespace Dalnolix.MainTraq.Entity
{
    using System;
    using System.Data.Linq;
    using Dalnolix.MainTraq;

    [Serializable()]
    public class PuntoDeVibracion : Punto
    {
        #region Private Fields (20)
        bool _Aceleracion;
        bool _Desplazamiento;
        bool _Envolvente;
        bool _Velocidad;
        Enu.Direccion _Direccion;
        float _AceleracionHigh;
        float _AceleracionHighHigh;
        float _DesplazamientoHigh;
        float _DesplazamientoHighHigh;
        float _EnvolventeHigh;
        float _EnvolventeHighHigh;
        float _VelocidadHigh;
        float _VelocidadHighHigh;
        float _Rpm;
        int _DuracionImpacto;
        int _TiempoObservacion;
        Int16 _RpmMinima;
        Int16 _RpmMaxima;
        Int16 _FminPasabanda;
        Int16 _FmaxPasabanda;
        #endregion

        #region Constructors (1)
        /// <summary>
        /// Sensor is not set here, so until SetSensor runs it reads Aceleracion, the enum's zero
        /// value.
        /// </summary>
        public PuntoDeVibracion()
        {
            _Tipo = Enu.TipoDePunto.Vibracion;
        }
        #endregion

        #region Public Methods (1)
        /// <summary>
        /// The only way to change Sensor on this type, since the base property has no setter; any
        /// Enu.Sensor value is accepted, including Corriente or Temperatura.
        /// </summary>
        public void SetSensor(Enu.Sensor Value)
        {
            _Sensor = Value;
        }
        #endregion

        #region Properties (20)
        public Enu.Direccion Direccion { get { return _Direccion; } set { _Direccion = value; } }
        /// <summary>
        /// The flags and the limits are independent: clearing a flag keeps its High and HighHigh
        /// values, and nothing requires High &lt;= HighHigh.
        /// </summary>
        public bool Aceleracion { get { return _Aceleracion; } set { _Aceleracion = value; } }
        public bool Velocidad { get { return _Velocidad; } set { _Velocidad = value; } }
        public bool Desplazamiento { get { return _Desplazamiento; } set { _Desplazamiento = value; } }
        public bool Envolvente { get { return _Envolvente; } set { _Envolvente = value; } }
        public float Rpm { get { return _Rpm; } set { _Rpm = value; } }
        public Int16 RpmMinima { get { return _RpmMinima; } set { _RpmMinima = value; } }
        public Int16 RpmMaxima { get { return _RpmMaxima; } set { _RpmMaxima = value; } }
        /// <summary>
        /// Int16 pair with no order check, so FminPasabanda can exceed FmaxPasabanda; each is
        /// capped at 32767.
        /// </summary>
        public Int16 FminPasabanda { get { return _FminPasabanda; } set { _FminPasabanda = value; } }
        public Int16 FmaxPasabanda { get { return _FmaxPasabanda; } set { _FmaxPasabanda = value; } }
        public int DuracionImpacto { get { return _DuracionImpacto; } set { _DuracionImpacto = value; } }
        public int TiempoObservacion { get { return _TiempoObservacion; } set { _TiempoObservacion = value; } }

        public float AceleracionHigh { get { return _AceleracionHigh; } set { _AceleracionHigh = value; } }
        public float AceleracionHighHigh { get { return _AceleracionHighHigh; } set { _AceleracionHighHigh = value; } }
        public float VelocidadHigh { get { return _VelocidadHigh; } set { _VelocidadHigh = value; } }
        public float VelocidadHighHigh { get { return _VelocidadHighHigh; } set { _VelocidadHighHigh = value; } }
        public float DesplazamientoHigh { get { return _DesplazamientoHigh; } set { _DesplazamientoHigh = value; } }
        public float DesplazamientoHighHigh { get { return _DesplazamientoHighHigh; } set { _DesplazamientoHighHigh = value; } }
        public float EnvolventeHigh { get { return _EnvolventeHigh; } set { _EnvolventeHigh = value; } }
        public float EnvolventeHighHigh { get { return _EnvolventeHighHigh; } set { _EnvolventeHighHigh = value; } }
        #endregion
    }
}
