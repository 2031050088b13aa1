using System;

namespace Dalnolix.MAINTraq.Seguridad.Entity
{
	/// <summary>
	/// Summary description for Usuario.
	/// </summary>
	[Serializable]
	[System.Diagnostics.DebuggerStepThrough]
	public class Usuario  :ICloneable
	{
        /// <summary>
        /// Enumerador de los diferentes tipos de Usuario que tendr el sistema.
        /// </summary>
        public enum TipoUsuario : int
        {
            /// <summary>
            /// El *Administrador* del sistema. Tiene todos los permisos sobre todas las Carpetas
            /// </summary>
            Administrador = 0,

            /// <summary>
            /// El *Anlalista* del sistema. Tiene todos los permisos sobre todos los datos.
            /// </summary>
            Analista = 1,

            /// <summary>
            /// El *Inspector* del sistema. Tiene los permisos de captura deshabilitados.
            /// </summary>
            Inspector = 2,

            /// <summary>
            /// El Usuario *Invitado* del sistema. Tiene los permisos de captura y modificacin ociosos
            /// </summary>
            Invitado = 3,

            /// <summary>
            /// El Usuario configurado ad-hoc por el Administrador
            /// </summary>
            Personalizado = 4
        }

		/// <summary>
		/// Every field starts at its default: null strings, IdUsuario 0 and Tipo Administrador,
		/// since Administrador is the enum's zero value.
		/// </summary>
		public Usuario()
		{
		}

        string _Nombre;
        public string Nombre
        {
            get
            {
                return _Nombre;
            }
            set
            {
                _Nombre = value;
            }
        }

        string _NombreCompleto;
        public string NombreCompleto
        {
            get
            {
                return _NombreCompleto;
            }
            set
            {
                _NombreCompleto = value;
            }
        }

        /// <summary>
        /// Held exactly as assigned; this class neither hashes nor masks it, and a clone carries
        /// the same value.
        /// </summary>
        string _Password;
        public string Password
        {
            get
            {
                return _Password;
            }
            set
            {
                _Password = value;
            }
        }

        int _Usuario;
        public int IdUsuario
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
        /// Stored as int underneath, so a cast integer outside 0..4 is kept without any check.
        /// </summary>
        TipoUsuario _Tipo;
        public TipoUsuario Tipo
        {
            get
            {
                return _Tipo;
            }
            set
            {
                _Tipo = value;
            }
        }

        /// <summary>
        /// MemberwiseClone gives a shallow copy; every field is a string, an int or an enum, so
        /// changing a field on the copy leaves the source unchanged.
        /// </summary>
        public object Clone()
        {
            return this.MemberwiseClone();
        }
    }
}
