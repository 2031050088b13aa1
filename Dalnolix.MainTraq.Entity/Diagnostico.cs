/*
 * Diagnostico holds one diagnostic record tied to a machine id: a date, Responsable text, an
 * observation and whether it was fulfilled, a Tipo and a Prioridad. It can also produce a copy of
 * itself. The nested InfoParaConsulta is a flat row with the same values plus NombreDeMaquina and
 * a Path string. Both classes start with Tipo Normal and Prioridad SinPrioridad. Both use the same
 * Tipo setter rule, so SinDiagnosticar is never stored in either.
 */
namespace Dalnolix.MainTraq.Entity
{
    using System;



    [Serializable()]
    public class Diagnostico : ICloneable
    {
        #region Private Fields (9)
        int _Diagnostico;
        int _Maquina;
        DateTime _Fecha;
        string _Responsable;
        string _Observacion;
        bool _ObservacionCumplida;
        Enu.DiagnosticoDeMaquina _Tipo;
        string _Falla;
        Enu.Prioridad _Prioridad;
        #endregion

        #region Constructors (1)
        /// <summary>
        /// Overrides the enum defaults; without these lines both fields would start at value 0,
        /// which is SinDiagnosticar and Alta.
        /// </summary>
        public Diagnostico()
        {
            _Tipo = Enu.DiagnosticoDeMaquina.Normal;
            _Prioridad = Enu.Prioridad.SinPrioridad;
        }
        #endregion

        #region Properties (9)
        /// <summary>
        /// Id del Diagnostico
        /// </summary>
        public int IdDiagnostico { get { return _Diagnostico; } set { _Diagnostico = value; } }

        /// <summary>
        /// Id de la máquina a la que pertenece el diagnostico
        /// </summary>
        public int Maquina { get { return _Maquina; } set { _Maquina = value; } }
        /// <summary>
        /// Fecha en la que se toma el correspondiente diagnostico
        /// </summary>
        public DateTime Fecha { get { return _Fecha; } set { _Fecha = value; } }
        public string Responsable { get { return _Responsable; } set { _Responsable = value; } }
        public string Observacion { get { return _Observacion; } set { _Observacion = value; } }
        public bool ObservacionCumplida { get { return _ObservacionCumplida; } set { _ObservacionCumplida = value; } }
        public Enu.DiagnosticoDeMaquina Tipo
        {
            get
            {
                return _Tipo;
            }
            set
            {
                // Assigning SinDiagnosticar is silently dropped and the previous value stays: Tipo
                // = Observada followed by Tipo = SinDiagnosticar still reads Observada. No
                // exception is raised, so callers cannot tell the write was ignored.
                if (value == Enu.DiagnosticoDeMaquina.SinDiagnosticar)
                {
                    return;
                }
                _Tipo = value;
            }
        }
        public string Falla { get { return _Falla; } set { _Falla = value; } }
        public Enu.Prioridad Prioridad { get { return _Prioridad; } set { _Prioridad = value; } }
        #endregion
        /// <summary>
        /// MemberwiseClone gives a shallow copy: all value fields are duplicated and the string
        /// fields point to the same immutable strings, so editing the copy never changes the
        /// original.
        /// </summary>
        public object Clone() { return this.MemberwiseClone(); }

        /// <summary>
        /// Neither serializable nor cloneable, unlike the outer class; the id is exposed as
        /// Diagnostico rather than IdDiagnostico.
        /// </summary>
        public class InfoParaConsulta
        {
            #region Private Fields (11)
            int _Diagnostico;
            int _Maquina;
            string _NombreDeMaquina;
            DateTime _Fecha;
            string _Path;
            string _Observacion;
            bool _ObservacionCumplida;
            string _Responsable;
            Enu.DiagnosticoDeMaquina _Tipo;
            string _Falla;
            Enu.Prioridad _Prioridad;
            #endregion

            #region Constructors (1)
            /// <summary>
            /// Same defaults as the outer constructor, so a row built without a Tipo reads Normal.
            /// </summary>
            public InfoParaConsulta()
            {
                _Tipo = Enu.DiagnosticoDeMaquina.Normal;
                _Prioridad = Enu.Prioridad.SinPrioridad;
            }
            #endregion

            #region Properties (11)
            public int Maquina { get { return _Maquina; } set { _Maquina = value; } }
            public string NombreDeMaquina { get { return _NombreDeMaquina; } set { _NombreDeMaquina = value; } }
            /// <summary>
            /// Fecha en la que se toma el correspondiente diagnostico
            /// </summary>
            public DateTime Fecha { get { return _Fecha; } set { _Fecha = value; } }
            public string Path { get { return _Path; } set { _Path = value; } }
            public string Observacion { get { return _Observacion; } set { _Observacion = value; } }
            public bool ObservacionCumplida { get { return _ObservacionCumplida; } set { _ObservacionCumplida = value; } }
            public string Responsable { get { return _Responsable; } set { _Responsable = value; } }
            /// <summary>
            /// Id del Diagnostico
            /// </summary>
            public int Diagnostico { get { return _Diagnostico; } set { _Diagnostico = value; } }
            public Enu.DiagnosticoDeMaquina Tipo
            {
                get
                {
                    return _Tipo;
                }
                set
                {
                    // Same guard as the outer Tipo setter; keep both in step if the rule changes.
                    if (value == Enu.DiagnosticoDeMaquina.SinDiagnosticar)
                    {
                        return;
                    }
                    _Tipo = value;
                }
            }
            public string Falla { get { return _Falla; } set { _Falla = value; } }
            public Enu.Prioridad Prioridad { get { return _Prioridad; } set { _Prioridad = value; } }
            #endregion
        }
    }
}
