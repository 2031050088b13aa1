/*
 * Frecuencia is a serializable record tied to a machine id, holding a Nombre, a RpmDependiente
 * flag and two float factors, Orden and Constante. The class only stores Orden and Constante; it
 * never combines them with any speed value, nor does it check the flag against them.
 */
namespace Dalnolix.MainTraq.Entity
{
    using System;

    [Serializable()]
    public class Frecuencia
    {
        #region Private Fields (6)
        int _Frecuencia;
        int _Maquina;
        string _Nombre;
        bool _RpmDep;
        float _Orden;
        float _Constante;
        #endregion

        #region Constructors (1)
        public Frecuencia()
        {
        }
        #endregion

        #region Properties (6)
        public int IdFrecuencia { get { return _Frecuencia; } set { _Frecuencia = value; } }
        public int Maquina { get { return _Maquina; } set { _Maquina = value; } }
        public string Nombre { get { return _Nombre; } set { _Nombre = value; } }
        public bool RpmDependiente { get { return _RpmDep; } set { _RpmDep = value; } }
        public float Orden { get { return _Orden; } set { _Orden = value; } }
        public float Constante { get { return _Constante; } set { _Constante = value; } }
        #endregion
    }
}
