/*
 * Two plain data holders for the same kind of record. Carpeta is marked serializable and carries
 * an int id, an int Padre and a Nombre. CarpetaLiviana carries the same three values, with the id
 * exposed as Carpeta, plus a TieneHijos flag. Neither class has logic, so callers fill every value
 * through the setters.
 */
namespace Dalnolix.MainTraq.Entity
{
    using System;

    [Serializable()]
    public class Carpeta
    {
        #region Private Fields (3)
        /// <summary>
        /// Backs IdCarpeta; the field and the property have different names, so rename both
        /// together.
        /// </summary>
        int _carpeta;
        int _Padre;
        string _Nombre;
        #endregion

        #region Constructors (1)
        public Carpeta()
        {
        }
        #endregion

        #region Properties (3)
        public int IdCarpeta { get { return _carpeta; } set { _carpeta = value; } }
        public int Padre { get { return _Padre; } set { _Padre = value; } }
        public string Nombre { get { return _Nombre; } set { _Nombre = value; } }
        #endregion
    }

    public class CarpetaLiviana
    {
        #region Private Fields (4)
        int _carpeta;
        int _Padre;
        string _Nombre;
        /// <summary>
        /// Only callers ever set this; nothing here computes it from other records.
        /// </summary>
        bool _tienehijos;
        #endregion

        #region Constructors (1)
        public CarpetaLiviana()
        {
        }
        #endregion

        #region Properties (4)
        public int Carpeta { get { return _carpeta; } set { _carpeta = value; } }
        public int Padre { get { return _Padre; } set { _Padre = value; } }
        public string Nombre { get { return _Nombre; } set { _Nombre = value; } }
        public bool TieneHijos { get { return _tienehijos; } set { _tienehijos = value; } }
        #endregion
    }
}
