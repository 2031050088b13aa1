/*
 * EspectroMemo carries a float array Lineas with Comentarios text and an untyped Layout. Espectro
 * carries the header values: point id, date, measured Variable, line count, minimum and maximum
 * frequency, Rpm and Estado. Nothing links the two classes, and CantidadLineas is never checked
 * against the length of Lineas.
 */
namespace Dalnolix.MainTraq.Entity
{
    using System;
    using Dalnolix.MainTraq;

    [Serializable()]
    public class EspectroMemo
    {
        float[] _Lineas;
        string _Comentarios;
        /// <summary>
        /// Typed as object, so it can hold any value. Serializing an EspectroMemo with the standard
        /// binary formatter also requires the runtime type stored here to be serializable.
        /// </summary>
        object _Layout;

        public EspectroMemo()
        {
        }

        public string Comentarios { get { return _Comentarios; } set { _Comentarios = value; } }

        public float[] Lineas { get { return _Lineas; } set { _Lineas = value; } }

        public object Layout { get { return _Layout; } set { _Layout = value; } }
    }

    [Serializable()]
    public class Espectro
    {
        #region Private Fields (8)
        int _Punto;
        DateTime _Fecha;
        Enu.Variable _Variable;
        /// <summary>
        /// Int16 caps the line count and both frequency bounds at 32767; a larger int cast in, such
        /// as (short)40000, wraps to -25536.
        /// </summary>
        Int16 _CantidadLineas;
        Int16 _FrecuenciaMinima;
        Int16 _FrecuenciaMaxima;
        float _Rpm;
        Enu.Estado _Estado;
        #endregion

        #region Constructors (1)
        public Espectro()
        {
        }
        #endregion

        #region Properties (8)
        public int Punto { get { return _Punto; } set { _Punto = value; } }
        public DateTime Fecha { get { return _Fecha; } set { _Fecha = value; } }
        public Enu.Variable Variable { get { return _Variable; } set { _Variable = value; } }
        public Int16 CantidadLineas { get { return _CantidadLineas; } set { _CantidadLineas = value; } }
        public Int16 FrecuenciaMinima { get { return _FrecuenciaMinima; } set { _FrecuenciaMinima = value; } }
        public Int16 FrecuenciaMaxima { get { return _FrecuenciaMaxima; } set { _FrecuenciaMaxima = value; } }
        public float Rpm { get { return _Rpm; } set { _Rpm = value; } }
        public new Enu.Estado Estado { get { return _Estado; } set { _Estado = value; } }

        #endregion
    }
}
