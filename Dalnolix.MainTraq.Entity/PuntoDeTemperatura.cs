/*
 * PuntoDeTemperatura is a Punto whose constructor fixes both Tipo and Sensor to Temperatura. It
 * adds TemperaturaHigh and TemperaturaHighHigh float limits, stored as given with no check that
 * one exceeds the other.
 */
namespace Dalnolix.MainTraq.Entity
{
    using System;
    using System.Data.Linq;
    using Dalnolix.MainTraq;

    [Serializable()]
    public class PuntoDeTemperatura : Punto
    {
        private float _TemperaturaHigh;
        private float _TemperaturaHighHigh;

        public PuntoDeTemperatura()
        {
            _Tipo = Enu.TipoDePunto.Temperatura;
            _Sensor = Enu.Sensor.Temperatura;
        }
        public float TemperaturaHigh { get { return _TemperaturaHigh; } set { _TemperaturaHigh = value; } }
        public float TemperaturaHighHigh { get { return _TemperaturaHighHigh; } set { _TemperaturaHighHigh = value; } }
    }
}
