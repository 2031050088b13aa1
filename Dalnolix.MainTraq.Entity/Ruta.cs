/*
 * Ruta is a serializable, cloneable record with an id, a Carpeta id, a name, an Int16 Periodo and
 * two inspection dates. ProximaInspeccion is stored as given and is not derived from
 * UltimaInspeccion and Periodo, so nothing here keeps the three consistent. MemberwiseClone yields
 * an independent shallow copy, since every field is a value or an immutable string.
 */
namespace Dalnolix.MainTraq.Entity
{
    using System;
    using System.Data.Linq;
    using System.Data.Linq.Mapping;
    using Dalnolix.MainTraq;

    [Serializable()]
    public class Ruta : ICloneable
    {
        #region private
        int _ruta;
        int _Carpeta;
        string _Nombre;
        Int16 _Periodo;
        DateTime _UltimaInspeccion;
        DateTime _ProximaInspeccion;
        #endregion
        #region Property
        public int IdRuta { get { return _ruta; } set { _ruta = value; } }
        public int Carpeta { get { return _Carpeta; } set { _Carpeta = value; } }
        public string Nombre { get { return _Nombre; } set { _Nombre = value; } }
        public Int16 Periodo { get { return _Periodo; } set { _Periodo = value; } }
        public DateTime UltimaInspeccion { get { return _UltimaInspeccion; } set { _UltimaInspeccion = value; } }
        public DateTime ProximaInspeccion { get { return _ProximaInspeccion; } set { _ProximaInspeccion = value; } }
        #endregion
        public object Clone() { return this.MemberwiseClone(); }
    }
}
