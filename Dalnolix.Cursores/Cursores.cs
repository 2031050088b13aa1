/*
 * Loads four cursors once from icon files embedded in the executing assembly and exposes each
 * through a read-only static property. The static constructor runs before the first property read,
 * so every getter returns an already built, shared Cursor instance.
 */
namespace Dalnolix
{
    public class Cursores
    {
        private static System.Windows.Forms.Cursor _ManoAbierta;
        private static System.Windows.Forms.Cursor _ManoCerrada;
        private static System.Windows.Forms.Cursor _Zoom;
        private static System.Windows.Forms.Cursor _PeligroAlarma;

        static Cursores()
        {
            // Each manifest resource name is this prefix plus the icon name, so "Dalnolix" +
            // ".Zoom.ico" gives "Dalnolix.Zoom.ico". Renaming an icon means changing the matching
            // string below.
            string EmsEsp = "Dalnolix";
            // One stream variable is reused for all four reads, each assignment replacing the
            // previous stream.
            System.IO.Stream Flujo;

            string Ensamblado = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name.ToString();

            // Se extraen los cursores del ensamblado y se asignan a las variables
            Flujo = System.Reflection.Assembly.GetExecutingAssembly().GetManifestResourceStream(EmsEsp + ".ManoAbierta.ico");
            _ManoAbierta = new System.Windows.Forms.Cursor(Flujo);
            Flujo = System.Reflection.Assembly.GetExecutingAssembly().GetManifestResourceStream(EmsEsp + ".ManoCerrada.ico");
            _ManoCerrada = new System.Windows.Forms.Cursor(Flujo);
            Flujo = System.Reflection.Assembly.GetExecutingAssembly().GetManifestResourceStream(EmsEsp + ".Zoom.ico");
            _Zoom = new System.Windows.Forms.Cursor(Flujo);
            Flujo = System.Reflection.Assembly.GetExecutingAssembly().GetManifestResourceStream(EmsEsp + ".Peligro-Alarma.ico");
            _PeligroAlarma = new System.Windows.Forms.Cursor(Flujo);
        }

        /// <summary>
        /// Every caller gets the same instance, so disposing it affects all other users of this
        /// cursor.
        /// </summary>
        public static System.Windows.Forms.Cursor ManoAbierta
        {
            get
            {
                return (_ManoAbierta);
            }
        }

        public static System.Windows.Forms.Cursor ManoCerrada
        {
            get
            {
                return (_ManoCerrada);
            }
        }

        public static System.Windows.Forms.Cursor Zoom
        {
            get
            {
                return (_Zoom);
            }
        }

        public static System.Windows.Forms.Cursor PeligroAlarma
        {
            get
            {
                return (_PeligroAlarma);
            }
        }
    }
}
