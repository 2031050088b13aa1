/*
 * Medicion is one serializable reading for a point at a date. It holds Rpm, the Aceleracion,
 * Velocidad, Desplazamiento and Envolvente values, an Amplitud and Fase pair, Temperatura,
 * Corriente and an Estado. Each value is a plain float with no unit conversion or range check.
 * Estado is stored as given and is not derived from the readings here.
 */
namespace Dalnolix.MainTraq.Entity
{
    using System;
    using Dalnolix.MainTraq;

    [Serializable()]
    public class Medicion
    {
        #region Private Fields (12)
        int _Punto;
        float _Rpm;
        float _Aceleracion;
        float _Velocidad;
        float _Desplazamiento;
        float _Envolvente;
        float _Amplitud;
        float _Fase;
        float _Temperatura;
        float _Corriente;
        DateTime _Fecha;
        Enu.Estado _Estado;
        #endregion

        #region Constructors (1)
        /// <summary>
        /// Leaves every float at 0, Fecha at DateTime.MinValue and Estado at Normal, so an unset
        /// reading cannot be told apart from a real zero.
        /// </summary>
        public Medicion()
        {
        }
        #endregion

        #region Properties (12)
        public int Punto { get { return _Punto; } set { _Punto = value; } }
        public DateTime Fecha { get { return _Fecha; } set { _Fecha = value; } }
        public float Rpm { get { return _Rpm; } set { _Rpm = value; } }
        public float Aceleracion { get { return _Aceleracion; } set { _Aceleracion = value; } }
        public float Velocidad { get { return _Velocidad; } set { _Velocidad = value; } }
        public float Desplazamiento { get { return _Desplazamiento; } set { _Desplazamiento = value; } }
        public float Envolvente { get { return _Envolvente; } set { _Envolvente = value; } }
        public float Amplitud { get { return _Amplitud; } set { _Amplitud = value; } }
        public float Fase { get { return _Fase; } set { _Fase = value; } }
        public float Temperatura { get { return _Temperatura; } set { _Temperatura = value; } }
        public float Corriente { get { return _Corriente; } set { _Corriente = value; } }
        public new Enu.Estado Estado { get { return _Estado; } set { _Estado = value; } }
        #endregion
    }
}
