/*
 * FormaDeOndaMemo pairs a float array Muestras with Comentarios text and an untyped Layout.
 * FormaDeOnda carries the header values: point id, date, measured Variable, sample count, Rpm and
 * sampling frequency. Nothing links the two classes, and CantidadMuestras is never checked against
 * Muestras.Length.
 */
namespace Dalnolix.MainTraq.Entity
{
    using System;
    using Dalnolix.MainTraq;

    [Serializable()]
    public class FormaDeOndaMemo
    {
        float[] _Muestras;
        string _Comentarios;
        object _Layout;

        public FormaDeOndaMemo()
        {
        }

        public string Comentarios { get { return _Comentarios; } set { _Comentarios = value; } }

        public float[] Muestras { get { return _Muestras; } set { _Muestras = value; } }

        public object Layout
        {
            get { return _Layout; }
            set { _Layout = value; }
        }
    }

    [Serializable()]
    public class FormaDeOnda
    {
        #region Private Fields (6)
        int _Punto;
        DateTime _Fecha;
        Enu.Variable _Variable;
        int _CantidadMuestras;
        float _Rpm;
        /// <summary>
        /// Stored as int, unlike the Int16 frequency bounds in Espectro, so values above 32767 fit;
        /// nothing rejects zero or negatives.
        /// </summary>
        int _FrecuenciaMuestreo;
        #endregion

        #region Constructors (1)
        public FormaDeOnda()
        {
        }
        #endregion

        #region Properties (6)
        public int Punto { get { return _Punto; } set { _Punto = value; } }
        public DateTime Fecha { get { return _Fecha; } set { _Fecha = value; } }
        public Enu.Variable Variable { get { return _Variable; } set { _Variable = value; } }
        public int CantidadMuestras { get { return _CantidadMuestras; } set { _CantidadMuestras = value; } }
        public float Rpm { get { return _Rpm; } set { _Rpm = value; } }
        public int FrecuenciaMuestreo { get { return _FrecuenciaMuestreo; } set { _FrecuenciaMuestreo = value; } }
        #endregion
    }
}
