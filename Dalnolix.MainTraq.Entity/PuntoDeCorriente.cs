/*
 * PuntoDeCorriente is a Punto whose constructor fixes both Tipo and Sensor to Corriente. It adds
 * two float limits, CorrienteHigh and CorrienteHighHigh, and enforces no order between them.
 */
namespace Dalnolix.MainTraq.Entity
{
    using System;
    using System.Data.Linq;
    using Dalnolix.MainTraq;

    [Serializable()]
    public class PuntoDeCorriente : Punto
    {
        private float _CorrienteHigh;
        private float _CorrienteHighHigh;

        public PuntoDeCorriente()
        {
            _Tipo = Enu.TipoDePunto.Corriente;
            _Sensor = Enu.Sensor.Corriente;
        }
        public float CorrienteHigh { get { return _CorrienteHigh; } set { _CorrienteHigh = value; } }
        public float CorrienteHighHigh { get { return _CorrienteHighHigh; } set { _CorrienteHighHigh = value; } }
    }
}
