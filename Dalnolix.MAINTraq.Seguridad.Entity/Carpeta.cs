namespace Dalnolix.MAINTraq.Seguridad.Entity
{
	/// <summary>
	/// La *Carpeta* informtica de Maintraq. Una carpeta no es ms que un registo en nuestro catlogo 
	/// de *Carpetas* con un cdigo y una Base de Datos asociada.
	/// </summary>
	public class Carpeta
	{
		public Carpeta()
		{
		}

        /// <summary>
        /// Null until assigned; the name is kept exactly as set, with no check that the database
        /// exists.
        /// </summary>
        string _DataBase;
        /// <summary>
        /// El nombre de la Base de Datos asociada a la carpeta
        /// </summary>
        public string DataBase
        {
            get
            {
                return _DataBase;
            }
            set
            {
                _DataBase = value;
            }
        }

        /// <summary>
        /// Codigo is a separate value from IdCarpeta; both default to 0 and are set independently.
        /// </summary>
        int _Codigo;
        /// <summary>
        /// El **Cdigo** de la Carpeta
        /// </summary>
        public int Codigo
        {
            get
            {
                return _Codigo;
            }
            set
            {
                _Codigo = value;
            }
        }

        /// <summary>
        /// This id is what CarpetasDeUsuario.Carpeta refers to.
        /// </summary>
        int _Carpeta;
        public int IdCarpeta
        {
            get
            {
                return _Carpeta;
            }
            set
            {
                _Carpeta = value;
            }
        }
	}
}
