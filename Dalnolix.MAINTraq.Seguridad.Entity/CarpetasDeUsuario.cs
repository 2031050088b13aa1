namespace Dalnolix.MAINTraq.Seguridad.Entity
{
	/// <summary>
	/// Esta es la entidad de control de acceso de un usuario a las carpetas del sistema.
	/// </summary>
	[System.Diagnostics.DebuggerStepThrough]
	public class CarpetasDeUsuario
	{
		/// <summary>
		/// One instance links one user id to one folder id; nothing here stops the same pair from
		/// being added twice.
		/// </summary>
		public CarpetasDeUsuario()
		{
		}

        /// <summary>
        /// This id is meant to match Usuario.IdUsuario; no type check ties them together.
        /// </summary>
        int _Usuario;
        public int Usuario
        {
            get
            {
                return _Usuario;
            }
            set
            {
                _Usuario = value;
            }
        }

        /// <summary>
        /// This id is meant to match Carpeta.IdCarpeta, not Carpeta.Codigo; both are ints, so the
        /// compiler cannot catch a mix-up.
        /// </summary>
        int _Carpeta;
        public int Carpeta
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
