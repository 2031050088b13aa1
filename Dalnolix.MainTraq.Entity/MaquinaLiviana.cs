/*
 * MaquinaLiviana is a small, non-serializable row with a Carpeta id, a machine id, a name, an
 * Estado and a TieneHijos flag. It has no constructor logic, so Estado reads Normal, the enum's
 * zero value, until it is set.
 */
namespace Dalnolix.MainTraq.Entity
{
    using System.Data.Linq;
    using Dalnolix.MainTraq;


    public class MaquinaLiviana
    {
        #region private
        int _Carpeta;
        int _Maquina;
        string _Nombre;
        Enu.Estado _Estado;
        bool _TieneHijos;
        #endregion

        #region propertys
        public int Carpeta { get { return _Carpeta; } set { _Carpeta = value; } }
        public int Maquina { get { return _Maquina; } set { _Maquina = value; } }
        public string Nombre { get { return _Nombre; } set { _Nombre = value; } }
        public new Enu.Estado Estado { get { return _Estado; } set { _Estado = value; } } 
        public bool TieneHijos { get { return _TieneHijos; } set { _TieneHijos = value; } } 
        #endregion
    }
}
