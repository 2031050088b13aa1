/*
 * Mantenimiento records one dated entry against a machine id, with a Titulo and a Descripcion, and
 * can clone itself. The nested InfoParaConsulta repeats those values as a flat row and adds a Path
 * string and NombreDeMaquina. In that row the id is exposed as Mantenimiento.
 */
namespace Dalnolix.MainTraq.Entity
{
    using System;
    using System.Data.Linq;

    [Serializable()]
    public class Mantenimiento : ICloneable
    {
        #region Private Fields (5)
        int _Mantenimiento;
        int _Maquina;
        DateTime _Fecha;
        string _Titulo;
        string _Descripcion;
        #endregion

        #region Constructors (1)
        /// <summary>
        /// Leaves Fecha at DateTime.MinValue and both strings null until callers set them.
        /// </summary>
        public Mantenimiento()
        {
        }
        #endregion

        #region Properties (5)
        public int IdMantenimiento { get { return _Mantenimiento; } set { _Mantenimiento = value; } }
        public int Maquina { get { return _Maquina; } set { _Maquina = value; } }
        public DateTime Fecha { get { return _Fecha; } set { _Fecha = value; } }
        public string Titulo { get { return _Titulo; } set { _Titulo = value; } }
        public string Descripcion { get { return _Descripcion; } set { _Descripcion = value; } }
        #endregion

        /// <summary>
        /// Shallow copy via MemberwiseClone; every field is a value or an immutable string, so the
        /// copy can be edited independently of the original.
        /// </summary>
        public object Clone() { return this.MemberwiseClone(); }

        /// <summary>
        /// Holds no reference to a Mantenimiento; values must be copied in one by one, and the row
        /// is neither serializable nor cloneable.
        /// </summary>
        public class InfoParaConsulta
        {
            #region Private Fields (7)
            private int _Mantenimiento;
        private int _Maquina;
        private DateTime _Fecha;
        private string _Titulo;
        private string _Path;
        private string _Descripcion;
        private string _NombreDeMaquina;
        #endregion

        #region Constructors (1)
        public InfoParaConsulta()
        {
        }
        #endregion

        #region Properties (7)
        public int Mantenimiento { get { return _Mantenimiento; } set { _Mantenimiento = value; } }
        public int Maquina { get { return _Maquina; } set { _Maquina = value; } }
        public DateTime Fecha { get { return _Fecha; } set { _Fecha = value; } }
        public string Titulo { get { return _Titulo; } set { _Titulo = value; } }
        public string Path { get { return _Path; } set { _Path = value; } }
        public string Descripcion { get { return _Descripcion; } set { _Descripcion = value; } }
        public string NombreDeMaquina { get { return _NombreDeMaquina; } set { _NombreDeMaquina = value; } }
        #endregion
        }
    }
}
