namespace Dalnolix.MAINTraq.Seguridad.Entity
{
    /// <summary>
    /// Esta clase es la especificacin de permiso de un usuario sobre un modulo.
    /// </summary>
    [System.Diagnostics.DebuggerStepThrough]
    public class ModuloDeUsuario 
    {
        /// <summary>
        /// El tipo de modulo del usuario
        /// </summary>
        public enum EnumModulos : int
        {
            /// <summary>
            /// Módulo *Máquinas*
            /// </summary>
            Maquinas = 6,

            /// <summary>
            /// Módulo *DataBases*
            /// </summary>
            DByCarpetas = 7,

            /// <summary>
            /// Módulo *Inspecciones*
            /// </summary>
            Inspecciones = 8,

            /// <summary>
            /// Módulo *Rutas*
            /// </summary>
            Rutas = 9,

            /// <summary>
            /// Módulo *Rodamientos*
            /// </summary>
            Rodamientos = 10,

            /// <summary>
            /// Módulo *Diagnosticos*
            /// </summary>
            Diagnósticos = 11,

            /// <summary>
            /// Módulo *Mantenimientos*
            /// </summary>
            Mantenimientos = 12,

            /// <summary>
            /// Módulo *Eventos*
            /// </summary>
            Eventos = 13,

            /// <summary>
            /// Módulo *Fallas*
            /// </summary>
            Fallas = 14,

            /// <summary>
            /// Módulo *Balanceo*
            /// </summary>
            Balanceo = 15,

            /// <summary>
            /// Módulo *Matriz ESP y FDO*
            /// </summary>
            ESPyFDO = 16
        }

        /// <summary>
        /// Tipo de permisos de escritura en el módulo
        /// </summary>
        public enum EnumPermisos : int
        {
            /// <summary>
            /// El *Usuario* No tiene acceso a ninguna operacin dentro del mdulo
            /// </summary>
            Denegado = 0,

            /// <summary>
            /// El *Usuario* Nicamente puede leer los datos del mdulo
            /// </summary>
            Lectura = 1,

            /// <summary>
            /// El *Usuario* Puede leer y escribir datos en el mdulo
            /// </summary>
            LecturaEscritura = 2
        }

        /// <summary>
        /// default(EnumModulos) is 0, which matches no named member because the modules run from 6
        /// to 16, so Modulo holds no real module until it is set.
        /// </summary>
        public ModuloDeUsuario()
        {
            _Modulo = default(EnumModulos);
        }

        /// <summary>
        /// _Permiso starts as Denegado (0) and _R and _W start false, so a new instance already
        /// matches the denied state.
        /// </summary>
        private EnumModulos _Modulo;
        /// <summary>
        /// _R and _W have no setters; only the Permiso setter changes them, which keeps them in
        /// step with _Permiso.
        /// </summary>
        private bool _W;
        private bool _R;
        private EnumPermisos _Permiso;

        /// <summary>
        /// Saber si tienes permisos de lectura
        /// </summary>
        public bool R 
        {
            get
            {
                return _R;
            }
        }

        /// <summary>
        /// Saber si tienes permisos de escritura
        /// </summary>
        public bool W 
        {
            get
            {
                return _W;
            }
        }

        /// <summary>
        /// El permiso del usuario en el mdulo
        /// </summary>
        public EnumPermisos Permiso 
        {
            get
            {
                return _Permiso;
            }
            // _Permiso is stored before the switch; a value outside the three named members is
            // kept while R and W stay as they were, so they can fall out of step with Permiso.
            set
            {
                _Permiso = value;

                switch (value)
                {
                    case EnumPermisos.Lectura:
                        _W = false;
                        _R = true;
                        break;

                    case EnumPermisos.LecturaEscritura:
                        _W = true;
                        _R = true;
                        break;
                    case EnumPermisos.Denegado:
                        _W = false;
                        _R = false;
                        break;
                }
            }
        }

        /// <summary>
        /// El modulo a modificar
        /// </summary>
        public EnumModulos Modulo
        {
            get
            {
                return _Modulo;
            }
            set
            {
                _Modulo = value;
            }
        }

        /// <summary>
        /// Maps the flag pair to a permission: (true,true) gives LecturaEscritura, (true,false)
        /// gives Lectura, and (false, any) gives Denegado, because there is no write-only level.
        /// </summary>
        public void SetearPermiso(bool R, bool W)
        {
            if (R)
            {
                if (W)
                {
                    Permiso = EnumPermisos.LecturaEscritura;
                }
                else
                {
                    Permiso = EnumPermisos.Lectura;
                }
            }
            else
            {
                Permiso = EnumPermisos.Denegado;
            }
        }
    }
}
